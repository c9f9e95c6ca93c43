' Builds a catering cost sheet in a new Excel workbook through late-bound automation. It writes a
' header row, then five supply rows (food, beverage, cutlery, plates, miscellaneous) from the
' current rsPartyCatering record, then adult and child subtotals and a grand total. Each row's
' per-head adult and child prices are multiplied by the participant counts typed on the form.
' Captions come from rsLanguage fields, and the title rows come from GroupBox4 and strHeading. The
' workbook is shown to the user and left open, unsaved.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form


    Private Sub ExcelWriteCatering()

        ' Declared Double despite the prefix, since they accumulate money amounts with decimals.
        Dim intAmount, intChildAmount, intTotalAmount As Double

        intAmount = 0
        intChildAmount = 0
        intTotalAmount = 0

        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        Dim objRange As Excel.Range
        'Open an Excel workbook
        oExcel = CreateObject("Excel.Application")
        ' Workbooks.Add creates a blank workbook, and every value below goes to its first
        ' worksheet.
        oBook = oExcel.Workbooks.Add

        'Select worksheets
        oSheet = oBook.Worksheets(1)

        'Add table headers going cell by cell


        objRange = oExcel.Range("C:D")
        ' oExcel.Range addresses the active sheet, which for a fresh workbook is the same sheet as
        ' oSheet. Columns C and D hold the amounts, so they are right-aligned.
        objRange.HorizontalAlignment = Excel.Constants.xlRight

        ' Formats the two title cells now, although their text is only written at the end.
        objRange = oExcel.Range("A1:A2")
        objRange.Font.ColorIndex = 3

        ' The table starts at row 4, leaving rows 1 and 2 for titles and row 3 blank.
        intLine = 4

        oSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        oSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintSupplied").Value
        oSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintAdult").Value
        oSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintChild").Value

        objRange = oExcel.Range("A" & intLine & ":D" & intLine)
        objRange.Borders.Weight = Excel.XlBorderWeight.xlThin
        objRange.Font.Bold = True
        objRange.Interior.Color = RGB(255, 255, 0)
        intLine = intLine + 1

        With rsPartyCatering

            ' Together with the increment above, this skips row 5, so the data rows are 6 to 10.
            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = !SupplierFood.Value & ""
            oSheet.Range("B" & intLine).Value = !FoodSupplied.Value & ""
            ' Format returns a string, so the cell receives text such as "1,234.50" for 1234.5.
            oSheet.Range("C" & intLine).Value = Format(!FoodValue.Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = Format(!FoodValueChild.Value, "###,##0.00")

            ' A blank or non-numeric count makes CInt raise an error after Excel is already open.
            ' Example: food 12.50 with 10 adults gives 125, and child 6.00 with 4 children gives
            ' 24.
            intAmount = CDbl(!FoodValue.Value) * CInt(txtParticipantsAdult.Text)
            intChildAmount = CDbl(!FoodValueChild.Value) * CInt(txtParticipantsChild.Text)
            ' The grand total is accumulated separately, but per row it equals the adult plus
            ' child products, 149 in the example above.
            intTotalAmount = CDbl(!FoodValue.Value * CInt(txtParticipantsAdult.Text)) + CDbl(!FoodValueChild.Value) * CInt(txtParticipantsChild.Text)


            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = !SupplierBeverage.Value & ""
            oSheet.Range("B" & intLine).Value = !BeverageSupplied.Value & ""
            oSheet.Range("C" & intLine).Value = Format(!BeverageValue.Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = Format(!BeverageValueChild.Value, "###,##0.00")

            ' Each later supply row adds its own products to the same three running totals.
            intAmount = intAmount + CDbl(!BeverageValue.Value) * CInt(txtParticipantsAdult.Text)
            intChildAmount = intChildAmount + CDbl(!BeverageValueChild.Value) * CInt(txtParticipantsChild.Text)
            intTotalAmount = intTotalAmount + (CDbl(!BeverageValue.Value * CInt(txtParticipantsAdult.Text)) + CDbl(!BeverageValueChild.Value) * CInt(txtParticipantsChild.Text))

            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = !SupplierCutlery.Value & ""
            oSheet.Range("B" & intLine).Value = !CutlerySupplied.Value & ""
            oSheet.Range("C" & intLine).Value = Format(!CutleryValue.Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = Format(!CutleryValueChild.Value, "###,##0.00")

            intAmount = intAmount + CDbl(!CutleryValue.Value) * CInt(txtParticipantsAdult.Text)
            intChildAmount = intChildAmount + CDbl(!CutleryValueChild.Value) * CInt(txtParticipantsChild.Text)
            intTotalAmount = intTotalAmount + (CDbl(!CutleryValue.Value * CInt(txtParticipantsAdult.Text)) + CDbl(!CutleryValueChild.Value) * CInt(txtParticipantsChild.Text))

            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = !SupplierPlates.Value & ""
            oSheet.Range("B" & intLine).Value = !PlatesSupplied.Value & ""
            oSheet.Range("C" & intLine).Value = Format(!PlatesValue.Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = Format(!PlatesValueChild.Value, "###,##0.00")

            intAmount = intAmount + CDbl(!PlatesValue.Value) * CInt(txtParticipantsAdult.Text)
            intChildAmount = intChildAmount + CDbl(!PlatesValueChild.Value) * CInt(txtParticipantsChild.Text)
            intTotalAmount = intTotalAmount + (CDbl(!PlatesValue.Value * CInt(txtParticipantsAdult.Text)) + CDbl(!PlatesValueChild.Value) * CInt(txtParticipantsChild.Text))

            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = !SupplierMiscellaneous.Value & ""
            oSheet.Range("B" & intLine).Value = !MiscellaneousSupplied.Value & ""
            oSheet.Range("C" & intLine).Value = Format(!MiscellaneousValue.Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = Format(!MiscellaneousValueChild.Value, "###,##0.00")


            intAmount = intAmount + CDbl(!MiscellaneousValue.Value) * CInt(txtParticipantsAdult.Text)
            intChildAmount = intChildAmount + CDbl(!MiscellaneousValueChild.Value) * CInt(txtParticipantsChild.Text)
            intTotalAmount = intTotalAmount + (CDbl(!MiscellaneousValue.Value * CInt(txtParticipantsAdult.Text)) + CDbl(!MiscellaneousValueChild.Value) * CInt(txtParticipantsChild.Text))


        End With

        ' Leaves one blank row after the data, so the subtotals land on row 12 and the grand total
        ' on row 13.
        intLine = intLine + 2

        oSheet.Range("C" & intLine).Value = Format(intAmount, "###,##0.00")
        objRange = oExcel.Range("C" & intLine)
        objRange.Font.Bold = True

        oSheet.Range("D" & intLine).Value = Format(intChildAmount, "###,##0.00")
        objRange = oExcel.Range("D" & intLine)
        objRange.Font.Bold = True

        intLine = intLine + 1
        ' The grand-total caption goes in column A and its value under the adult column C.
        oSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        oSheet.Range("C" & intLine).Value = Format(intTotalAmount, "###,##0.00")
        objRange = oExcel.Range("C" & intLine)
        objRange.Font.Bold = True

        objRange = oSheet.Range("A4", "D" & intLine)
        ' EntireColumn makes the fit consider whole columns A to D.
        objRange.EntireColumn.AutoFit()

        ' The titles are written after the autofit, so their long text does not widen column A.
        oSheet.Range("A1").Value = GroupBox4.Text

        ' Produces a line such as the heading followed by the adult and child captions and their
        ' counts in parentheses.
        oSheet.Range("A2").Value = strHeading & "  (" & rsLanguage.Fields("PrintSumAdult").Value & "  " & txtParticipantsAdult.Text & " - " & rsLanguage.Fields("PrintSumChild").Value & "  " & txtParticipantsChild.Text & ")"

        ' Hands the workbook to the user. Clearing the variables below only drops this method's
        ' references, and Excel is not quit.
        oExcel.Application.Visible = True
        oExcel = Nothing
        oBook = Nothing
        oSheet = Nothing

    End Sub
End Class
