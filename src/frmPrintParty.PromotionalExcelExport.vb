' Exports the promotional items in rsPartyPromotional to a new Excel workbook through late-bound
' COM automation, then shows Excel to the user with the workbook left open and unsaved.
' ExcelWritePromotional needs the recordset open and positioned before it runs, and it reads the
' recordset forward to EOF. A second call without repositioning would write headers and a zero
' total but no item rows. Column labels come from the current rsLanguage record, and the titles
' come from strHeading and GroupBox4's text.
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Dim rsPartyPromotional As ADODB.Recordset

    Private Sub ExcelWritePromotional()
        Dim DTotal As Double = 0
        Dim objApplication, objBook, objSheet As Object
        Dim objCellFormat, objRange As Microsoft.Office.Interop.Excel.Range

        objApplication = CreateObject("Excel.Application")
        objBook = objApplication.Workbooks.Add
        objSheet = objBook.Worksheets(1)
        ' Column F is right-aligned before any values are written, because prices and the total
        ' land there as formatted text. With a new workbook, the application-level Range refers to
        ' its first sheet.
        objCellFormat = objApplication.Range("F:F")
        objCellFormat.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
        objSheet.Range("A2").Value = strHeading
        objRange = objApplication.Range("A1:A2")
        objRange.Font.ColorIndex = 3

        ' The header row is fixed at row 4, which leaves row 3 blank under the two title rows.
        intLine = 4

        'HEADER PROMOTIONAL
        objSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        objSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintSupplier").Value
        objSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintEmail").Value
        objSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintPhone").Value
        objSheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintContact").Value
        objSheet.Range("F" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        objSheet.Range("G" & intLine).Value = rsLanguage.Fields("PrintSupplied").Value
        objSheet.Range("H" & intLine).Value = rsLanguage.Fields("PrintFromTo").Value
        objSheet.Range("I" & intLine).Value = rsLanguage.Fields("PrintFromToTime").Value
        objRange = objApplication.Range("A" & intLine & ":I" & intLine)
        objRange.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        objRange.Font.Bold = True
        objRange.Interior.Color = 65535
        ' The loop increments intLine before writing, so row 5 stays empty and the first item
        ' lands on row 6.
        intLine = 5

        While rsPartyPromotional.EOF = False
            intLine += 1
            objSheet.Range("A" & intLine).Value = rsPartyPromotional.Fields("PromotionalName").Value & ""
            objSheet.Range("B" & intLine).Value = rsPartyPromotional.Fields("PromotionalSupplier").Value & ""
            objSheet.Range("C" & intLine).Value = rsPartyPromotional.Fields("PromotionalMail").Value & ""
            objSheet.Range("D" & intLine).Value = rsPartyPromotional.Fields("PromotionalPhone").Value & ""
            objSheet.Range("E" & intLine).Value = rsPartyPromotional.Fields("PromotionalContact").Value & ""
            ' The price is written as text, so 1234.5 becomes "1,234.50".
            objSheet.Range("F" & intLine).Value = Format(rsPartyPromotional.Fields("PromotionalPrice").Value, "###,##0.00")
            objSheet.Range("G" & intLine).Value = rsPartyPromotional.Fields("PromotionalDescription").Value & ""
            ' The date range is filled only when both ends read as dates; otherwise column H stays
            ' blank for that row.
            If IsDate(rsPartyPromotional.Fields("PromotionalFromDate").Value) And IsDate(rsPartyPromotional.Fields("PromotionalToDate").Value) Then
                objSheet.Range("H" & intLine).Value = Format(rsPartyPromotional.Fields("PromotionalFromDate").Value, mRecipe.m_strDateFormat) & " - " & Format(rsPartyPromotional.Fields("PromotionalToDate").Value, mRecipe.m_strDateFormat)
            End If
            If IsDate(rsPartyPromotional.Fields("PromotionalFromTime").Value) And IsDate(rsPartyPromotional.Fields("PromotionalToTime").Value) Then
                objSheet.Range("I" & intLine).Value = Format(rsPartyPromotional.Fields("PromotionalFromTime").Value, mRecipe.m_strTimeFormat) & " - " & Format(rsPartyPromotional.Fields("PromotionalToTime").Value, mRecipe.m_strTimeFormat)
            End If
            ' The total adds the raw field value, not the formatted text written above.
            DTotal += rsPartyPromotional.Fields("PromotionalPrice").Value
            rsPartyPromotional.MoveNext()
        End While

        ' The total goes two rows below the last item. With no items, intLine moves from 5 to 7.
        intLine += 2
        objSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        objSheet.Range("F" & intLine).Value = Format(DTotal, "###,##0.00")
        objRange = objApplication.Range("F" & intLine)
        objRange.Font.Bold = True

        objRange = objSheet.Range("A4", "I" & intLine)
        objRange.EntireColumn.AutoFit()
        ' A1 is set after AutoFit, so the group box text does not widen column A, while the
        ' heading in A2 does.
        objSheet.Range("A1").Value = Me.GroupBox4.Text
        objApplication.Application.Visible = True
        objApplication = Nothing
        objBook = Nothing
        objSheet = Nothing

    End Sub
End Class
