' Exports the party's beverage list, read from rsPartyBeverage, to either a new visible Excel
' worksheet or a new visible Word document. Both routines use column titles from rsLanguage, write
' one row per beverage record and end with a total row summing BeverageItemSumPrice. They share
' the form's intLine row counter, strHeading and GroupBox4.Text for the title lines. The Excel
' routine starts reading at the recordset's current position, so the caller must have it on the
' first record; the Word routine rewinds the recordset itself.
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form


    Private Sub ExcelWriteBeverageShoppingList()

        Dim singlesum As Double
        singlesum = 0.0

        Dim objExcel As Object
        Dim objWB As Object
        Dim objSheet As Object
        Dim r As Microsoft.Office.Interop.Excel.Range

        objExcel = CreateObject("Excel.Application")
        objWB = objExcel.Workbooks.Add
        objSheet = objWB.Worksheets(1)

        ' The range is taken from the application, so it applies to the active sheet of the new
        ' workbook; it right-aligns the two price columns.
        r = objExcel.Range("C:D")
        r.HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight
        objSheet.Range("A2").Value = strHeading

        r = objExcel.Range("A1:A2")
        r.Font.ColorIndex = 3

        ' Row 4 holds the column titles and data starts at row 5.
        intLine = 4
        objSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        objSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintHead2").Value
        objSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        objSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        objSheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintHead5").Value

        r = objExcel.Range("A" & intLine & ":" & "E" & intLine)
        r.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

        r.Font.Bold = True
        r.Interior.Color = RGB(255, 255, 0)


        '********** Get Data from database ***************
        '-------------------------------------------------

        intLine = 5

        While rsPartyBeverage.EOF = False

            ' The loop leaves intLine on the first empty row. For example, three records fill rows
            ' 5 to 7 and leave intLine at 8.
            objSheet.Range("A" & intLine).Value = rsPartyBeverage.Fields("BeverageItem").Value
            objSheet.Range("B" & intLine).Value = rsPartyBeverage.Fields("BeverageQuantity").Value
            objSheet.Range("C" & intLine).Value = Format(rsPartyBeverage.Fields("BeverageItemAPrice").Value, "###,##0.00")
            objSheet.Range("D" & intLine).Value = Format(rsPartyBeverage.Fields("BeverageItemSumPrice").Value, "###,##0.00")
            ' Appending an empty string turns a null note into empty text.
            objSheet.Range("E" & intLine).Value = rsPartyBeverage.Fields("BeverageNotes").Value & ""

            ' The total adds the raw field values, not the formatted text written to the cells.
            singlesum = singlesum + rsPartyBeverage.Fields("BeverageItemSumPrice").Value

            rsPartyBeverage.MoveNext()

            intLine = intLine + 1

        End While

        ' This skips two rows, so with three records the total lands on row 10 and rows 8 and 9
        ' stay blank.
        intLine = intLine + 2

        objSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        objSheet.Range("D" & intLine).Value = Format(singlesum, "###,##0.00")
        r = objExcel.Range("D" & intLine)
        r.Font.Bold = True

        ' AutoFit runs before A1 is filled, so the title written next does not set the width of
        ' column A.
        r = objSheet.Range("A4", "E" & intLine)
        r.EntireColumn.AutoFit()

        objSheet.Range("A1").Value = GroupBox4.Text

        ' Excel stays open for the user, and only this routine's references are dropped.
        objExcel.Application.Visible = True
        objExcel = Nothing
        objWB = Nothing
        objSheet = Nothing

    End Sub

    Private Sub WriteBeverageShoppingList()

        Dim singlesum As Double
        singlesum = 0.0

        ' The Word export runs only when the chkSelectFoods box is checked.
        If chkSelectFoods.Checked = False Then
            Exit Sub
        End If

        m_wdApp = CreateObject("word.application")
        ' From here on, any failing call is skipped and execution goes on with the next line.
        On Error Resume Next

        With m_wdApp
            Dim Document As Word.Document
            Document = .Documents.Add
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait
            ' The title, heading and column-title table that follow go into the page header, so
            ' they repeat on every printed page.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()
            Range = Document.Paragraphs.Add.Range

            oTable1 = Range.Tables.Add(.Selection.Range, 1, 5)
            oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintHead2").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value

            ' The view switches back to the body so the data table goes into the document itself.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument


            '********** Get Data from database ***************
            '-------------------------------------------------

            rsPartyBeverage.MoveLast()
            rsPartyBeverage.MoveFirst()

            Range = Document.Paragraphs.Add.Range
            ' The recordset was moved to the end and back so that RecordCount covers every record.
            ' The table gets two extra rows, so three records give five rows: rows 1 to 3 for
            ' data, row 4 blank and row 5 for the total.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyBeverage.RecordCount + 2, 5)
            oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone

            rsPartyBeverage.MoveFirst()
            ' intLine starts at zero so the first increment points at table row 1.
            intLine = 0
            While rsPartyBeverage.EOF = False
                intLine = intLine + 1
                oTable2.Cell(intLine, 1).Range.Text = rsPartyBeverage.Fields("BeverageItem").Value
                oTable2.Cell(intLine, 2).Range.Text = rsPartyBeverage.Fields("BeverageQuantity").Value
                oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyBeverage.Fields("BeverageItemAPrice").Value, "###,##0.00")
                oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyBeverage.Fields("BeverageItemSumPrice").Value, "###,##0.00")
                oTable2.Cell(intLine, 5).Range.Text = rsPartyBeverage.Fields("BeverageNotes").Value & ""

                singlesum = singlesum + rsPartyBeverage.Fields("BeverageItemSumPrice").Value

                rsPartyBeverage.MoveNext()

            End While
        End With

        ' After the loop intLine equals the record count, so adding 2 addresses the last table
        ' row.
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(singlesum, "###,##0.00")

        m_wdApp = Nothing

    End Sub


End Class
