' Builds a visible, landscape Word document listing the party's photo records. The page header
' receives the group box caption, strHeading and a bordered one-row table of column titles read
' from rsLanguage. The body receives a borderless table with one row per rsPartyPhoto record,
' followed by a price total. WritePhoto needs rsPartyPhoto open beforehand, because it reads
' RecordCount and loops until EOF.
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private rsPartyPhoto As ADODB.Recordset

    Private Sub WritePhoto()
        Dim doc1 As Microsoft.Office.Interop.Word.Document
        Dim dPriceSum As Double = 0

        m_wdApp = CreateObject("word.application")

        ' From here on, any failing Word or recordset call is skipped and the next step still
        ' runs.
        On Error Resume Next
        With m_wdApp
            doc1 = .Documents.Add()
            .Application.Visible = True
            .ActiveWindow.ActivePane.View.Type = Microsoft.Office.Interop.Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape
            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekCurrentPageHeader

            .Selection.TypeText(Text:=GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()

            Range = doc1.Paragraphs.Add().Range
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 4)
            oTable1.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle

            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintHead4").Value
            oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintSupplied").Value
            oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead5").Value

            .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument

            ' Moving to the end and back fills RecordCount, so the table can be sized correctly,
            ' and then leaves the cursor on the first record for the loop.
            rsPartyPhoto.MoveLast()
            rsPartyPhoto.MoveFirst()

            Range = doc1.Paragraphs.Add().Range
            ' There is one row per record, a blank row and a total row, so 3 records give 5 rows.
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyPhoto.RecordCount + 2, 4)
            oTable2.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone

            intLine = 0
            Do While Not rsPartyPhoto.EOF
                intLine = intLine + 1
                oTable2.Cell(intLine, 1).Range.Text = rsPartyPhoto.Fields("PhotoName").Value
                oTable2.Cell(intLine, 2).Range.Text = Format(rsPartyPhoto.Fields("PhotoPrice").Value, "###,##0.00")
                ' Appending an empty string turns a Null field into empty text.
                oTable2.Cell(intLine, 3).Range.Text = rsPartyPhoto.Fields("PhotoWhat").Value & ""
                oTable2.Cell(intLine, 4).Range.Text = rsPartyPhoto.Fields("PhotoNote").Value & ""
                dPriceSum = dPriceSum + rsPartyPhoto.Fields("PhotoPrice").Value
                rsPartyPhoto.MoveNext()
            Loop
        End With

        ' After 3 records intLine is 3, so the total lands in row 5, the last row.
        intLine = intLine + 2
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 2).Range.Text = Format(dPriceSum, "###,##0.00")

        ' Only this reference is dropped, so Word stays open for the user.
        m_wdApp = Nothing

    End Sub

End Class
