' Exports the venue records to a new, visible Word document for the user to view or print. Word is
' started through late-bound COM. The page header gets the group box caption and strHeading, and
' the body gets one borderless two-column table whose rows hold label and value pairs. The table
' is sized from rsPartyLocation's record count before rsPartyLocation is read from its current
' position to EOF, so the recordset ends at EOF. Labels come from the current row of rsLanguage2,
' and dates and times use m_strDateFormat and m_strTimeFormat.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Word"
    ''' <summary>
    ''' Builds a Word document from the venue records in rsPartyLocation, labelled from the current
    ''' row of rsLanguage2. Both recordsets and strHeading must be set before the call.
    ''' </summary>
    Private Sub WriteLocation()
        m_wdApp = CreateObject("word.application")
        ' This comes after CreateObject, so failing to start Word still raises. From here on, each
        ' failing statement is skipped and the export carries on.
        On Error Resume Next
        Dim doc As Word.Document

        ' Word makes the added document active, so the later ActiveDocument and Selection calls
        ' act on it.
        doc = m_wdApp.Documents.Add
        m_wdApp.Application.Visible = True
        m_wdApp.ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
        m_wdApp.ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
        ' Switching to the header view makes the typed text below land in the page header, one
        ' paragraph per line.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
        m_wdApp.Selection.TypeText(Text:=GroupBox4.Text)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.Selection.TypeText(Text:=strHeading)
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        ' Returns typing to the body, and the two empty paragraphs put the table below the top
        ' margin text.
        m_wdApp.ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
        m_wdApp.ActiveWindow.Selection.TypeParagraph()
        m_wdApp.ActiveWindow.Selection.TypeParagraph()

        ' The table itself is placed at the selection's range, which is the argument passed to
        ' Tables.Add.
        Range = doc.Paragraphs.Add.Range
        ' Twelve rows per venue, one for each label and value pair written below. Adding a field
        ' means raising this count.
        oTable2 = Range.Tables.Add(m_wdApp.Selection.Range, 12 * rsPartyLocation.RecordCount, 2)
        oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone
        ' intLine is a shared row cursor that is incremented before every write, so field n of
        ' venue k (counting from zero) lands on row 12*k + n; the second venue's name goes on row
        ' 13.
        intLine = 0
        Do Until rsPartyLocation.EOF
            intLine = intLine + 1
            ' rsLanguage2 is never moved, so every venue repeats the same labels.
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label94").Value
            ' Appending "" turns a Null field into an empty string, so the cell is left blank.
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LocationName").Value & ""
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label95").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LokationAddress").Value & ""
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label102").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LocationLessor").Value & ""
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label103").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LocationLessorMail").Value & ""
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label104").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LocationLessorPhone").Value & ""
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label105").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LocationLessorContact").Value & ""
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label96").Value
            ' When the value is not a date, the value cell stays empty, but intLine still
            ' advances, so later rows keep their place.
            If IsDate((rsPartyLocation.Fields("LokationRentDateFrom").Value)) Then
                oTable2.Cell(intLine, 2).Range.Text = Format(rsPartyLocation.Fields("LokationRentDateFrom").Value, m_strDateFormat)
            End If
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label99").Value
            If IsDate((rsPartyLocation.Fields("LocationRentTimeFrom").Value)) Then
                oTable2.Cell(intLine, 2).Range.Text = Format(rsPartyLocation.Fields("LocationRentTimeFrom").Value, m_strTimeFormat)
            End If
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label97").Value
            If IsDate((rsPartyLocation.Fields("LocationRentDateTo").Value)) Then
                oTable2.Cell(intLine, 2).Range.Text = Format(rsPartyLocation.Fields("LocationRentDateTo").Value, m_strDateFormat)
            End If
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label98").Value
            If IsDate((rsPartyLocation.Fields("LocationRentTimeTo").Value)) Then
                oTable2.Cell(intLine, 2).Range.Text = Format(rsPartyLocation.Fields("LocationRentTimeTo").Value, m_strTimeFormat)
            End If
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label101").Value
            ' This gives the thousands separator and two decimals, so under an English locale
            ' 1234.5 becomes 1,234.50.
            oTable2.Cell(intLine, 2).Range.Text = Format(rsPartyLocation.Fields("LocationCost").Value, "###,##0.00")
            intLine = intLine + 1
            oTable2.Cell(intLine, 1).Range.Text = rsLanguage2.Fields("Label100").Value
            oTable2.Cell(intLine, 2).Range.Text = rsPartyLocation.Fields("LocationNote").Value & ""

            ' Without this step EOF is never reached and the loop would not end.
            rsPartyLocation.MoveNext()
        Loop


        ' Only the reference is dropped, so Word stays open and visible with the finished
        ' document.
        m_wdApp = Nothing
    End Sub
#End Region


End Class
