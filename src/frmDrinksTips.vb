''' <summary>
''' Lets the user browse, edit, add, delete, mail and print drink tips, and maintain the tip
''' categories for each language. Load opens six recordsets and then runs Me_Activate, whose
''' selections fire the change handlers that fill the lists. Names are shown in List1, List2 and
''' cboCategory0, while the hidden lists List1_1, List2_1 and lstCategory0 hold the matching DrinkNo
''' or CategoryNo at the same index. Each selection change first calls UpdateTip or UpdateCategory
''' to write the edit boxes into the recordset's current row, then reopens that recordset on the
''' newly chosen key. New rows are created only when the name box loses focus after cmdNew or
''' cmdNewCategory has set m_NewRecord.
''' </summary>
Public Class frmDrinksTips

    ''' <summary>
    ''' Query text is rebuilt here by each Select method just before it opens a recordset.
    ''' </summary>
    Private strSql As String
    Private boolFirst As Boolean

    ''' <summary>
    ''' The current row is the one UpdateTip writes to; SelectCategory and SelectTip reopen it on a
    ''' narrower query.
    ''' </summary>
    Private rsDrinkTips As ADODB.Recordset
    Private rsDrinksTipsCategory As ADODB.Recordset
    ''' <summary>
    ''' Feeds the category editor (List2); SelectLanguage2 narrows it to the single category being
    ''' edited.
    ''' </summary>
    Private rsDrinksTipsCategory2 As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    ''' <summary>
    ''' Supplies the saved LanguageScreen choice and the UseWord print flag.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' Holds one row of captions per language; ReadText leaves the cursor on the row it used, and
    ''' cmdMail and cmdPrint read from that row.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset


    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        With frmHelp
            ' Tells the help form which form asked for help.
            .Label1.Text = "frmDrinksTips"
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Fills List2 with the category texts for the language in cboLanguage2, and List2_1 with their
    ''' CategoryNo at the same index. Both sides are trimmed, so padded values still match.
    ''' </summary>
    Private Sub LoadList2()
        List2.Items.Clear()
        List2_1.Items.Clear()
        SelectCategory2()
        With rsDrinksTipsCategory2
            ' MoveFirst raises an error on an empty recordset, so it runs only when a row exists.
            If Not .EOF Then .MoveFirst()
            Do While Not .EOF
                If Trim$(cboLanguage2.Text) = Trim$(.Fields("Language").Value) Then
                    List2.Items.Add((.Fields("CategoryText").Value))
                    List2_1.Items.Add(CLng(.Fields("CategoryNo").Value))
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Fills cboCategory0 with the category texts for cboLanguage0's language, and lstCategory0
    ''' with their numbers at the same index.
    ''' </summary>
    Private Sub LoadCategory()
        On Error Resume Next
        cboCategory0.Items.Clear()
        lstCategory0.Items.Clear()
        List1.Items.Clear()
        List1_1.Items.Clear()
        SelectCategories()
        With rsDrinksTipsCategory
            Do While Not .EOF
                If Trim$(.Fields("Language").Value) = Trim$(cboLanguage0.Text) Then
                    Me.cboCategory0.Items.Add(.Fields("CategoryText").Value)
                    Me.lstCategory0.Items.Add(CLng(.Fields("CategoryNo").Value))
                End If
                .MoveNext()
            Loop
        End With
        ' Items.Clear reset the index to -1, so setting 0 fires cboCategory0_SelectedIndexChanged,
        ' which loads the tips. On an empty list the error is skipped.
        cboCategory0.SelectedIndex = 0
    End Sub
    Private Function SelectCategories() As Boolean
        Try
            ' Open raises an error on an already open Recordset, so it is closed first.
            If rsDrinksTipsCategory.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinksTipsCategory.Close()
            strSql = "SELECT * FROM DrinksTipsCategory ORDER BY CategoryText"
            rsDrinksTipsCategory.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            ' An empty result makes MoveFirst raise an error; the Catch swallows it and leaves the
            ' recordset open but empty.
            rsDrinksTipsCategory.MoveFirst()
        Catch
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Same query as SelectCategories, but run on the second category recordset that serves the
    ''' editor tab.
    ''' </summary>
    Private Function SelectCategory2() As Boolean
        Try
            If rsDrinksTipsCategory2.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinksTipsCategory2.Close()
            strSql = "SELECT * FROM DrinksTipsCategory ORDER BY CategoryText"
            rsDrinksTipsCategory2.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinksTipsCategory2.MoveFirst()
        Catch
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Narrows rsDrinkTips to the tips of the category chosen in lstCategory0. For CategoryNo 7 the
    ''' text ends in = "7" ORDER BY CategoryText.
    ''' </summary>
    Private Function SelectCategory() As Boolean
        Try
            If rsDrinkTips.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinkTips.Close()
            strSql = "SELECT * FROM DrinkTips WHERE CLng(CategoryNo) ="
            strSql = strSql & Chr(34) & CLng(lstCategory0.SelectedItem) & Chr(34)
            strSql = strSql & " ORDER BY CategoryText"
            rsDrinkTips.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinkTips.MoveFirst()
        Catch
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Opens every tip ordered by name and rebuilds List1 from it.
    ''' </summary>
    Private Function SelectTipCountry0() As Boolean
        Me.cboCategory0.Items.Clear()
        strSql = "SELECT * FROM DrinkTips ORDER BY TipsName"
        rsDrinkTips.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsDrinkTips.MoveFirst()
        LoadList1()
    End Function
    Private Function SelectTipCountry1() As Boolean
        With rsDrinkTips
            .MoveFirst()
            Do While Not .EOF
                If Trim$(.Fields("Language").Value = Trim$(cboLanguage0.Text)) Then
                    ' Compares each tip with whatever row rsDrinksTipsCategory's cursor is on, so
                    ' the result depends on that position.
                    If CLng(.Fields("CategoryNo").Value) = CLng(rsDrinksTipsCategory.Fields("CategoryNo").Value) Then
                        List1.Items.Add((.Fields("TipsName").Value))
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Function
    ''' <summary>
    ''' Copies the captions from the rsLanguage row whose Language equals m_FileExt onto the form
    ''' and exits at the first match.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    Frame3.Text = .Fields("Frame3").Value
                    Frame4.Text = .Fields("Frame4").Value
                    Frame6.Text = .Fields("Frame6").Value
                    Frame7.Text = .Fields("Frame7").Value
                    TabPage1.Text = .Fields("Tab10").Value
                    TabPage2.Text = .Fields("Tab11").Value
                    .Update()
                    ' Leaving here keeps rsLanguage positioned on the matching caption row.
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when no row matched and the loop ran to EOF.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    ''' <summary>
    ''' Saves pending edits, then rebuilds List1 (TipsName) and List1_1 (DrinkNo) from the rows
    ''' rsDrinkTips now holds, keeping those in cboLanguage0's language. Unlike LoadList2, the
    ''' values are compared untrimmed.
    ''' </summary>
    Private Sub LoadList1()
        On Error Resume Next
        UpdateTip()
        ClearTip()
        Me.List1.Items.Clear()
        Me.List1_1.Items.Clear()
        With rsDrinkTips
            ' An empty recordset has both EOF and BOF set, and MoveFirst would raise an error.
            If .EOF And .BOF Then Exit Sub
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = cboLanguage0.Text Then
                    Me.List1.Items.Add(.Fields("TipsName").Value)
                    Me.List1_1.Items.Add(CLng(.Fields("DrinkNo").Value))
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Fills the three language combos with each distinct, non-empty CountryLanguage value.
    ''' </summary>
    Public Sub LoadCountry()
        On Error Resume Next
        Me.cboLanguage0.Items.Clear()
        Me.cboLanguage1.Items.Clear()
        Me.cboLanguage2.Items.Clear()
        Dim strCountry As String
        If Not rsCountry.State = ADODB.ObjectStateEnum.adStateClosed Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage;"
        rsCountry.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        strCountry = ""
        With rsCountry
            .MoveFirst()
            Do Until .EOF
                If Not .Fields("CountryLanguage").Value = "" Then
                    ' Rows are sorted by CountryLanguage, so duplicates sit next to each other and
                    ' comparing with the last value added is enough. For English, English, French,
                    ' English is added once, then French.
                    If Not strCountry = .Fields("CountryLanguage").Value Then
                        cboLanguage0.Items.Add(.Fields("CountryLanguage").Value)
                        cboLanguage1.Items.Add(.Fields("CountryLanguage").Value)
                        cboLanguage2.Items.Add(.Fields("CountryLanguage").Value)
                        strCountry = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Builds the mail body from the caption row that ReadText selected plus the tip's name,
    ''' language, source and description; the subject is the tip name.
    ''' </summary>
    Private Sub cmdMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMail.Click
        With frmEmail
            .txtBody.Text = rsLanguage.Fields("Label3").Value & " " & Me.txtName.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & rsLanguage.Fields("Label1").Value & " " & cboLanguage1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & rsLanguage.Fields("Label4").Value & " " & Me.txtAuthor.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
            .txtBody.Text = .txtBody.Text & vbCrLf & Me.txtDescription.Text
            .txtSubject.Text = Me.txtName.Text
            .Show()
        End With
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim vbResult As MsgBoxResult
        ' vbDefaultButton2 makes No the default answer.
        vbResult = MsgBox(Prompt:="Do you really want to delete this Drink Tip ?", Buttons:=vbYesNo + vbDefaultButton2 + vbQuestion + vbApplicationModal, Title:="DELETE RECORD")
        If vbResult = vbYes Then
            ' Removes rsDrinkTips' current row, which after a List1 click is the single tip that
            ' SelectTip loaded.
            rsDrinkTips.Delete()
            LoadList1()
            ' A non-zero count counts as True; selecting index 0 fires List1's handler, which
            ' loads that tip.
            If Me.List1.Items.Count Then Me.List1.SelectedIndex = 0
        End If
    End Sub
    Private Sub cmdDeleteCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteCat.Click
        Dim vbResult As MsgBoxResult
        On Error Resume Next
        vbResult = MsgBox(Prompt:="Do you really want to delete this Drink Category ?", Buttons:=vbYesNo + vbDefaultButton2 + vbQuestion + vbApplicationModal, Title:="DELETE RECORD")
        If vbResult = vbYes Then
            ' After a List2 click this is the single category that SelectLanguage2 opened;
            ' LoadList2 then reopens the full table.
            rsDrinksTipsCategory2.Delete()
            LoadList2()
            If Me.List2.Items.Count Then Me.List2.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Fills the language combos before anything selects from them. Setting cboLanguage0 to the
    ''' saved LanguageScreen fires its handler, which loads categories and tips. Setting
    ''' cboLanguage2's index fills List2.
    ''' </summary>
    Private Sub Me_Activate()
        On Error Resume Next
        LoadCountry()
        SelectCategories()
        LoadList1()
        LoadList2()
        ReadText()
        Me.cboLanguage0.Text = rsMyRec.Fields("LanguageScreen").Value
        Me.cboLanguage2.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Saves both editors' pending edits before the recordsets close; skipped errors let every
    ''' Close still run.
    ''' </summary>
    Private Sub frmDrinksTips_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        UpdateTip()
        UpdateCategory()
        rsDrinkTips.MoveFirst()
        rsDrinksTipsCategory.Close()
        rsDrinksTipsCategory2.Close()
        rsDrinkTips.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub
    ''' <summary>
    ''' Opens each recordset on a whole table by name: tips and categories on m_ConDrinks, Country
    ''' and MyRec on m_ConMain, captions on m_ConLanguage. Any failure shows the message and closes
    ''' the form.
    ''' </summary>
    Private Sub frmDrinksTips_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsDrinkTips = New ADODB.Recordset
            rsDrinkTips.Open("DrinkTips", m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinksTipsCategory = New ADODB.Recordset
            rsDrinksTipsCategory.Open("DrinksTipsCategory", m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinksTipsCategory2 = New ADODB.Recordset
            rsDrinksTipsCategory2.Open("DrinksTipsCategory", m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmDrinkTips", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            Me_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub cboCategory0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory0.SelectedIndexChanged
        UpdateTip()
        ClearTip()
        Me.List1.Items.Clear()
        Me.List1_1.Items.Clear()
        ' Keeps lstCategory0 on the same index so SelectCategory reads the matching CategoryNo.
        Me.lstCategory0.SelectedIndex = Me.cboCategory0.SelectedIndex
        SelectCategory()
        LoadList1()
        If Me.List1.Items.Count Then Me.List1.SelectedIndex = 0
    End Sub
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' UpdateTip must run before ClearTip; once txtName is blank, UpdateTip skips saving and
        ' the edits would be lost.
        UpdateTip()
        ClearTip()
        ' List1_1 holds the DrinkNo for the same index, which SelectTip reads.
        Me.List1_1.SelectedIndex = List1.SelectedIndex
        If SelectTip() Then ShowTip()
    End Sub
    ''' <summary>
    ''' Reopens rsDrinkTips on the one tip whose DrinkNo is selected in List1_1. It returns True
    ''' only if the open and MoveFirst both succeed, so no match gives False.
    ''' </summary>
    Private Function SelectTip() As Boolean
        Try
            If rsDrinkTips.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinkTips.Close()
            strSql = "SELECT * FROM DrinkTips WHERE CLng(DrinkNo) ="
            strSql = strSql & Chr(34) & CLng(Me.List1_1.SelectedItem) & Chr(34)
            rsDrinkTips.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinkTips.MoveFirst()
            SelectTip = True
        Catch
            Err.Clear()
            SelectTip = False
        End Try
    End Function
    ''' <summary>
    ''' Fills the editor from rsDrinkTips' current row; skipped errors mean a failing field leaves
    ''' only its own box unchanged.
    ''' </summary>
    Private Sub ShowTip()
        On Error Resume Next
        With rsDrinkTips
            Me.cboLanguage1.Text = .Fields("Language").Value
            Me.cboCategory1.Text = .Fields("CategoryText").Value
            Me.txtCategoryID.Text = .Fields("CategoryNo").Value
            Me.txtName.Text = .Fields("TipsName").Value & ""
            Me.txtAuthor.Text = .Fields("TipSource").Value & ""
            Me.txtDescription.Text = .Fields("TipsText").Value & ""
        End With
    End Sub
    ''' <summary>
    ''' Writes the editor back into rsDrinkTips' current row. A blank name, as after ClearTip,
    ''' writes nothing, and a blank source is stored as "N/A".
    ''' </summary>
    Private Sub UpdateTip()
        If Len(Me.txtName.Text) = 0 Then Exit Sub
        On Error Resume Next
        With rsDrinkTips
            .Fields("Language").Value = Me.cboLanguage1.Text
            .Fields("CategoryText").Value = Me.cboCategory1.Text
            .Fields("CategoryNo").Value = Me.txtCategoryID.Text
            .Fields("TipsName").Value = Me.txtName.Text
            If Len(Me.txtAuthor.Text) = 0 Then
                .Fields("TipSource").Value = "N/A"
            Else
                .Fields("TipSource").Value = Me.txtAuthor.Text
            End If
            .Fields("TipsText").Value = Me.txtDescription.Text
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' Blanking txtName is what makes the next UpdateTip do nothing.
    ''' </summary>
    Private Sub ClearTip()
        Me.cboLanguage1.Text = ""
        Me.lstCategory1.Text = ""
        Me.txtCategoryID.Text = ""
        Me.txtName.Text = ""
        Me.txtAuthor.Text = ""
        Me.txtDescription.Text = ""
    End Sub
    Private Sub cboLanguage0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage0.SelectedIndexChanged
        On Error Resume Next
        UpdateTip()
        ClearTip()
        ' LoadCategory's selection of the first category triggers the reload of the tip list.
        LoadCategory()
        Me.lstCategory0.SelectedIndex = 0
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        UpdateTip()
        ClearTip()
        ' The row is added in txtName_LostFocus once a name has been typed; the same flag is set
        ' by cmdNewCategory.
        m_NewRecord = True
        Me.txtName.Focus()
    End Sub
    Private Sub cboCategory1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory1.SelectedIndexChanged
        ' lstCategory1 holds category numbers at cboCategory1's indexes, so the number goes into
        ' txtCategoryID and UpdateTip saves it with the text.
        Me.lstCategory1.SelectedIndex = Me.cboCategory1.SelectedIndex
        Me.txtCategoryID.Text = CLng(Me.lstCategory1.SelectedItem)
    End Sub
    Private Sub cboLanguage2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage2.SelectedIndexChanged
        ' Saves the category being edited before List2 is rebuilt for the new language.
        UpdateCategory()
        Me.txtCategory.Text = ""
        LoadList2()
        If List2.Items.Count Then List2.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Writes the trimmed txtCategory text into rsDrinksTipsCategory2's current row; a blank box
    ''' writes nothing.
    ''' </summary>
    Private Sub UpdateCategory()
        On Error Resume Next
        If Len(Me.txtCategory.Text) = 0 Then Exit Sub
        With rsDrinksTipsCategory2
            .Fields("CategoryText").Value = Trim(Me.txtCategory.Text)
            .Update()
        End With
    End Sub
    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged
        On Error Resume Next
        UpdateCategory()
        Me.txtCategory.Text = ""
        ' List2_1 supplies the CategoryNo that SelectLanguage2 opens.
        Me.List2_1.SelectedIndex = Me.List2.SelectedIndex
        If SelectLanguage2() Then Me.txtCategory.Text = rsDrinksTipsCategory2.Fields("CategoryText").Value
    End Sub
    ''' <summary>
    ''' Reopens rsDrinksTipsCategory2 on the one category selected in List2_1 and returns True only
    ''' when a row was found.
    ''' </summary>
    Private Function SelectLanguage2() As Boolean
        Try
            If rsDrinksTipsCategory2.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinksTipsCategory2.Close()
            strSql = "SELECT * FROM DrinksTipsCategory WHERE CLng(CategoryNo) ="
            strSql = strSql & Chr(34) & CLng(Me.List2_1.SelectedItem) & Chr(34)
            rsDrinksTipsCategory2.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsDrinksTipsCategory2.MoveFirst()
            SelectLanguage2 = True
        Catch
            Err.Clear()
            SelectLanguage2 = False
        End Try
    End Function
    Private Sub cmdNewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCategory.Click
        UpdateCategory()
        ' The category row is added in txtCategory_LostFocus.
        m_NewRecord = True
        Me.txtCategory.Text = ""
        Me.txtCategory.Focus()
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' UseWord picks Word automation or the built-in preview form. The Word branch reads
        ' captions from the labels, the preview branch from rsLanguage; ReadText put the same text
        ' in both.
        If rsMyRec.Fields("UseWord").Value Then
            m_wdApp = CreateObject("word.application")
            With m_wdApp
                .Application.Visible = True
                .Documents.Add()
                ' Makes the typing go into the document body rather than a header or footer.
                .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label3.Text & " " & txtName.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label4.Text & " " & txtAuthor.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label5.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=txtDescription.Text)
            End With
            ' Only the reference is dropped; the visible Word window stays open for the user.
            m_wdApp = Nothing
        Else
            With frmPrintPreview
                .txtDocument.Text = rsLanguage.Fields("Label3").Value & " " & txtName.Text & vbCrLf
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label4").Value & " " & txtAuthor.Text & vbCrLf & vbCrLf
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label5").Value & vbCrLf
                .txtDocument.Text = .txtDocument.Text & txtDescription.Text
                .Show()
            End With
        End If
    End Sub
    ''' <summary>
    ''' While m_NewRecord is set, a blank name beeps and takes focus back, so the user cannot leave
    ''' the box until a name is typed.
    ''' </summary>
    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        If m_NewRecord Then
            If Len(txtName.Text) = 0 Then
                Beep()
                txtName.Focus()
            Else
                With rsDrinkTips
                    ' The new tip takes its language and category from the browse-side selectors,
                    ' with "N/A" as its source.
                    .AddNew()
                    .Fields("Language").Value = cboLanguage0.Text
                    .Fields("CategoryText").Value = cboCategory0.Text
                    .Fields("CategoryNo").Value = lstCategory0.SelectedItem
                    .Fields("TipsName").Value = txtName.Text
                    .Fields("TipSource").Value = "N/A"
                    .Update()
                    ' Moves to the appended row so the DrinkNo filled in by the database can go
                    ' into List1_1.
                    .MoveLast()
                    Me.List1.Items.Add((Me.txtName.Text))
                    Me.List1_1.Items.Add(CLng(.Fields("DrinkNo").Value))
                    ' Selecting the new entry fires List1's handler, which reloads this tip
                    ' through SelectTip before the editor boxes below are filled.
                    Me.List1.SelectedIndex = Me.List1.Items.Count - 1
                End With
                Me.cboLanguage1.Text = cboLanguage0.Text
                Me.cboCategory1.Text = cboCategory0.Text
                Me.txtCategoryID.Text = lstCategory0.SelectedItem
                Me.txtAuthor.Text = "N/A"
                m_NewRecord = False
            End If
        End If
    End Sub
    Private Sub txtCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategory.LostFocus
        On Error Resume Next
        If m_NewRecord Then
            ' The recordset may be closed after a failed SelectLanguage2, so the full table is
            ' reopened before AddNew.
            If Not rsDrinksTipsCategory2.State = ADODB.ObjectStateEnum.adStateOpen Then
                strSql = "SELECT * FROM DrinksTipsCategory"
                rsDrinksTipsCategory2.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                rsDrinksTipsCategory2.MoveFirst()
            End If
            With rsDrinksTipsCategory2
                .AddNew()
                .Fields("Language").Value = cboLanguage2.Text
                .Fields("CategoryText").Value = txtCategory.Text
                .Update()
                .MoveLast()
                Me.List2.Items.Add(Me.txtCategory.Text)
                ' Reads the CategoryNo that the database assigned to the added row, at the same
                ' index as its text in List2.
                Me.List2_1.Items.Add(.Fields("CategoryNo").Value)
                ' Selecting the new entry fires List2's handler, which reopens this category for
                ' editing.
                Me.List2.SelectedIndex = Me.List2.Items.Count - 1
            End With
            m_NewRecord = False
        End If
    End Sub
End Class
