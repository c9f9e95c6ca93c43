' Builds the party drinks shopping list in three forms: an Excel workbook, a Word document, and a
' page heading for the cPrint output. All three use the same five captions from rsLanguage and the
' heading texts GroupBox4.Text and strHeading. The Excel and Word routines walk rsPartyDrinks to
' EOF. For each record they write item, quantity, unit price, sum price and notes, and they add
' DrinksItemSumPrice into a total printed on a closing row. The row counter intLine is a shared
' field that both exports reset before use. Only the Word routine rewinds rsPartyDrinks before
' reading, and both leave it at EOF.
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub ExcelWriteDrinksShoppingList()
        Dim total As Double
        total = 0

        Dim appExcel, oBook, oSheet As Object
        ' Excel is late-bound through CreateObject, so the members below are resolved at run time.
        appExcel = CreateObject("Excel.Application")
        oBook = appExcel.Workbooks.Add
        oSheet = oBook.Worksheets(1)

        appExcel.Range("C:D").HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
        ''write Excel row
        oSheet.Range("A2").Value = strHeading
        appExcel.Range("A1:A2").Font.ColorIndex = 3
        ''write table header
        intLine = 4
        ' The caption row is row 4, leaving row 3 blank under the two heading rows.
        oSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHead1").Value
        oSheet.Range("B" & intLine).Value = rsLanguage.Fields("PrintHead2").Value
        oSheet.Range("C" & intLine).Value = rsLanguage.Fields("PrintHead3").Value
        oSheet.Range("D" & intLine).Value = rsLanguage.Fields("PrintHead4").Value
        oSheet.Range("E" & intLine).Value = rsLanguage.Fields("PrintHead5").Value
        With appExcel.Range("A" & intLine & ":" & _
                       "E" & intLine)
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
            .Font.Bold = True
            ' The caption row gets thin borders and bold type, and the 65535 fill marks it apart
            ' from the data rows.
            .Interior.Color = 65535
        End With

        ''wite data to table
        intLine = 5
        ' Reading starts at the recordset's current position, not at its first record.
        Do While Not rsPartyDrinks.EOF
            ' intLine is 5 and is incremented before writing, so the first record lands on row 6
            ' and row 5 stays blank.
            intLine = intLine + 1
            oSheet.Range("A" & intLine).Value = rsPartyDrinks.Fields("DrinksItem").Value
            oSheet.Range("B" & intLine).Value = rsPartyDrinks.Fields("DrinksQuantity").Value
            ' Prices are written as formatted strings, for example 1234.5 becomes "1,234.50".
            oSheet.Range("C" & intLine).Value = Format(rsPartyDrinks.Fields("DrinksItemAPrice").Value, "###,##0.00")
            oSheet.Range("D" & intLine).Value = Format(rsPartyDrinks.Fields("DrinksItemSumPrice").Value, "###,##0.00")
            ' Appending "" turns a Null note into an empty string.
            oSheet.Range("E" & intLine).Value = rsPartyDrinks.Fields("DrinksNotes").Value & ""
            total = total + rsPartyDrinks.Fields("DrinksItemSumPrice").Value
            rsPartyDrinks.MoveNext()
        Loop
        ' agregamos la suma total
        intLine = intLine + 2
        oSheet.Range("A" & intLine).Value = rsLanguage.Fields("PrintHeadSum").Value
        oSheet.Range("D" & intLine).Value = Format(total, "###,##0.00")
        appExcel.Range("D" & intLine).Font.Bold = True


        ' show the sheet
        oSheet.Range("A4", "E" & intLine).EntireColumn.AutoFit() 'set column width
        oSheet.Range("A1").Value = GroupBox4.Text
        ' Excel is left open and visible for the user; clearing the variables only drops this
        ' routine's references.
        appExcel.Application.Visible = True

        appExcel = Nothing
        oBook = Nothing
        oSheet = Nothing
    End Sub

    Private Sub WriteDrinksShoppingList()
        Dim total As Double
        total = 0

        ' The Word export runs only when chkSelectFoods is ticked.
        If Not chkSelectFoods.Checked = True Then Exit Sub
        '' ne pokazuje skau so orientacija potrebno e na sekoj del od proceduirae
        mRecipe.m_wdApp = CreateObject("word.application")
        ' From here on, any failing Word call is skipped silently and execution carries on.
        On Error Resume Next

        'show word
        Dim oDoc As Microsoft.Office.Interop.Word.Document
        'objects
        oDoc = mRecipe.m_wdApp.Documents.Add
        mRecipe.m_wdApp.Application.Visible = True

        ' Print view is needed before switching to the page header below.
        mRecipe.m_wdApp.ActiveWindow.ActivePane.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdPrintView
        mRecipe.m_wdApp.ActiveDocument.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientPortrait
        ' changes must be in print page layout view
        mRecipe.m_wdApp.ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekCurrentPageHeader
        ' Type text in window. 
        mRecipe.m_wdApp.Selection.TypeText(Text:=GroupBox4.Text)
        ' Start a new paragraph in the active document window. 
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        ' GroupBox4.Text and strHeading are typed into the page header as two paragraphs.
        mRecipe.m_wdApp.Selection.TypeText(Text:=strHeading)
        mRecipe.m_wdApp.ActiveWindow.Selection.TypeParagraph()
        'ova kako string

        ' write heading for the grid
        Range = oDoc.Paragraphs.Add.Range
        ' The one-row caption table is added at the selection, which is still in the page header,
        ' and gets single inside and outside borders.
        oTable1 = Range.Tables.Add(Range:=mRecipe.m_wdApp.Selection.Range, _
                                    NumRows:=1, _
                                    NumColumns:=5)
        oTable1.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintHead2").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value

        'step back
        mRecipe.m_wdApp.ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
        ' Moving to the last record and back fills RecordCount, which sizes the data table below.
        rsPartyDrinks.MoveLast()
        rsPartyDrinks.MoveFirst()

        ' write data in grid
        Range = oDoc.Paragraphs.Add.Range

        ' The table has one row per record plus two; with three records it has five rows, with row
        ' 4 empty and row 5 holding the total.
        oTable2 = Range.Tables.Add(Range:=mRecipe.m_wdApp.Selection.Range, _
                                    NumRows:=rsPartyDrinks.RecordCount + 2, _
                                    NumColumns:=5)
        oTable2.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
        rsPartyDrinks.MoveFirst()

        intLine = 0
        ' intLine starts at 0 here, so the records fill table rows 1 to RecordCount.
        Do While Not rsPartyDrinks.EOF
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsPartyDrinks.Fields("DrinksItem").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyDrinks.Fields("DrinksQuantity").Value
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyDrinks.Fields("DrinksItemAPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyDrinks.Fields("DrinksItemSumPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 5).Range.Text = rsPartyDrinks.Fields("DrinksNotes").Value & ""
            total = total + rsPartyDrinks.Fields("DrinksItemSumPrice").Value
            rsPartyDrinks.MoveNext()

        Loop

        ' set the sum 
        intLine = intLine + 2
        ' intLine + 2 equals RecordCount + 2, the last row of the table.
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(total, "###,##0.00")
        ' Word stays open and visible; only the stored reference is cleared.
        mRecipe.m_wdApp = Nothing
    End Sub


    Private Sub PrintHeading()

        'print in Heading
        With cPrint
            .FontSize = 10
            .pPrint("")
            .FontBold = True
            ' Both heading lines start at x position 30, the same left edge used for the first
            ' column and the rule.
            .pPrint(GroupBox4.Text, 30)
            .pPrint(strHeading, 30)
            .pPrint("")
            ' The captions sit at x positions 30, 200, 300, 400 and 500. The first four calls pass
            ' True and the fifth omits it.
            .pPrint(rsLanguage.Fields("PrintHead1").Value, 30, True)
            .pPrint(rsLanguage.Fields("PrintHead2").Value, 200, True)
            .pPrint(rsLanguage.Fields("PrintHead3").Value, 300, True)
            .pPrint(rsLanguage.Fields("PrintHead4").Value, 400, True)
            .pPrint(rsLanguage.Fields("PrintHead5").Value, 500)

            ' The rule runs from 30 to 30 short of PageWidth, and bold is switched off again so
            ' body text prints plain.
            .pLine(30, .PageWidth - 30)
            .FontBold = False
            .FontSize = 10
            .pPrint("")

        End With
    End Sub
End Class
