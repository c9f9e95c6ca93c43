' Builds a landscape Word document listing the current party's catering costs, using Word
' automation started with CreateObject. The page header gets the group box caption, a heading with
' the adult and child participant counts, and a bordered one-row table of column titles taken from
' the rsLanguage recordset. The body then gets a borderless table with one row per catering
' category and a grand total. Each amount is a per-person value from rsPartyCatering multiplied by
' a participant count typed on the form, so that recordset must already be open and on the party's
' row before WriteCatering runs.
Imports ADODB
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the supplier names, item descriptions and per-person adult and child values for the
    ''' five catering categories; WriteCatering reads only the current row and never moves it.
    ''' </summary>
    Private rsPartyCatering As ADODB.Recordset

    Private Sub WriteCatering()
        ' Running grand total across all five categories, adults and children combined, written
        ' into the last row of the body table.
        Dim d As Double = 0

        mRecipe.m_wdApp = CreateObject("word.application")
        ' From here on, any failing statement is skipped and the export carries on. A non-numeric
        ' participant box or a Null value therefore leaves that cell blank, or leaves that row's
        ' share out of d, while the rest of the document is still written.
        On Error Resume Next
        Dim oDoc As Microsoft.Office.Interop.Word.Document
        With mRecipe.m_wdApp
            oDoc = .Documents.Add
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape
            ' Text typed while the header is active repeats on every page, so the titles and
            ' column headings stay visible above a table that spans several pages.
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .Selection.TypeText(Text:=strHeading & "  (" & rsLanguage.Fields("PrintSumAdult").Value & "  " & txtParticipantsAdult.Text & " - " & rsLanguage.Fields("PrintSumChild").Value & "  " & txtParticipantsChild.Text & ")")
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            Range = oDoc.Paragraphs.Add.Range
            ' The table goes at the current selection, which is still inside the header. Its four
            ' columns line up with the four columns of the body table below.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 4)
            oTable1.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle

            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintSupplier").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplied").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintAdult").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintChild").Value

            ' Switching back to the main document makes the next table land in the body and not in
            ' the header.
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument

            Range = oDoc.Paragraphs.Add.Range
            ' Seven rows: rows 1 to 5 hold the categories, row 6 stays empty as a spacer, and row
            ' 7 holds the total.
            oTable2 = Range.Tables.Add(.Selection.Range, 7, 4)
            oTable2.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone

            intLine = 1
            ' Appending an empty string turns a Null supplier field into blank text.
            oTable2.Cell(intLine, 1).Range.Text = rsPartyCatering.Fields("SupplierFood").Value & ""
            oTable2.Cell(intLine, 2).Range.Text = rsPartyCatering.Fields("FoodSupplied").Value & ""
            ' Each money cell is the per-person value times the head count, shown with thousands
            ' grouping and two decimals; 12.5 per adult with 8 adults writes 100.00.
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyCatering.Fields("FoodValue").Value * CInt(txtParticipantsAdult.Text), "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyCatering.Fields("FoodValueChild").Value * CInt(txtParticipantsChild.Text), "###,##0.00")
            ' Row subtotal is the adult value times adults plus the child value times children;
            ' 12.5 × 8 + 6 × 3 = 118 starts d. Rows 2 to 5 add their subtotals the same way.
            d = CDbl(rsPartyCatering.Fields("FoodValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("FoodValueChild").Value) * CInt(txtParticipantsChild.Text)
            intLine = 2
            oTable2.Cell(intLine, 1).Range.Text = rsPartyCatering.Fields("SupplierBeverage").Value & ""
            oTable2.Cell(intLine, 2).Range.Text = rsPartyCatering.Fields("BeverageSupplied").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyCatering.Fields("BeverageValue").Value * CInt(txtParticipantsAdult.Text), "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyCatering.Fields("BeverageValueChild").Value * CInt(txtParticipantsChild.Text), "###,##0.00")
            d += CDbl(rsPartyCatering.Fields("BeverageValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("BeverageValueChild").Value) * CInt(txtParticipantsChild.Text)
            intLine = 3
            oTable2.Cell(intLine, 1).Range.Text = rsPartyCatering.Fields("SupplierCutlery").Value & ""
            oTable2.Cell(intLine, 2).Range.Text = rsPartyCatering.Fields("CutlerySupplied").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyCatering.Fields("CutleryValue").Value * CInt(txtParticipantsAdult.Text), "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyCatering.Fields("CutleryValueChild").Value * CInt(txtParticipantsChild.Text), "###,##0.00")
            d += CDbl(rsPartyCatering.Fields("CutleryValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("CutleryValueChild").Value) * CInt(txtParticipantsChild.Text)
            intLine = 4
            oTable2.Cell(intLine, 1).Range.Text = rsPartyCatering.Fields("SupplierPlates").Value & ""
            oTable2.Cell(intLine, 2).Range.Text = rsPartyCatering.Fields("PlatesSupplied").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyCatering.Fields("PlatesValue").Value * CInt(txtParticipantsAdult.Text), "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyCatering.Fields("PlatesValueChild").Value * CInt(txtParticipantsChild.Text), "###,##0.00")
            d += CDbl(rsPartyCatering.Fields("PlatesValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("PlatesValueChild").Value) * CInt(txtParticipantsChild.Text)
            intLine = 5
            oTable2.Cell(intLine, 1).Range.Text = rsPartyCatering.Fields("SupplierMiscellaneous").Value & ""
            oTable2.Cell(intLine, 2).Range.Text = rsPartyCatering.Fields("MiscellaneousSupplied").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyCatering.Fields("MiscellaneousValue").Value * CInt(txtParticipantsAdult.Text), "###,##0.00")
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyCatering.Fields("MiscellaneousValueChild").Value * CInt(txtParticipantsChild.Text), "###,##0.00")
            d += CDbl(rsPartyCatering.Fields("MiscellaneousValue").Value * CInt(txtParticipantsAdult.Text)) + CDbl(rsPartyCatering.Fields("MiscellaneousValueChild").Value) * CInt(txtParticipantsChild.Text)
            intLine = 7
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
            ' The total goes only under the adult column; the child column of this row stays
            ' empty.
            oTable2.Cell(intLine, 3).Range.Text = Format(d, "###,##0.00")

        End With
        ' Releasing the references leaves Word running and visible with the finished document, for
        ' the user to print or save.
        oDoc = Nothing
        mRecipe.m_wdApp = Nothing


    End Sub

End Class
