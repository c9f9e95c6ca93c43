' Prints or exports the form's internet links and edits their groups and types. Printing runs
' through mPD events: BeginPrint starts the cPrint document and each PrintPage calls PrintShown or
' PrintAll according to iReport. Word output goes through a late-bound Word instance kept in
' mRecipe.m_wdApp. Group and type editing relies on paired lists, where a visible list holds
' display text and a hidden twin holds IDs at the same indexes. Pending text-box edits are saved
' to the current recordset row before that recordset is reopened for a new selection.
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Partial Public Class frmInternetLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per PrintPage event. The recordset position persists between calls, so each page
    ''' reprints the heading and resumes at the first record not yet printed. Column x positions 30,
    ''' 190, 252, 354, 500 and 600 match those in PrintHeading.
    ''' </summary>
    Private Sub PrintAll()
        With cPrint
            Dim lKeep As Integer

            PrintHeading()
            .FontSize = 8
            Do While Not rsInternetLinks.EOF
                ' Name and hyperlink can wrap over several lines, so the row's top is saved and
                ' restored so later columns start on the same line as the name.
                lKeep = .CurrentY
                .pPrintM(rsInternetLinks!LinkName & "", 30, 180, False, True)
                .CurrentY = lKeep
                .pPrint(rsInternetLinks!LinkLanguage & "", 190, True)
                .pPrint(rsInternetLinks!LinkGroupName & "", 252, True)
                .pPrintM(rsInternetLinks!LinkHyper & "", 354, 490, False, True)
                ' Resets to the row top after the hyperlink so the date columns line up with the
                ' name rather than with the last wrapped hyperlink line.
                .CurrentY = lKeep
                If IsDate(rsInternetLinks!LinkInDatabase.Value) = True Then .pPrint(rsInternetLinks!LinkInDatabase, 500, True)
                ' Both branches end with a False call, so the row finishes the same way whether or
                ' not a last-used date exists.
                If IsDate(rsInternetLinks!LinkLastUsed.Value) = True Then
                    .pPrint(rsInternetLinks!LinkLastUsed, 600, False)
                Else
                    .pPrint("", -1, False)
                End If

                .pPrint("", -1, False)

                ' At page end the cursor still moves past the printed record before leaving, so
                ' the next PrintPage call starts on the following record.
                If .pEndOfPage = True Then
                    .pFooter("")
                    .pNewPage()
                    rsInternetLinks.MoveNext()
                    Exit Do
                End If

                rsInternetLinks.MoveNext()
            Loop

            ' The footer and pEndDoc run only once no further page is pending.
            If .HasMorePages = False Then
                cPrint.pFooter("")
                cPrint.pEndDoc()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the column captions in bold using the language table's labels, then a double line,
    ''' and leaves the font non-bold for the data rows.
    ''' </summary>
    Private Sub PrintHeading()
        With cPrint
            .FontSize = 10
            .FontBold = True
            .pPrint(rsLanguage.Fields("Label11").Value, 30, True)
            .pPrint(rsLanguage.Fields("Label6").Value, 190, True)
            .pPrint(rsLanguage.Fields("Label8").Value, 252, True)
            .pPrint(rsLanguage.Fields("Label12").Value, 354, True)
            .pPrint(rsLanguage.Fields("Label16").Value, 500, True)
            .pPrint(rsLanguage.Fields("Label17").Value, 600, False)
            .FontBold = False
            .pDoubleLine(-1, -1, 1, True)
            .pPrint("", -1, False)
        End With
    End Sub
    ''' <summary>
    ''' Exports the current link record to a new visible Word document as caption, two tabs and
    ''' value lines. The first three lines are bold at 12 point and the rest are at 10 point. The
    ''' reference is released at the end without calling Quit, so Word and the document stay open
    ''' for the user.
    ''' </summary>
    Private Sub WriteShown()
        mRecipe.m_wdApp = CreateObject("word.application")
        With mRecipe.m_wdApp
            .Documents.Add()
            .Application.Visible = True

            .ActiveWindow.Selection.Font.Size = 12
            .ActiveWindow.Selection.Font.Bold = True
            .Selection.TypeText(Text:=rsLanguage.Fields("Label11").Value & Chr(9) & Chr(9) & rsInternetLinks.Fields("LinkName").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsLanguage.Fields("Label6").Value & Chr(9) & Chr(9) & rsInternetLinks.Fields("LinkLanguage").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsLanguage.Fields("Label5").Value & Chr(9) & Chr(9) & rsInternetLinks.Fields("LinkCountry").Value & "")
            .ActiveWindow.Selection.Font.Bold = False
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .ActiveWindow.Selection.Font.Size = 10
            .Selection.TypeText(Text:=rsLanguage.Fields("Label12").Value & Chr(9) & Chr(9) & rsInternetLinks.Fields("LinkHyper").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsLanguage.Fields("Label13").Value & Chr(9) & Chr(9) & rsInternetLinks.Fields("LinkUserName").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsLanguage.Fields("Label14").Value & Chr(9) & Chr(9) & rsInternetLinks.Fields("LinkPassWord").Value & "")
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsLanguage.Fields("Label16").Value & Chr(9) & Chr(9))
            ' Date values are typed only when they parse as dates, leaving just the caption
            ' otherwise.
            If IsDate(rsInternetLinks.Fields("LinkInDatabase").Value) Then .Selection.TypeText(Text:=rsInternetLinks.Fields("LinkInDatabase").Value)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=rsLanguage.Fields("Label17").Value & Chr(9) & Chr(9))
            If IsDate(rsInternetLinks.Fields("LinkLastUsed").Value) Then .Selection.TypeText(Text:=rsInternetLinks.Fields("LinkLastUsed").Value)
            .ActiveWindow.Selection.TypeParagraph()
            .ActiveWindow.Selection.TypeParagraph()

            .Selection.TypeText(Text:=rsLanguage.Fields("Label15").Value)
            .ActiveWindow.Selection.TypeParagraph()
            .Selection.TypeText(Text:=Trim(rsInternetLinks.Fields("LinkNote").Value & ""))
        End With
        mRecipe.m_wdApp = Nothing
    End Sub
    ''' <summary>
    ''' Builds a Word document listing all selected links. Captions go in a one-row table in the
    ''' page header, a text line goes in the footer, and each record fills one row of a main-body
    ''' table.
    ''' </summary>
    Private Sub WriteAll()
        Dim oDoc As Word.Document ' Word document
        Dim oTable As Word.Table ' Word table object
        Dim oTable1 As Word.Table ' Word table object
        Dim [oR] As Word.Range
        Dim i As Integer        ' Counter
        '
        mRecipe.m_wdApp = CreateObject("word.application")
        With mRecipe.m_wdApp
            '
            ' Create a new Word document
            '
            oDoc = .Documents.Add
            .Application.Visible = True

            ' The header view must be active before the heading table is added, because Tables.Add
            ' places the table at the current selection.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageHeader

            ' Add Text
            '
            .ActiveWindow.Selection.Font.Bold = True
            .ActiveWindow.Selection.Font.Size = 8
            .ActiveWindow.Selection.TypeParagraph() ' Start new Paragraph
            .ActiveWindow.Selection.TypeParagraph() ' Start new Paragraph

            ' Add a new paragraph
            '
            [oR] = oDoc.Paragraphs.Add.Range
            ' Insert the heading table
            '
            oTable = [oR].Tables.Add(.Selection.Range, 1, 6)
            oTable.Borders.OutsideLineStyle = Word.WdLineStyle.wdLineStyleSingle

            With rsLanguage
                oTable.Cell(1, 1).Range.Text = !Label11
                oTable.Cell(1, 2).Range.Text = !Label6
                oTable.Cell(1, 3).Range.Text = !Label8
                oTable.Cell(1, 4).Range.Text = !Label12
                oTable.Cell(1, 5).Range.Text = !Label16
                oTable.Cell(1, 6).Range.Text = !Label17
            End With

            ' Add Text
            '

            .ActiveWindow.Selection.Font.Bold = False
            ' Switching to the footer before typing puts the text in the page footer; switching
            ' back to the main document afterwards makes the data table land in the body.
            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekCurrentPageFooter

            .ActiveWindow.Selection.Font.Size = 8
            .Selection.ParagraphFormat.Alignment = Word.WdHorizontalLineAlignment.wdHorizontalLineAlignCenter
            .Selection.TypeText(Text:="This page is printed by the GoodLife program - www.maker-site.example")

            .ActiveWindow.ActivePane.View.SeekView = Word.WdSeekView.wdSeekMainDocument
            .ActiveWindow.Selection.Font.Size = 8

            ' Moving to the last record and back sizes RecordCount for the whole set before it
            ' fixes the table's row count. It also leaves the cursor on the first record for the
            ' fill loop.
            rsInternetLinks.MoveLast()
            rsInternetLinks.MoveFirst()

            ' One table row per record. For example, 3 records give a 3 by 6 table filled in rows
            ' 1 to 3.
            oTable1 = [oR].Tables.Add(.Selection.Range, rsInternetLinks.RecordCount, 6)

            i = 1

            ' i follows the recordset position, so record n goes into row n. Date cells stay empty
            ' when the value is not a date.
            Do While Not rsInternetLinks.EOF
                oTable1.Cell(i, 1).Range.Text = rsInternetLinks!LinkName
                oTable1.Cell(i, 2).Range.Text = rsInternetLinks!LinkLanguage
                oTable1.Cell(i, 3).Range.Text = rsInternetLinks!LinkGroupName
                oTable1.Cell(i, 4).Range.Text = rsInternetLinks!LinkHyper
                If IsDate(rsInternetLinks!LinkInDatabase.Value) = True Then
                    oTable1.Cell(i, 5).Range.Text = rsInternetLinks!LinkInDatabase
                End If
                If IsDate(rsInternetLinks!LinkLastUsed.Value) = True Then
                    oTable1.Cell(i, 6).Range.Text = rsInternetLinks!LinkLastUsed
                End If
                i = i + 1
                rsInternetLinks.MoveNext()
            Loop

        End With
        mRecipe.m_wdApp = Nothing
    End Sub

    ''' <summary>
    ''' Runs once per print job before any page, so cPrint's document state is set up before the
    ''' first PrintPage.
    ''' </summary>
    Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint
        cPrint.pStartDoc()
    End Sub
    ''' <summary>
    ''' Hands the page's event args to cPrint so drawing goes to this page. iReport is set by
    ''' btnStartPrint_Click before printing starts, with 1 meaning the shown record and 2 meaning
    ''' all links.
    ''' </summary>
    Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage
        cPrint.PrintPage = e

        Select Case iReport
            Case 1 : PrintShown()
            Case 2 : PrintAll()
        End Select


    End Sub
    ''' <summary>
    ''' Keeps the hidden twin list on the same index so it points at the matching entry. The link
    ''' list is reloaded only when SelectLinks succeeds.
    ''' </summary>
    Private Sub cboType_0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType_0.SelectedIndexChanged
        Me.lstType0.SelectedIndex = cboType_0.SelectedIndex

        If SelectLinks() Then LoadList1()

    End Sub
    Private Sub lstGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGroup.SelectedIndexChanged
        Dim bOK As Boolean

        ' Removing the selected group (btnDeleteGroup) leaves no selection for a moment.
        If Me.lstGroup.SelectedIndex < 0 Then Exit Sub

        ' Saves edits to the previous group and type before their recordsets are moved or
        ' reopened. Doing this after SelectGroup would write the text boxes into the newly
        ' selected rows.
        UpdateGroup()
        UpdateType()

        ' lstGroup_1 holds the IDs; syncing the index is what lets SelectGroupType read the ID for
        ' this group.
        Me.lstGroup_1.SelectedIndex = Me.lstGroup.SelectedIndex

        bOK = SelectGroup()
        If bOK = True Then
            ShowGroup()
            bOK = SelectGroupType()
            If bOK = True Then
                LoadListType()
            Else
                ' When the group has no loadable types, the lists and boxes are cleared so stale
                ' entries are not shown. The empty txtType_0 also stops UpdateType from writing
                ' later.
                Me.lstType.Items.Clear()
                Me.lstType_1.Items.Clear()

                Me.txtType_0.Text = ""
                Me.txtType_1.Text = ""

            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills lstType with display text and lstType_1 with TypeID so both share indexes. The English
    ''' text is shown when m_FileExt is "English"; otherwise the local text is used, falling back to
    ''' English when it is null.
    ''' </summary>
    Private Sub LoadListType()

        Me.lstType.Items.Clear()
        Me.lstType_1.Items.Clear()
        With rsInternetType
            .MoveFirst()

            Do While Not .EOF
                If mRecipe.m_FileExt = "English" Then
                    Me.lstType.Items.Add(!TypeTextEnglish.Value)
                    Me.lstType_1.Items.Add(!TypeID.Value)
                Else
                    If IsDBNull(!TypeTextYourLanguage.Value) = False Then
                        Me.lstType.Items.Add(!TypeTextYourLanguage.Value)
                    Else
                        Me.lstType.Items.Add(!TypeTextEnglish.Value)
                    End If
                    Me.lstType_1.Items.Add(!TypeID.Value)
                End If
                .MoveNext()
            Loop
        End With
        ' Setting index 0 after the lists were cleared changes the selection, which raises
        ' lstType_SelectedIndexChanged and loads the first type.
        Me.lstType.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Reopens rsInternetType with the types of the group whose ID is selected in lstGroup_1. The
    ''' open arguments 3 and 2 are ADO's static cursor and pessimistic lock. Any error while
    ''' closing, opening or moving makes the function return False.
    ''' </summary>
    Private Function SelectGroupType() As Boolean

        Try
            With rsInternetType
                If .State Then .Close()
                strSql = "SELECT * FROM InternetType WHERE CLng(GroupNumber) ="
                strSql = strSql & Chr(34) & CLng(Me.lstGroup_1.SelectedItem) & Chr(34)
                .Open(strSql, , 3, 2)

                .MoveFirst()

            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Appending "" turns a null field into an empty string for the text box.
    ''' </summary>
    Private Sub ShowGroup()
        Me.txtGroup_0.Text = rsInternetGroup!GroupTextEnglish & ""
        Me.txtGroup_1.Text = rsInternetGroup!GroupTextYourLanguage & ""
    End Sub
    ''' <summary>
    ''' Writes the trimmed group texts into the current rsInternetGroup row. Nothing is written
    ''' while the English box is empty, and errors are swallowed so selection can go on.
    ''' </summary>
    Private Sub UpdateGroup()
        Dim rsT As Recordset

        Try
            If Len(Me.txtGroup_0.Text) = 0 Then Exit Sub

            rsT = rsInternetGroup
            With rsT
                .Fields("GroupTextEnglish").Value = Trim(Me.txtGroup_0.Text)
                .Fields("GroupTextYourLanguage").Value = Trim(Me.txtGroup_1.Text)

                .Update()
            End With
            rsT = Nothing

        Catch
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Order matters here: the old type is saved first, the boxes are cleared, then the type is
    ''' reloaded by ID from the twin list. If the lookup fails, the boxes stay empty instead of
    ''' showing the previous type.
    ''' </summary>
    Private Sub lstType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstType.SelectedIndexChanged

        UpdateType()
        ClearType()

        Me.lstType_1.SelectedIndex = Me.lstType.SelectedIndex

        If SelectTypeFromList() = True Then
            ShowType()
        End If

    End Sub
    Private Sub ShowType()
        Dim rsT As Recordset

        rsT = rsInternetType
        Me.txtType_0.Text = rsT!TypeTextEnglish & ""
        Me.txtType_1.Text = rsT!TypeTextYourLanguage & ""

        rsT = Nothing

    End Sub
    ''' <summary>
    ''' Reopens rsInternetType on the single type whose ID is selected in lstType_1. It returns
    ''' False on any error, just as SelectGroupType does.
    ''' </summary>
    Private Function SelectTypeFromList() As Boolean

        Try
            With rsInternetType
                If .State Then .Close()
                strSql = "SELECT * FROM InternetType WHERE CLng(TypeID) ="
                strSql = strSql & Chr(34) & CLng(Me.lstType_1.SelectedItem) & Chr(34)
                .Open(strSql, , 3, 2)

                .MoveFirst()

            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads the ID from lstType_1 as SelectTypeFromList does, but filters the query on the GroupID
    ''' column.
    ''' </summary>
    Private Function SelectThisType() As Boolean

        Try
            With rsInternetType
                If .State Then .Close()
                strSql = "SELECT * FROM InternetType WHERE CLng(GroupID) ="
                strSql = strSql & Chr(34) & CLng(Me.lstType_1.SelectedItem) & Chr(34)
                .Open(strSql, , 3, 2)

                .MoveFirst()

            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    Private Sub ClearType()
        Me.txtType_0.Text = ""
        Me.txtType_1.Text = ""
    End Sub
    ''' <summary>
    ''' Like UpdateGroup, but the type texts are stored without trimming. An empty English box means
    ''' no type is loaded, so nothing is written.
    ''' </summary>
    Private Sub UpdateType()
        Dim rsT As Recordset

        Try
            If Len(Me.txtType_0.Text) = 0 Then Exit Sub

            rsT = rsInternetType
            With rsT
                .Fields("TypeTextEnglish").Value = (Me.txtType_0.Text)
                .Fields("TypeTextYourLanguage").Value = (Me.txtType_1.Text)

                .Update()
            End With
            rsT = Nothing

        Catch
            Err.Clear()
        End Try

    End Sub
    Private Sub btnOpenWeb_Click(sender As Object, e As EventArgs) Handles btnOpenWeb.Click

        SiteConnect()

    End Sub
    ''' <summary>
    ''' Frame7 is hidden first. chckDefault chooses the print preview path and chckWord chooses Word
    ''' output. For all links, the form closes only after SelectLinksGroup succeeds and the output
    ''' has been produced.
    ''' </summary>
    Private Sub btnStartPrint_Click(sender As Object, e As EventArgs) Handles btnStartPrint.Click

        Me.Frame7.Visible = False

        If Me.radPrintShown.Checked = True Then
            If Me.chckDefault.Checked Then
                iReport = 1
                PrintWithPreview()
            Else
                WriteShown()
            End If
        ElseIf Me.radPrintAll.Checked = True Then
            If Me.chckDefault.Checked Then
                iReport = 2
                If SelectLinksGroup() = True Then
                    PrintWithPreview()
                    Close()
                End If
            Else
                If SelectLinksGroup() = True Then
                    WriteAll()
                    Close()
                End If
            End If

        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Keeps the pair exclusive. Setting the partner raises its own handler, but that handler then
    ''' assigns a value this control already has, which raises no further event, so the calls stop.
    ''' </summary>
    Private Sub radPrintShown_CheckedChanged(sender As Object, e As EventArgs) Handles radPrintShown.CheckedChanged
        If Me.radPrintShown.Checked Then
            Me.radPrintAll.Checked = False
        Else
            Me.radPrintAll.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' For example, unchecking chckDefault checks chckWord, whose handler sets chckDefault to False
    ''' again. Nothing changes at that point, so the chain ends.
    ''' </summary>
    Private Sub chckDefault_CheckedChanged(sender As Object, e As EventArgs) Handles chckDefault.CheckedChanged
        If Me.chckDefault.Checked Then
            Me.chckWord.Checked = False
        Else
            Me.chckWord.Checked = True
        End If

    End Sub
    Private Sub chckWord_CheckedChanged(sender As Object, e As EventArgs) Handles chckWord.CheckedChanged
        If Me.chckWord.Checked Then
            Me.chckDefault.Checked = False
        Else
            Me.chckDefault.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Mirrors the combo index into the hidden ID list and shows that ID as a number in txtGroup1.
    ''' </summary>
    Private Sub cboGroup_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroup_1.SelectedIndexChanged
        Me.ListGroup1.SelectedIndex = Me.cboGroup_1.SelectedIndex
        Me.txtGroup1.Text = CLng(Me.ListGroup1.SelectedItem)

    End Sub
    ''' <summary>
    ''' Same pairing as cboGroup_1: the combo index selects the matching type ID shown in txtType1.
    ''' </summary>
    Private Sub cboType_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType_1.SelectedIndexChanged
        Me.lstType1.SelectedIndex = Me.cboType_1.SelectedIndex
        Me.txtType1.Text = CLng(Me.lstType1.SelectedItem)

    End Sub
End Class
