' Writes the party's cleaning records to a new visible, landscape Word document through Office
' automation. The title, heading and a bordered one-row column-heading table go into the page
' header, with labels taken from rsLanguage. A borderless table in the body gets one row per
' rsPartyCleaning record, then a total row. The method reads the recordset from its first record
' to its end, so the cursor is left at EOF.
Imports Microsoft.Office.Interop.Outlook
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub WriteCleaning()
        Dim sngPrice As Double

        sngPrice = 0

        m_wdApp = CreateObject("word.application")

        ' From here on, a failing step is skipped and the next one runs, so a bad field leaves its
        ' cell empty rather than stopping the export.
        On Error Resume Next

        With m_wdApp
            Dim wdDoc As Word.Document

            wdDoc = .Documents.Add
            .Application.Visible = True

            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
            ' Text typed while the header is active repeats on every page, so the column headings
            ' stay above the rows on each page.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

            ' type the Title and heading
            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            Range = wdDoc.Paragraphs.Add.Range()

            oTable1 = Range.Tables.Add(.Selection.Range, 1, 6)

            oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplied").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintSupplier").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintSupDate").Value
            oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintHead5").Value

            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

            ' Moving to the end and back lets RecordCount cover every record before the table is
            ' sized; the loop then starts from the first record.
            rsPartyCleaning.MoveLast()
            rsPartyCleaning.MoveFirst()

            Range = wdDoc.Paragraphs.Add.Range()

            ' Two extra rows leave a blank gap and a total row: with 3 records the table has 5
            ' rows, and the total goes in row 5.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyCleaning.RecordCount + 2, 6)

            oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone

            intLine = 0

            Do While Not rsPartyCleaning.EOF
                intLine = intLine + 1
                oTable2.Cell(intLine, 1).Range.Text = rsPartyCleaning.Fields("CleaningName").Value
                oTable2.Cell(intLine, 2).Range.Text = rsPartyCleaning.Fields("CleaningDescription").Value & ""
                oTable2.Cell(intLine, 3).Range.Text = rsPartyCleaning.Fields("CleaningSupplier").Value & ""
                oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyCleaning.Fields("CleaningPrice").Value, "###,##0.00")

                ' Cells with a value that is not a date stay empty.
                If IsDate(rsPartyCleaning.Fields("CleaningDate").Value) Then
                    oTable2.Cell(intLine, 5).Range.Text = rsPartyCleaning.Fields("CleaningDate").Value
                End If
                oTable2.Cell(intLine, 6).Range.Text = rsPartyCleaning.Fields("CleaningNote").Value & ""

                sngPrice = sngPrice + rsPartyCleaning.Fields("CleaningPrice").Value

                rsPartyCleaning.MoveNext()
            Loop
        End With

        ' intLine now equals the record count, so adding 2 reaches the last table row.
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(sngPrice, "###,##0.00")

        ' Only this reference is dropped; Word and the document stay open for the user.
        m_wdApp = Nothing
    End Sub

End Class
