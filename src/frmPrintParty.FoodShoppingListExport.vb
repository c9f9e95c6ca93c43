' Exports the party's food records from rsPartyFood, either into a new Excel workbook or into a
' new Word document. Both outputs have five columns whose headings come from rsLanguage, then a
' row carrying the PrintHeadSum label and the sum of FoodItemSumPrice. Both methods read
' rsPartyFood forward until EOF and share the form-level row counter intLine. Each leaves its
' Office application open and visible and drops its references without saving.
Imports Microsoft.Office.Interop
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub ExcelWriteFoodShoppingList()
        Dim dblSum As Double = 0
        Dim objWorkBook As Object
        Dim objXLApp As Object
        Dim objSheet As Object
        Dim rng As Excel.Range

        ' Excel is started late-bound, and the new workbook's first sheet receives every value
        ' written below.
        objXLApp = CreateObject("Excel.Application")
        objWorkBook = objXLApp.Workbooks.Add

        objSheet = objWorkBook.Worksheets(1)

        ' Ranges taken from objXLApp refer to the active sheet, which is this new sheet, so
        ' columns C and D, which hold the formatted amounts, are right-aligned.
        rng = objXLApp.Range("C:D")
        rng.HorizontalAlignment = Excel.Constants.xlRight

        objSheet.Range("A2").Value = strHeading
        rng = objXLApp.Range("A1:A2")
        rng.Font.ColorIndex = 3
        'writing header
        intLine = 4
        ' The header sits on row 4, below GroupBox4.Text in row 1 and strHeading in row 2.
        objSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        objSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintHead2").Value
        objSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        objSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        objSheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintHead5").Value
        rng = objXLApp.Range("A" & intLine & ":E" & intLine)
        rng.Borders.Weight = Excel.XlBorderWeight.xlThin
        rng.Font.Bold = True
        rng.Interior.Color = 65535
        ' Because the counter is incremented before each write, data starts at row 6 and row 5
        ' stays empty; three records fill rows 6 to 8.
        intLine = 5
        ' There is no MoveFirst here, so reading starts at the recordset's current position, and
        ' nothing is listed if it is already at EOF.
        While Not rsPartyFood.EOF
            intLine += 1
            objSheet.Range("A" & intLine).Value = rsPartyFood.Fields("FoodItem").Value
            objSheet.Range("B" & intLine).Value = rsPartyFood.Fields("FoodItemQuantity").Value
            ' Format writes text into the cell, while dblSum adds up the unformatted field values.
            objSheet.Range("C" & intLine).Value = Format(rsPartyFood.Fields("FoodItemAPrice").Value, "###,##0.00")
            objSheet.Range("D" & intLine).Value = Format(rsPartyFood.Fields("FoodItemSumPrice").Value, "###,##0.00")
            ' Appending "" turns a Null note into an empty string.
            objSheet.Range("E" & intLine).Value = rsPartyFood.Fields("FoodNotes").Value & ""
            dblSum += rsPartyFood.Fields("FoodItemSumPrice").Value

            rsPartyFood.MoveNext()
        End While
        ' With data ending on row 8, the sum goes to row 10, leaving one blank row.
        intLine += 2

        'writing sum
        objSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        objSheet.Range("D" & intLine).Value = Format(dblSum, "###,##0.00")
        rng = objXLApp.Range("D" & intLine)
        rng.Font.Bold = True

        rng = objSheet.Range("A4", "E" & intLine)
        rng.EntireColumn.AutoFit()
        objSheet.Range("A1").Value = GroupBox4.Text

        objXLApp.Application.Visible = True
        objXLApp = Nothing
        objWorkBook = Nothing
        objSheet = Nothing
    End Sub

    Private Sub WriteFoodShoppingList()
        Dim doc As Word.Document
        Dim d As Double = 0

        ' The Word export runs only when chkSelectFoods is checked.
        If chkSelectFoods.Checked = False Then Exit Sub

        m_wdApp = CreateObject("word.application")

        ' From here on, any failing Office call is silently skipped.
        On Error Resume Next

        doc = m_wdApp.Documents.Add
        m_wdApp.Application.Visible = True
        m_wdApp.ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView

        m_wdApp.ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait

        ' The heading lines and oTable1 go into the page header, so they repeat on every page.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

        m_wdApp.Selection.TypeText(GroupBox4.Text)

        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.Selection.TypeText(strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        Range = doc.Paragraphs.Add().Range
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 5)

        oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintHead2").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value

        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

        ' MoveLast followed by MoveFirst makes RecordCount reflect all rows before the table is
        ' sized.
        rsPartyFood.MoveLast()
        rsPartyFood.MoveFirst()
        Range = doc.Paragraphs.Add().Range

        ' The table has the data rows plus two more; with 4 records it gets 6 rows, and the total
        ' lands in row 6.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyFood.RecordCount + 2, 5)

        oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone

        rsPartyFood.MoveFirst()
        intLine = 0
        While Not rsPartyFood.EOF
            intLine += 1
            oTable2.Cell(intLine, 1).Range.Text = rsPartyFood.Fields("FoodItem").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyFood.Fields("FoodItemQuantity").Value
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyFood.Fields("FoodItemAPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyFood.Fields("FoodItemSumPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 5).Range.Text = rsPartyFood.Fields("FoodNotes").Value & ""
            d = d + rsPartyFood.Fields("FoodItemSumPrice").Value
            rsPartyFood.MoveNext()
        End While
        doc = Nothing
        ' This moves past the last data row and a blank row onto the table's final row.
        intLine = intLine + 2

        'write totals
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(d, "###,##0.00")


        m_wdApp = Nothing

    End Sub
End Class
