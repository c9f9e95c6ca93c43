' Produces party printouts through Office automation: a Word to-do timetable, a Word mail-merge
' invitation letter and an empty visible Excel workbook, and keeps the four output-choice
' checkboxes mutually exclusive. WriteToDo and WriteInvitations read the form-level ADODB
' recordsets but never open them, so those must already be open and filled before either runs.
' WriteInvitations first calls CreateExcelMailMergeDataFile, then builds one letter of merge
' fields and text, merges it into a new document and deletes DataDoc.xls under m_Path. InsertLines
' works through the shared wrdApp field, so it needs a live Word session.
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These Word objects are shared by WriteInvitations and InsertLines; WriteInvitations sets
    ''' them to Nothing when it finishes, so InsertLines can only run while that session is live.
    ''' </summary>
    Private wrdApp As Word.Application
    Private wrdDoc As Word.Document
    Private wrdSelection As Word.Selection
    Private wrdMailMerge As Word.MailMerge
    Private wrdMergeFields As Word.MailMergeFields
    ''' <summary>
    ''' One-based row counter for oTable2, matching Word's one-based Cell indexes.
    ''' </summary>
    Private intLine As Integer
    ''' <summary>
    ''' In WriteToDo, oTable1 is the bordered two-column caption table in the page header, and
    ''' oTable2 holds one borderless row per to-do record.
    ''' </summary>
    Private oTable1 As Word.Table, oTable2 As Word.Table
    Private Range As Word.Range
    ''' <summary>
    ''' Typed into the page header under the group box caption; nothing in this file assigns it.
    ''' </summary>
    Private strHeading As String

    Private rsPartyHeading As ADODB.Recordset
    Private rsPartyToDo As ADODB.Recordset
    Private rsPartyFood As ADODB.Recordset
    Private rsPartyText As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' UserControl = True hands the visible Excel instance to the user, so Excel stays open after
    ''' this sub's references are dropped.
    ''' </summary>
    Private Sub OpenExcel()
        Dim SpreadSheet As New Excel.Application
        Dim wrkBook As Excel.Workbook
        Dim wrkBooks As Excel.Workbooks
        Dim wrkSheets As Excel.Sheets
        Dim wrkSheet1 As Excel.Worksheet
        Dim cll1 As Excel.Range

        wrkBooks = SpreadSheet.Workbooks
        wrkBook = wrkBooks.Add
        wrkSheets = wrkBook.Worksheets
        wrkSheet1 = wrkSheets(1)
        cll1 = wrkSheet1.Range("A1")
        SpreadSheet.Visible = True
        SpreadSheet.UserControl = True

        'clean up code doesn't seem to work right
        cll1 = Nothing
        wrkSheet1 = Nothing
        wrkSheets = Nothing
        wrkBooks = Nothing
    End Sub

    ''' <summary>
    ''' Each of these four handlers clears the other three boxes only when its own box becomes
    ''' checked. The cleared boxes' handlers then fire with Checked False and do nothing, so there
    ''' is no recursion, and unchecking can leave no box selected.
    ''' </summary>
    Private Sub chkDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefault.CheckedChanged
        If chkDefault.Checked Then
            chkWord.Checked = False
            chkExcel.Checked = False
            chkInternet.Checked = False
        End If
    End Sub

    Private Sub chkWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWord.CheckedChanged
        If chkWord.Checked Then
            chkDefault.Checked = False
            chkExcel.Checked = False
            chkInternet.Checked = False
        End If
    End Sub

    Private Sub chkExcel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExcel.CheckedChanged
        If chkExcel.Checked Then
            chkDefault.Checked = False
            chkWord.Checked = False
            chkInternet.Checked = False
        End If
    End Sub

    Private Sub chkInternet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInternet.CheckedChanged
        If chkInternet.Checked Then
            chkWord.Checked = False
            chkExcel.Checked = False
            chkDefault.Checked = False
        End If
    End Sub

    Private Sub WriteToDo()
        'Create and show a new document
        'and put in a timetable that has a table in it

        m_wdApp = CreateObject("word.application")
        ' From here on, any failing call, such as a null field or an empty recordset, is skipped
        ' and the following steps still run.
        On Error Resume Next
        Dim WordDoc As Word.Document
        With m_wdApp
            WordDoc = .Documents.Add
            .Application.Visible = True
            ' Print view is set before SeekView, and SeekView moves the selection into the page
            ' header, so the heading and caption table repeat on every landscape page.
            .ActiveWindow.ActivePane.View.Type = Word.WdViewType.wdPrintView
            .ActiveDocument.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader
            .Selection.TypeText(Text:=Me.GroupBox4.Text)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=strHeading)
            .ActiveWindow.Selection.TypeParagraph()

            Range = WordDoc.Paragraphs.Add.Range
            ' The table is placed at the Selection range, which is in the header at this point,
            ' not at the paragraph range just added.
            oTable1 = Range.Tables.Add(.Selection.Range, 1, 2)
            oTable1.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle
            oTable1.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

            oTable1.Cell(1, 1).Range.Text = rsLanguage.Fields("PrintToDo1").Value
            oTable1.Cell(1, 2).Range.Text = rsLanguage.Fields("PrintToDo2").Value

            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument

            ' Moving to the last record and back makes RecordCount return the real count, so
            ' oTable2 gets one row per to-do; five records give a 5 by 2 table.
            rsPartyToDo.MoveLast()
            rsPartyToDo.MoveFirst()

            Range = WordDoc.Paragraphs.Add.Range
            oTable2 = Range.Tables.Add(.Selection.Range, rsPartyToDo.RecordCount, 2)
            oTable2.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleNone
            oTable2.Borders.InsideLineStyle = Word.WdLineStyle.wdLineStyleNone


            rsPartyToDo.MoveFirst()
            intLine = 0
            Do While Not rsPartyToDo.EOF
                intLine = intLine + 1
                ' Column 1 gets the date formatted with m_strDateFormat, and column 2 gets the
                ' task text.
                oTable2.Cell(intLine, 1).Range.Text = Format(rsPartyToDo.Fields("DateToDo").Value, m_strDateFormat)
                oTable2.Cell(intLine, 2).Range.Text = rsPartyToDo.Fields("ToDoWhat").Value
                rsPartyToDo.MoveNext()
            Loop
        End With

        ' Only the reference is released; the Word window stays open with the timetable.
        m_wdApp = Nothing

    End Sub

    Private Sub WriteInvitations()
        Try
            wrdApp = CreateObject("Word.Application")

            wrdApp.Visible = True
            wrdDoc = wrdApp.Documents.Add
            wrdDoc.Select()
            wrdSelection = wrdApp.Selection
            wrdMailMerge = wrdDoc.MailMerge

            ' The data file is built before the merge fields are added.
            CreateExcelMailMergeDataFile()

            ' The letters take this party's texts; rsPartyText holds those of every party.
            rsPartyText.MoveFirst()
            ' If no record matches txtPartyID, the loop runs past EOF, the field read raises an
            ' error, and the Catch reports it.
            Do Until CLng(rsPartyText.Fields("PartyCounter").Value) = CLng(txtPartyID.Text)
                rsPartyText.MoveNext()
            Loop

            'Build the Address Fields
            wrdSelection.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
            ' Vertical tabs become line breaks in Word, so the name and address stay in one
            ' left-aligned paragraph.
            wrdMergeFields = wrdMailMerge.Fields
            wrdMergeFields.Add(wrdSelection.Range, "FirstName")
            wrdSelection.TypeText(" ")
            wrdMergeFields.Add(wrdSelection.Range, "LastName")
            wrdSelection.TypeText(vbVerticalTab)
            wrdMergeFields.Add(wrdSelection.Range, "Address")
            wrdSelection.TypeText(vbVerticalTab)
            wrdMergeFields.Add(wrdSelection.Range, "CityStateZip")
            wrdSelection.TypeParagraph()

            wrdSelection.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight

            'Today's Date in long format:
            wrdSelection.InsertDateTime("dddd, MMMM dd, yyyy", False)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()


            wrdSelection.TypeParagraph()

            wrdSelection.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
            ' The title takes the party's stored size and font, and color 255 applies until the
            ' reset below.
            wrdDoc.ActiveWindow.Selection.Font.Size = CInt(rsPartyText.Fields("InviteFontSize").Value)
            wrdDoc.ActiveWindow.Selection.Font.Bold = True
            wrdDoc.ActiveWindow.Selection.Font.Name = rsPartyText.Fields("InviteFont").Value
            wrdDoc.ActiveWindow.Selection.Font.Color = 255
            wrdSelection.TypeText(rsPartyText.Fields("txtInvite").Value)
            wrdSelection.TypeParagraph()

            ' Size and color are reset after the title, but bold stays on until just before the
            ' regards line.
            wrdDoc.ActiveWindow.Selection.Font.Size = 11
            wrdDoc.ActiveWindow.Selection.Font.Color = 0
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyText.Fields("lblWeWouldLike").Value)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyText.Fields("txtThe").Value & " " & rsPartyHeading.Fields("PartyDate").Value)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyText.Fields("txtAt").Value & " " _
                                  & rsPartyHeading.Fields("PartyTime").Value)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyText.Fields("lblPlace").Value)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyHeading.Fields("PartyAddress").Value)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyText.Fields("txtDressCode").Value & vbVerticalTab & _
                                  rsPartyHeading.Fields("PartyDressCode").Value)
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()
            wrdSelection.TypeText(rsPartyText.Fields("txtRSPV").Value & " " & rsPartyHeading.Fields("PartyAnswerBack").Value & "")
            wrdSelection.TypeParagraph()
            wrdSelection.TypeParagraph()

            wrdSelection.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
            wrdDoc.ActiveWindow.Selection.Font.Bold = False
            wrdSelection.TypeText(rsPartyText.Fields("lblRegards").Value & vbVerticalTab & _
            rsPartyHeading.Fields("PartyOrganizingOfficer").Value & "")


            ' The merge writes every letter into a new document, so the template itself can then
            ' be closed without saving; setting Saved to True suppresses the save prompt.
            wrdMailMerge.Destination = Word.WdMailMergeDestination.wdSendToNewDocument
            wrdMailMerge.Execute(False)

            wrdDoc.Saved = True
            wrdDoc.Close(False)

            MsgBox("Mail Merge Complete.", MsgBoxStyle.MsgBoxSetForeground)

            wrdSelection = Nothing
            wrdMailMerge = Nothing
            wrdMergeFields = Nothing
            wrdDoc = Nothing
            wrdApp = Nothing

            ' The temporary data file is deleted only after the merge has run and the template is
            ' closed.
            Kill(m_Path & "\DataDoc.xls")

        Catch e As Exception
            ' Err.Description reports the caught exception through the VB Err object.
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Types LineNum paragraph marks at the current wrdApp selection, and a zero or negative count
    ''' types nothing.
    ''' </summary>
    Public Sub InsertLines(ByVal LineNum As Integer)

        Dim N As Integer

        For N = 1 To LineNum
            wrdApp.Selection.TypeParagraph()
        Next
    End Sub

    ''' <summary>
    ''' Appends the four strings to columns 1 to 4 of the given row of the document's first table,
    ''' so that table needs at least four columns and that row. InsertAfter adds to any text already
    ''' in a cell rather than replacing it.
    ''' </summary>
    Sub FillRow(ByVal Doc As Word.Document, ByVal Row As Integer, _
      ByVal Text1 As String, ByVal Text2 As String, _
      ByVal Text3 As String, ByVal Text4 As String)
        ' Declare variables.
        Dim T As Word.Table
        ' Set variable equal to first table in the document.
        T = Doc.Tables(1)
        ' Insert text into a row of the table.
        T.Cell(Row, 1).Range.InsertAfter(Text1)
        T.Cell(Row, 2).Range.InsertAfter(Text2)
        T.Cell(Row, 3).Range.InsertAfter(Text3)
        T.Cell(Row, 4).Range.InsertAfter(Text4)
        T = Nothing
    End Sub
End Class
