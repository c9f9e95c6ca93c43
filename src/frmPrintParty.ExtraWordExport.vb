' Builds a landscape Word document listing the party's extras. The page header gets the group box
' caption, strHeading and a one-row bordered table of column titles taken from rsLanguage. The
' body gets a borderless table with one row per rsPartyExtra record, then a total row. The work
' runs through form-level state (m_wdApp, Range, oTable1, oTable2, intLine), and Word is left
' visible for the user.
Option Strict Off
Option Explicit On

Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub WriteExtra()
        Dim dblPriceSum As Double
        dblPriceSum = 0

        m_wdApp = CreateObject("word.application")
        ' From here on, a failing Word or recordset call is skipped and the method carries on with
        ' the next line.
        On Error Resume Next


        Dim oDoc As Word.Document
        oDoc = m_wdApp.Documents.Add

        m_wdApp.Application.Visible = True
        m_wdApp.ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
        m_wdApp.ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape

        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
        m_wdApp.Selection.TypeText(Text:=GroupBox4.Text)

        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.Selection.TypeText(Text:=strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        Range = oDoc.Paragraphs.Add.Range
        ' The selection is still in the header because of the SeekView change above, so this title
        ' table lands in the header, not the body.
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 5)
        oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

        oTable1.Cell(1, 1).Range.Text = CStr(rsLanguage.Fields("PrintHead1").Value)
        oTable1.Cell(1, 2).Range.Text = CStr(rsLanguage.Fields("PrintSupplied").Value)
        oTable1.Cell(1, 3).Range.Text = CStr(rsLanguage.Fields("PrintSupplier").Value)
        oTable1.Cell(1, 4).Range.Text = CStr(rsLanguage.Fields("PrintHead4").Value)
        oTable1.Cell(1, 5).Range.Text = CStr(rsLanguage.Fields("PrintHead5").Value)

        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

        ' Moving to the last record and back fills RecordCount before it is used to size the table
        ' below.
        rsPartyExtra.MoveLast()
        rsPartyExtra.MoveFirst()

        Range = oDoc.Paragraphs.Add.Range
        ' There is one row per record, one blank row and one total row; for example, 3 extras give
        ' 5 rows, with row 4 blank and row 5 the sum.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyExtra.RecordCount + 2, 5)
        oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone

        intLine = 0

        Do While Not rsPartyExtra.EOF
            intLine = intLine + 1

            oTable2.Cell(intLine, 1).Range.Text = CStr(rsPartyExtra.Fields("ExtraName").Value)
            oTable2.Cell(intLine, 2).Range.Text = rsPartyExtra.Fields("ExtraDescription").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = rsPartyExtra.Fields("ExtraSupplier").Value & ""
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyExtra.Fields("ExtraPrice").Value, "###,##0.00")
            oTable2.Cell(intLine, 5).Range.Text = rsPartyExtra.Fields("ExtraNote").Value & ""
            dblPriceSum = dblPriceSum + rsPartyExtra.Fields("ExtraPrice").Value

            rsPartyExtra.MoveNext()

        Loop

        ' After the loop intLine equals the record count, so adding 2 skips the blank row and
        ' reaches the last row.
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(dblPriceSum, "###,##0.00")

        ' This only drops the reference; Word and the new document stay open.
        m_wdApp = Nothing

    End Sub
End Class
