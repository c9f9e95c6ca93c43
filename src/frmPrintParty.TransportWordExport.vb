' Builds a landscape Word document listing the party's transport entries and leaves it visible for
' the user. The page header gets the group box caption, the heading and a bordered one-row table
' of column captions taken from rsLanguage. The body gets a borderless table with one row per
' rsPartyTransport record and a closing sum row. Both recordsets must be open before the call, and
' the shared fields m_wdApp, Range, oTable1, oTable2 and intLine are overwritten.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    Private Sub WriteTransport()
        Dim sum1 As Double
        Dim oDoc As Word.Document

        sum1 = 0
        m_wdApp = CreateObject("word.application")
        ' From here on, a failing step is skipped and the next line still runs.
        On Error Resume Next

        oDoc = m_wdApp.Documents.Add()
        m_wdApp.Application.Visible = True
        m_wdApp.ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
        m_wdApp.ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
        ' The text and the headline table go into the page header, so they repeat on every page.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

        m_wdApp.Selection.TypeText(Text:=GroupBox4.Text)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.Selection.TypeText(Text:=strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()


        'Write first table: headline
        Range = oDoc.Paragraphs.Add().Range
        oTable1 = Range.Tables.Add(m_wdApp.Selection.Range, 1, 5) 'Line,Column

        With oTable1
            .Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            .Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
        End With

        oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintHead1").Value
        oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintWhoTransport").Value
        oTable1.Cell(1, 3).Range.Text = rsLanguage.Fields("PrintFromWhereToWhere").Value
        oTable1.Cell(1, 4).Range.Text = rsLanguage.Fields("PrintHead4").Value
        oTable1.Cell(1, 5).Range.Text = rsLanguage.Fields("PrintHead5").Value

        'Write second table: details
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
        ' Moving to the end and back fills RecordCount and rewinds to the first record.
        rsPartyTransport.MoveLast()
        rsPartyTransport.MoveFirst()

        Range = oDoc.Paragraphs.Add().Range
        ' For example, three records give five rows: rows 1 to 3 hold data, row 4 stays blank and
        ' row 5 holds the sum.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, rsPartyTransport.RecordCount + 2, 5) 'Line,Column + Summe
        With oTable2
            .Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            .Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        End With

        intLine = 0

        Do While rsPartyTransport.EOF = False
            intLine = intLine + 1

            oTable2.Cell(intLine, 1).Range.Text = rsPartyTransport.Fields("TransportName").Value
            ' Appending an empty string turns a Null field into empty text.
            oTable2.Cell(intLine, 2).Range.Text = rsPartyTransport.Fields("TransportWhom").Value & ""
            oTable2.Cell(intLine, 3).Range.Text = rsPartyTransport.Fields("TransportFromTo").Value & ""
            ' A cost of 1234.5 appears as 1,234.50 under an English culture.
            oTable2.Cell(intLine, 4).Range.Text = Format(rsPartyTransport.Fields("TransportCost").Value, "###,##0.00")
            oTable2.Cell(intLine, 5).Range.Text = rsPartyTransport.Fields("TransportNote").Value & ""

            sum1 = sum1 + rsPartyTransport.Fields("TransportCost").Value()
            rsPartyTransport.MoveNext()

        Loop

        'Write second table: Sum
        intLine = intLine + 2

        oTable2.Cell(intLine, 1).Range.Text = rsLanguage.Fields("PrintHeadSum").Value
        oTable2.Cell(intLine, 4).Range.Text = Format(sum1, "###,##0.00")


        ' Only the reference is released, so Word stays open showing the document.
        m_wdApp = Nothing

    End Sub

End Class
