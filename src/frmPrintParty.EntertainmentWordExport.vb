' Builds a landscape Word document listing party entertainment bookings. The page header gets the
' group box caption, strHeading and a one-row bordered table of column titles from rsLanguage. The
' body gets a borderless table with one row per rsPartyEntertainment record plus a total-cost row.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports ADODB
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub WriteEntertainment()
        Dim dCost As Double = 0.0
        m_wdApp = CreateObject("word.application")
        ' From here on, any failing statement, such as a cell assignment, is skipped and the
        ' export continues.
        On Error Resume Next
        Dim doc As Word.Document
        doc = m_wdApp.Documents.Add
        m_wdApp.Application.Visible = True
        m_wdApp.ActiveWindow.ActivePane.View.Type = (WdViewType.wdPrintView)
        m_wdApp.ActiveDocument.PageSetup.Orientation =
           (WdOrientation.wdOrientLandscape)
        ' Typing in the header pane places the caption, heading and title table in the page
        ' header, so the column titles repeat on every page.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekCurrentPageHeader
        m_wdApp.Selection.TypeText(Text:=Me.GroupBox4.Text)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.Selection.TypeText(Text:=strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()


        Range = doc.Paragraphs.Add.Range
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 6)
        oTable1.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        oTable1.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintArtist").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintSupplier").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintHead3").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintSupDate").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintSupTime").Value
        oTable1.Cell(1, 6).Range.Text = rsLanguage.Fields("PrintHead5").Value

        ' Returning to the main document makes the second table land in the body rather than the
        ' header.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = WdSeekView.wdSeekMainDocument
        ' Moving to the last record and back forces the recordset to count its rows, so
        ' RecordCount is usable, and leaves it on the first record for the loop.
        rsPartyEntertainment.MoveLast()
        rsPartyEntertainment.MoveFirst()
        'insert lines
        Range = doc.Paragraphs.Add.Range
        ' Two extra rows hold a blank separator and the total; e.g. 3 records give 5 rows, with
        ' the total on row 5.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyEntertainment.RecordCount + 2, 6)
        oTable2.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleNone
        intLine = 0
        Do Until rsPartyEntertainment.EOF
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsPartyEntertainment.Fields("EntertainmentPerformer").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyEntertainment.Fields("EntertainmentOffice").Value
            oTable2.Cell(intLine, 3).Range.Text = Format(rsPartyEntertainment.Fields("EntertainmentCost").Value, "###,##0.00")
            ' The date and time cells stay empty when the field does not hold a date.
            If IsDate(rsPartyEntertainment.Fields("EntertainmentDate").Value) = True Then oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyEntertainment.Fields("EntertainmentDate").Value, m_strDateFormat)
            If IsDate(rsPartyEntertainment.Fields("EntertainmentFrom").Value) = True Then oTable2.Cell(intLine, 5).Range.Text = Format(rsPartyEntertainment.Fields("EntertainmentFrom").Value, m_strTimeFormat)
            oTable2.Cell(intLine, 6).Range.Text = rsPartyEntertainment.Fields("EntertainmentNote").Value & ""
            ' The raw costs are summed, while each cell shows the cost with thousands separators
            ' and two decimals.
            dCost = dCost + rsPartyEntertainment.Fields("EntertainmentCost").Value
            rsPartyEntertainment.MoveNext()
        Loop
        'total
        intLine = intLine + 2
        ' After the loop, intLine is the last record row, so adding two skips the blank row and
        ' puts the total under the cost column.
        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 3).Range.Text = Format(dCost, "###,##0.00")

        ' Only the reference is released, so Word stays open and visible with the document.
        m_wdApp = Nothing
    End Sub
End Class
