' Maintains wine tips and tip categories, each tied to a language, through ADODB recordsets held
' in form fields. Load opens the recordsets and sets captions. The first Activated fills the
' language combos and picks a language, and selection changes then cascade: the language loads
' categories, the category loads tips, and a tip reloads rsWineTips on that one row and binds it
' to the edit controls. Each visible list or combo is paired with a hidden list holding the
' numeric key at the same index. rsWineTips and rsWineTipsCategory are reopened by many methods,
' so Update and Delete act on whatever row the last query left current.
Imports ADODB

Public Class frmWineTips
    ''' <summary>
    ''' Shared buffer for every SQL string built below; each query overwrites it.
    ''' </summary>
    Dim strSql As String
    Dim boolNewRecord As Boolean
    ''' <summary>
    ''' Set True only after Load has opened everything, then cleared by the first Activated, so the
    ''' language lists are filled once per form instance.
    ''' </summary>
    Dim boolFirst As Boolean

    ''' <summary>
    ''' Current row matters: after SelectTip or SelectCategory these hold a single row, which
    ''' UpdateTip, UpdateCategory and the delete buttons then modify.
    ''' </summary>
    Dim rsWineTips As Recordset
    Dim rsWineTipsCategory As Recordset
    Dim rsCountry As Recordset
    Dim rsMyRec As Recordset
    Dim rsLanguage As Recordset

    ''' <summary>
    ''' Fills List2 with the category texts for the language in cboLanguage2, and List2_1 with the
    ''' matching CategoryNo at the same index. Filtering by language happens in the loop, not in
    ''' SQL. On an empty table MoveFirst raises, the error is ignored, EOF is already true and the
    ''' lists stay empty.
    ''' </summary>
    Private Sub LoadList2()
        On Error Resume Next
        List2.Items.Clear()
        List2_1.Items.Clear()
        If rsWineTipsCategory.State Then rsWineTipsCategory.Close()
        strSql = "SELECT * FROM WineTipsCategory ORDER BY CategoryText"
        rsWineTipsCategory.Open(strSql, m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rsWineTipsCategory.MoveFirst()
        With rsWineTipsCategory
            Do While Not .EOF
                If .Fields("Language").Value = cboLanguage2.Text Then
                    List2.Items.Add(.Fields("CategoryText").Value)
                    List2_1.Items.Add(CLng(.Fields("CategoryNo").Value))
                End If
                .MoveNext()
            Loop

        End With
    End Sub
    ''' <summary>
    ''' Fills both the browse combo (cboCategory0) and the edit combo (cboCategory1) from the same
    ''' rows, each with its own parallel key list. Returns True on success; any error is shown in a
    ''' message box and the function returns False.
    ''' </summary>
    Private Function LoadCategory() As Boolean
        cboCategory0.Items.Clear()
        lstCategory0_1.Items.Clear()
        cboCategory1.Items.Clear()
        lstCategory1_1.Items.Clear()
        Try
            If rsWineTipsCategory.State Then rsWineTipsCategory.Close()
            strSql = "SELECT * FROM WineTipsCategory Order By CategoryText"
            ' The connection argument is omitted, so the recordset's existing ActiveConnection
            ' from its earlier Open is used.
            rsWineTipsCategory.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' On an empty result MoveFirst raises and control goes to Catch, so the caller sees
            ' False and does not set a selection.
            rsWineTipsCategory.MoveFirst()
            With rsWineTipsCategory
                Do While Not .EOF
                    If .Fields("Language").Value = cboLanguage0.Text Then
                        cboCategory0.Items.Add(.Fields("CategoryText").value)
                        lstCategory0_1.Items.Add(CLng(.Fields("CategoryNo").value))
                        cboCategory1.Items.Add(.Fields("CategoryText").value)
                        lstCategory1_1.Items.Add(CLng(.Fields("CategoryNo").value))
                    End If
                    .MoveNext()
                Loop
            End With

            Return True
        Catch
            LoadCategory = False
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Function
    ''' <summary>
    ''' Reopens rsWineTipsCategory on the single row whose key is at List2_1's selected index, so
    ''' later Update or Delete calls target that category. For example, if the selected List2_1 item
    ''' is 7, the query ends with ="7". It returns False when no row matches, because MoveFirst then
    ''' raises.
    ''' </summary>
    Private Function SelectCategory() As Boolean
        Try
            If rsWineTipsCategory.State Then rsWineTipsCategory.Close()
            strSql = "SELECT * FROM WineTipsCategory Where CLng(CategoryNo) ="
            strSql &= """" & CLng(List2_1.SelectedItem) & """"
            rsWineTipsCategory.Open(strSql, m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsWineTipsCategory.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds the rsLanguage row whose Language equals m_FileExt and copies its texts into the form
    ''' and control captions. Errors are ignored, so a missing column leaves that caption unchanged
    ''' and the next one is still read.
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
                    TabPage1.Text = .Fields("Tab10").Value
                    TabPage2.Text = .Fields("Tab11").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when no row matched m_FileExt, or when the recordset is empty.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    ''' <summary>
    ''' Loads the tips for the category key selected in lstCategory0_1, sorted by name, with TipNo
    ''' in List1_1 at the same index. It returns True only when at least one tip was added. With no
    ''' tips, MoveFirst raises and Catch returns False, which keeps callers from selecting index 0
    ''' in an empty list.
    ''' </summary>
    Private Function LoadList1() As Boolean
        List1.Items.Clear()
        List1_1.Items.Clear()

        Try
            If rsWineTips.State Then rsWineTips.Close()
            strSql = "SELECT * FROM WineTips Where CLng(CategoryNo) ="
            strSql &= """" & CLng(lstCategory0_1.SelectedItem) & """"
            strSql &= " ORDER BY TipsName"


            rsWineTips.Open(strSql, m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsWineTips.MoveFirst()
            With rsWineTips
                ' Returns the default False; normally unreachable, since MoveFirst has already
                ' raised on an empty result.
                If .EOF And .BOF Then Exit Function
                .MoveFirst()
                Do While Not .EOF
                    List1.Items.Add(.Fields("TipsName").Value)
                    List1_1.Items.Add(CLng(.Fields("TipNo").Value))
                    .MoveNext()
                Loop
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds distinct language names from Country. It relies on ORDER BY CountryLanguage to put
    ''' duplicates next to each other, so it only compares each row with the last name added. "N/A"
    ''' is never added. For example, the rows English, English, French, N/A yield English and
    ''' French.
    ''' </summary>
    Sub LoadCountry()
        cboLanguage0.Items.Clear()
        cboLanguage1.Items.Clear()
        cboLanguage1.Items.Clear()
        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Dim strLanguage As String = ""
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                If strLanguage <> rsCountry.Fields("CountryLanguage").Value Then
                    If rsCountry.Fields("CountryLanguage").Value <> "N/A" Then
                        strLanguage = rsCountry.Fields("CountryLanguage").Value

                        cboLanguage0.Items.Add(rsCountry.Fields("CountryLanguage").Value)
                        cboLanguage1.Items.Add(rsCountry.Fields("CountryLanguage").Value)
                        cboLanguage2.Items.Add(rsCountry.Fields("CountryLanguage").Value)

                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Composes a mail from the localized captions and the edit fields, uses the tip name as the
    ''' subject, and shows the shared frmEmail instance. Errors are ignored.
    ''' </summary>
    Private Sub btnMail_Click(sender As System.Object, e As System.EventArgs) Handles btnMail.Click
        On Error Resume Next
        With frmEmail
            .txtBody.Text = Label3.Text & " " & TextBox1.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & Label1.Text & " " & cboLanguage1.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & Label4.Text & " " & TextBox2.Text
            ' Together with the next line this puts three line breaks after the source line,
            ' leaving two blank lines before the text heading.
            .txtBody.Text = .txtBody.Text & vbNewLine & vbNewLine
            .txtBody.Text = .txtBody.Text & vbNewLine & Label5.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & TextBox3.Text

            .txtSubject.Text = TextBox1.Text
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' 292 is vbYesNo (4) + vbQuestion (32) + vbDefaultButton2 (256), so No is the default button.
    ''' Delete removes rsWineTips' current row, which after a list selection is the single row from
    ''' SelectTip. The list is then reloaded for the browse category and its first entry selected.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim strMessage As Object
        Dim stTitle As Object
        Dim answer As Object

        strMessage = "Do you really want to delete this Wine Tip ?"
        stTitle = "DELETE RECORD"
        answer = MsgBox(strMessage, 292, stTitle)
        If answer = vbYes Then
            rsWineTips.Delete()
            LoadList1()
            List1.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' The same confirmation as for tips. It deletes the current row of rsWineTipsCategory, set by
    ''' SelectCategory when List2 changed, then reloads the category list.
    ''' </summary>
    Private Sub btnDeleteCategory_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteCategory.Click
        On Error Resume Next
        Dim strMessage As Object
        Dim stTitle As Object
        Dim answer As Object

        strMessage = "Do you really want to delete this Wine Category ?"
        stTitle = "DELETE RECORD"
        answer = MsgBox(strMessage, 292, stTitle)
        If answer = vbYes Then
            rsWineTipsCategory.Delete()
            LoadList2()
            List2.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Tells the help form which topic to show through its label text.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        frmHelp.Label1.Text = "frmWineTips"
        frmHelp.Show()
    End Sub
    ''' <summary>
    ''' Saves any pending edit before clearing the fields, then sets the global m_NewRecord flag so
    ''' that TextBox1's LostFocus creates the row once a name is typed.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        UpdateTip()
        DisconectFields()
        m_NewRecord = True
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the hidden key list on the same index before LoadList1 reads its SelectedItem.
    ''' Selecting index 0 raises List1's change event, which loads the first tip into the edit
    ''' fields.
    ''' </summary>
    Private Sub cboCategory0_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCategory0.SelectedIndexChanged

        List1.Items.Clear()
        List1_1.Items.Clear()
        lstCategory0_1.SelectedIndex = cboCategory0.SelectedIndex
        If LoadList1() = True Then List1.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Mirrors the edit-side category key into txtCatID, which UpdateTip writes as CategoryNo.
    ''' Errors are ignored, for example when the index is -1.
    ''' </summary>
    Private Sub cboCategory1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCategory1.SelectedIndexChanged
        On Error Resume Next
        lstCategory1_1.SelectedIndex = cboCategory1.SelectedIndex
        txtCatID.Text = CLng(lstCategory1_1.SelectedItem)

    End Sub
    ''' <summary>
    ''' Clears every list that depends on the language, then reloads the categories. Selecting the
    ''' first category cascades into loading its tips.
    ''' </summary>
    Private Sub cboLanguage0_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboLanguage0.SelectedIndexChanged
        cboCategory0.Items.Clear()
        lstCategory0_1.Items.Clear()
        List1.Items.Clear()
        List1_1.Items.Clear()
        cboCategory1.Items.Clear()
        lstCategory1_1.Items.Clear()
        If LoadCategory() = True AndAlso cboCategory0.Items.Count > 0 Then cboCategory0.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Activated fires each time the form gains focus, so boolFirst limits this to the first
    ''' activation. Setting the combo text to a listed language selects that item, and its change
    ''' handler loads the categories.
    ''' </summary>
    Private Sub frmWineTips_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        If boolFirst = False Then Exit Sub

        LoadCountry()
        cboLanguage0.Text = m_FileExt
        boolFirst = False

    End Sub
    ''' <summary>
    ''' Saves a pending tip edit first, then closes all recordsets. Errors are ignored, so a
    ''' recordset that is already closed does not stop the others from closing.
    ''' </summary>
    Private Sub frmWineTips_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        UpdateTip()
        rsWineTips.Close()
        rsWineTipsCategory.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()

    End Sub
    ''' <summary>
    ''' Opens each table whole with dynamic cursors and optimistic locking. Any failure shows the
    ''' message and closes the form, and boolFirst then stays False.
    ''' </summary>
    Private Sub frmWineTips_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            rsWineTips = New ADODB.Recordset
            rsWineTips.Open("WineTips", m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsWineTipsCategory = New ADODB.Recordset
            rsWineTipsCategory.Open("WineTipsCategory", m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset
            ' Uses the form's own name as the table on the language connection; ReadText and
            ' btnPrint read captions from it.
            rsLanguage.Open("frmWineTips", m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ReadText()
            boolFirst = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Appending "" turns a Null field into an empty string before it is assigned to a text
    ''' property.
    ''' </summary>
    Private Sub ConnectFieldsTip()
        With rsWineTips
            cboLanguage1.Text = .Fields("Language").Value & ""
            cboCategory1.Text = .Fields("CategoryText").Value & ""
            txtCatID.Text = .Fields("CategoryNo").Value
            TextBox1.Text = .Fields("TipsName").Value & ""
            TextBox2.Text = .Fields("TipSource").Value & ""
            TextBox3.Text = .Fields("TipsText").Value & ""
        End With
    End Sub
    ''' <summary>
    ''' An empty TextBox1 also makes UpdateTip skip, so clearing the fields means nothing is left to
    ''' save.
    ''' </summary>
    Private Sub DisconectFields()
        cboLanguage1.Text = ""
        cboCategory1.Text = ""
        txtCatID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub
    ''' <summary>
    ''' The order matters. The edits are saved into the previously selected row before SelectTip
    ''' reopens rsWineTips on the new one, and the hidden index is synced before SelectTip reads it.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles List1.SelectedIndexChanged
        UpdateTip()
        DisconectFields()
        List1_1.SelectedIndex = List1.SelectedIndex

        If SelectTip() = True Then ConnectFieldsTip()

    End Sub
    ''' <summary>
    ''' Reopens rsWineTips on the single tip whose TipNo is at List1_1's selected index; for
    ''' example, key 12 gives ="12". It returns False when nothing matches or the key is missing.
    ''' </summary>
    Private Function SelectTip() As Boolean
        Try
            If rsWineTips.State Then rsWineTips.Close()
            strSql = "SELECT * FROM WineTips Where CLng(TipNo) ="
            strSql &= """" & CLng(List1_1.SelectedItem) & """"
            rsWineTips.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsWineTips.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves the edited text into the previously selected category row before SelectCategory moves
    ''' rsWineTipsCategory to the new selection.
    ''' </summary>
    Private Sub List2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles List2.SelectedIndexChanged
        If Len(txtCategory.Text) Then
            UpdateCategory()
            txtCategory.Text = ""
        End If

        List2_1.SelectedIndex = List2.SelectedIndex
        Dim boolResult As Boolean
        boolResult = SelectCategory()
        If boolResult = True Then
            txtCategory.Text = rsWineTipsCategory.Fields("CategoryText").Value
        End If
    End Sub
    ''' <summary>
    ''' Saves pending category text, reopens the whole table if needed, and adds a row with the
    ''' placeholder "????". The CategoryNo is read back after MoveLast and added to List2_1 so both
    ''' lists stay index-aligned.
    ''' </summary>
    Private Sub btnNewCategory_Click(sender As System.Object, e As System.EventArgs) Handles btnNewCategory.Click
        On Error Resume Next
        UpdateCategory()
        If rsWineTipsCategory.State = ObjectStateEnum.adStateClosed Then rsWineTipsCategory.Open("WineTipsCategory", m_ConWine, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        With rsWineTipsCategory
            .AddNew()
            .Fields("Language").Value = Trim(cboLanguage2.Text)
            .Fields("CategoryText").Value = "????"
            .Update()
            .MoveLast()
        End With
        List2.Items.Add("????")
        List2_1.Items.Add(CLng(rsWineTipsCategory.Fields("CategoryNo").Value))
        txtCategory.Text = "????"
        txtCategory.Focus()
    End Sub
    ''' <summary>
    ''' Writes the edit controls into rsWineTips' current row; an empty tip name means there is
    ''' nothing to save. Because errors are resumed, a failing conversion such as CLng("") skips
    ''' only that field assignment and the Update still runs.
    ''' </summary>
    Private Sub UpdateTip()
        On Error Resume Next
        If Len(TextBox1.Text) = 0 Then Exit Sub

        With rsWineTips

            .Fields("Language").Value = cboLanguage1.Text
            .Fields("CategoryText").Value = cboCategory1.Text
            .Fields("CategoryNo").Value = CLng(txtCatID.Text)
            .Fields("TipsName").Value = TextBox1.Text
            .Fields("TipSource").Value = TextBox2.Text
            .Fields("TipsText").Value = TextBox3.Text
            .Update()
        End With

    End Sub
    ''' <summary>
    ''' Writes only the category text into rsWineTipsCategory's current row, which is the row chosen
    ''' by SelectCategory or just added by btnNewCategory.
    ''' </summary>
    Private Sub UpdateCategory()
        On Error Resume Next
        If Len(txtCategory.Text) = 0 Then Exit Sub
        With rsWineTipsCategory
            .Fields("CategoryText").Value = txtCategory.Text
            .Update()
        End With


    End Sub
    ''' <summary>
    ''' Lists every tip in the cboLanguage0 language regardless of category, filtering in the loop.
    ''' The category text is blanked so the list is not mistaken for one category.
    ''' </summary>
    Private Sub btnShowLanguage_Click(sender As System.Object, e As System.EventArgs) Handles btnShowLanguage.Click
        Try
            List1.Items.Clear()
            List1_1.Items.Clear()
            cboCategory0.Text = ""
            With rsWineTips
                If .State Then .Close()
                strSql = "SELECT * FROM WineTips Order By TipsName"
                .Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                .MoveFirst()

                Do While Not .EOF
                    If .Fields("Language").Value = cboLanguage0.Text Then
                        List1.Items.Add(.Fields("TipsName").Value)
                        List1_1.Items.Add(CLng(.Fields("TipNo").Value))

                    End If
                    .MoveNext()
                Loop
            End With
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Drives the category maintenance list on the second tab, independent of the browse language.
    ''' </summary>
    Private Sub cboLanguage2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboLanguage2.SelectedIndexChanged
        List2.Items.Clear()
        List2_1.Items.Clear()
        LoadList2()
    End Sub
    ''' <summary>
    ''' UseWord is read from rsMyRec's current row, the first after Load. True drives Word through
    ''' automation; otherwise the text goes to frmPrintPreview using the caption fields of
    ''' rsLanguage's current row.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If CBool(rsMyRec.Fields("UseWord").Value) Then
            m_wdApp = CreateObject("word.application")
            With m_wdApp
                .Application.Visible = True
                .Documents.Add()

                .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
                ' Three empty paragraphs leave space above the tip title.
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()

                .Selection.TypeText(Text:=Label3.Text & " " & TextBox1.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label4.Text & " " & TextBox2.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label5.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=TextBox3.Text)

            End With
            m_wdApp = Nothing
        Else
            With frmPrintPreview
                .txtDocument.Text = rsLanguage.Fields("Label3").Value & " " & TextBox1.Text & vbNewLine
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label4").Value & " " & TextBox2.Text & vbNewLine & vbNewLine
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label5").Value & vbNewLine
                .txtDocument.Text = .txtDocument.Text & TextBox3.Text
                .Show()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Runs only while m_NewRecord is set. An empty name beeps and keeps focus in the box until a
    ''' name is typed. The new row takes its language and category from the browse combos, not the
    ''' edit combos.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox1.LostFocus
        If m_NewRecord = True Then
            If Len(TextBox1.Text) = 0 Then
                Beep()
                TextBox1.Focus()
                Exit Sub
            End If
            ' Type.Missing leaves the connection argument out, so the recordset's existing
            ' ActiveConnection is used.
            If rsWineTips.State = ObjectStateEnum.adStateClosed Then rsWineTips.Open("WineTips", Type.Missing, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            With rsWineTips
                .AddNew()
                .Fields("Language").Value = cboLanguage0.Text
                .Fields("CategoryText").Value = cboCategory0.Text
                .Fields("CategoryNo").Value = CLng(lstCategory0_1.SelectedItem)
                .Fields("TipsName").Value = Trim(TextBox1.Text)
                .Update()
                .MoveLast()
            End With
            List1.Items.Add(Trim(TextBox1.Text))
            List1_1.Items.Add(CLng(rsWineTips.Fields("TipNo").Value))
            ' Selecting the new entry raises List1's change handler, which saves the name into the
            ' new row, reloads it through SelectTip and fills the edit fields. The lines after it
            ' then set the edit-side language, category and key.
            List1.SelectedIndex = List1.Items.Count - 1
            cboLanguage1.Text = cboLanguage0.Text
            cboCategory1.Text = cboCategory0.Text
            txtCatID.Text = CLng(lstCategory0_1.SelectedItem)
            m_NewRecord = False
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

End Class
