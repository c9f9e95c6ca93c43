' Builds a landscape Word document that lists party gifts. The page header holds GroupBox4's
' caption, strHeading and a bordered five-column title table whose captions come from rsLanguage.
' The body holds a borderless table with one row per gift from rsPartyGifts, then a total row. The
' shared fields m_wdApp, Range, oTable1, oTable2 and intLine carry state, and rsPartyGifts and
' rsLanguage must already be open.
Imports ADODB ' Microsoft ActiveX Data Objects
Imports Microsoft.Office.Interop.Word
Imports System.Data.OleDb


Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

#Region "Gifts"

    Private Sub WriteGifts()
        Dim oDoc As Microsoft.Office.Interop.Word.Document
        Dim DblTotal As Double = 0

        m_wdApp = CreateObject("word.application")
        ' From here on, any runtime error is skipped and the next statement runs, so a failed read
        ' or cell write leaves that cell empty instead of stopping the export.
        On Error Resume Next

        oDoc = m_wdApp.Documents.Add
        m_wdApp.Application.Visible = True
        m_wdApp.ActiveWindow.ActivePane.View.Type = 3
        oDoc.PageSetup.Orientation = WdOrientation.wdOrientLandscape
        ' Switching to the header makes the typed text and the title table repeat at the top of
        ' every page.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekCurrentPageHeader

        m_wdApp.Selection.TypeText(GroupBox4.Text)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        m_wdApp.Selection.TypeText(strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.ActiveWindow.Selection.TypeParagraph()


        Range = oDoc.Paragraphs.Add.Range
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 5)
        oTable1.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = WdLineStyle.wdLineStyleSingle

        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplied").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintSupplier").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value


        ' Returning to the main document puts the gift table in the body, under the header's
        ' titles.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekMainDocument

        ' Moving to the last record and back makes RecordCount reliable before it sizes the table;
        ' for example, 4 gifts give 6 rows.
        rsPartyGifts.MoveLast()
        rsPartyGifts.MoveFirst()

        Range = oDoc.Paragraphs.Add.Range
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyGifts.RecordCount + 2, 5)
        oTable2.Borders.OutsideLineStyle = WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = WdLineStyle.wdLineStyleNone

        intLine = 0
        Do While rsPartyGifts.EOF = False
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsPartyGifts.Fields("GiftName").Value
            ' Concatenating "" turns a Null field into an empty string.
            oTable2.Cell(intLine, 2).Range.Text = rsPartyGifts.Fields("GiftDescription").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = rsPartyGifts.Fields("GiftSupplier").Value & ""
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyGifts.Fields("GiftPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 5).Range.Text = rsPartyGifts.Fields("GiftNotes").Value & ""
            ' The total adds the raw price, not the formatted text.
            DblTotal = DblTotal + rsPartyGifts.Fields("GiftPrice").Value

            rsPartyGifts.MoveNext()
        Loop

        m_wdApp = Nothing

        ' Adding 2 skips one blank row, so with 4 gifts the total lands in row 6, the table's last
        ' row.
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(DblTotal, "###,##0.00")

        m_wdApp = Nothing

    End Sub
#End Region
End Class
