' Builds a landscape Word document through automation that lists a party's lodging records. The
' page header gets the group box caption, the heading text and a bordered one-row table of
' captions from rsLanguage. The body gets a borderless table with one row per rsPartyLodging
' record, then a total row. The method shares the form's Range, oTable1, oTable2 and intLine
' fields and the Word instance in mRecipe.m_wdApp.
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    'MS-WORD

    'SUB

    'RECORDSET

    Private Sub WriteLodging()
        'MS-Word Dokument erzeugen 
        Dim lngSumNew As Double = 0

        ' Word is started through late binding; the reference is cleared at the end, but Word is
        ' left open and visible for the user.
        mRecipe.m_wdApp = CreateObject("word.application")

        ' From here on, any failing statement is skipped and execution continues with the next
        ' one, so a bad field or Word call does not stop the export.
        On Error Resume Next
        ' erstellen des neuen Dokumentes
        With mRecipe.m_wdApp
            Dim wdDoc As Microsoft.Office.Interop.Word.Document
            wdDoc = .Documents.Add
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:=GroupBox4.Text)

            .ActiveWindow.Selection.TypeParagraph()

            .Selection.TypeText(Text:=strHeading)

            '' einfügen einer neuen Zeile
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()


            Range = wdDoc.Paragraphs.Add.Range
            'Start the table.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 8)
            oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHotel").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintNights").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintSumPersons").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead3").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintWho").Value
            oTable1.Cell(1, 7).Range.Text = rsLanguage.Fields("PrintFromTo").Value
            oTable1.Cell(1, 8).Range.Text = rsLanguage.Fields("PrintHead5").Value


            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

            ' Moving to the last record and back fills RecordCount for recordsets that only count
            ' visited rows, and leaves the cursor on the first record for the loop.
            rsPartyLodging.MoveLast()
            rsPartyLodging.MoveFirst()

            Range = wdDoc.Paragraphs.Add.Range
            ' One row per record, one blank row, and one total row: 3 records give 5 rows, with
            ' the total in row 5.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyLodging.RecordCount + 2, 8)
            oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone

            'Print Lines
            intLine = 0

            Do Until rsPartyLodging.EOF
                intLine = intLine + 1
                oTable2.Cell(intLine, 1).Range.Text = rsPartyLodging.Fields("LodgingName").Value
                oTable2.Cell(intLine, 2).Range.Text = rsPartyLodging.Fields("LodgingNights").Value
                oTable2.Cell(intLine, 3).Range.Text = rsPartyLodging.Fields("LodgingNumber").Value
                ' Two decimals with thousands grouping, e.g. 1234.5 becomes "1,234.50".
                oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyLodging.Fields("LodgingAPrice").Value, "###,##0.00")
                oTable2.Cell(intLine, 5).Range.Text = Format(rsPartyLodging.Fields("LodgingSumPrice").Value, "###,##0.00")
                ' Appending "" turns a Null field into an empty string.
                oTable2.Cell(intLine, 6).Range.Text = rsPartyLodging.Fields("LodgingWho").Value & ""

                ' Column 7 stays empty unless both dates are valid.
                If IsDate(rsPartyLodging.Fields("LodgingFromDate").Value) And IsDate(rsPartyLodging.Fields("LodgingToDate").Value) Then
                    oTable2.Cell(intLine, 7).Range.Text = Format(rsPartyLodging.Fields("LodgingFromDate").Value, m_strDateFormat) & " - " & Format(rsPartyLodging.Fields("LodgingToDate").Value, m_strDateFormat)
                End If

                oTable2.Cell(intLine, 8).Range.Text = rsPartyLodging.Fields("LodgingNote").Value & ""

                lngSumNew = lngSumNew + rsPartyLodging.Fields("LodgingSumPrice").Value
                rsPartyLodging.MoveNext()
            Loop

        End With

        ' After the loop intLine equals the record count, so adding 2 skips the blank row and
        ' lands on the last row.
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 5).Range.Text = Format(lngSumNew, "###,##0.00")

        mRecipe.m_wdApp = Nothing
    End Sub

End Class
