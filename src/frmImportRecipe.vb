' Lets the user load a recipe file's text into a text box, fill in a recipe's fields, and append
' each recipe as a new row of the Recipe table through ADODB. Load opens five recordsets over
' three connections, and every activation refills the country and type lists, the localized
' captions and the language box from them. The type combo and lstType are filled in step, so one
' index links a type name to the counter that Save writes. Closing the form closes all five
' recordsets.
Imports ADODB

Public Class frmImportRecipe
    Private strSql As String
    Private strRecipeFile As String
    Private strExt As String
    Private lngPosition As Long
    Private strDum As String
    Private lngRecipes As Long
    Private lngRecipeNo As Long
    Private rsRecipe As Recordset
    Private rsRecipeTypeLanguage As Recordset
    Private rsLanguage As Recordset
    Private rsMyRec As Recordset
    Private rsCountry As Recordset

    ''' <summary>
    ''' Runs on every activation, so the lists and captions are rebuilt each time the form regains
    ''' focus; any error is skipped silently.
    ''' </summary>
    Private Sub frmImportRecipe_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        LoadCountry()
        LoadRecipeType()
        Call ReadText()
        txtLanguage.Text = m_strDatabaseLanguage
    End Sub

    ''' <summary>
    ''' Scans rsLanguage for the row whose Language matches m_FileExt, copies its texts onto the
    ''' controls and stops there. The call after the loop is reached only when no row matched or an
    ''' error broke the scan.
    ''' </summary>
    Private Sub ReadText()
        '******* Fetch labels etc. from table frmImportRecipe ********
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Label9.Text = .Fields("Label9").Value
                    Option1_0.Text = .Fields("Option1_0").Value
                    Option1_1.Text = .Fields("Option1_1").Value
                    Option1_2.Text = .Fields("Option1_2").Value
                    fraFile.Text = .Fields("fraFile").Value
                    fraClipboard.Text = .Fields("fraClipboard").Value
                    fraRecipe.Text = .Fields("fraRecipe").Value
                    btnSave.Text = .Fields("btnSave").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With
        '******* Update table frmImportRecipe field m_FileExt ********
        Call mRecipe.MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    ''' <summary>
    ''' Resume Next lets the remaining recordsets close even if one of them was never opened.
    ''' </summary>
    Private Sub frmImportRecipe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next
        rsRecipe.Close()
        rsRecipeTypeLanguage.Close()
        rsMyRec.Close()
        rsCountry.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' If any Open fails, the recordsets after it stay unopened, and the user sees the message
    ''' before the form closes.
    ''' </summary>
    Private Sub frmImportRecipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsMyRec = New Recordset
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsCountry = New Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsLanguage = New Recordset
            rsLanguage.Open("frmImportRecipe", m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsRecipe = New Recordset
            rsRecipe.Open("Recipe", m_ConRecipe, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsRecipeTypeLanguage = New Recordset
            rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With Resume Next, a failed conversion skips its field. For example, an empty txtServes makes
    ''' CInt fail, so Serves is not set.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next
        With rsRecipe
            .AddNew()
            .Fields("RecipeLanguage").Value = Trim(txtLanguage.Text)
            .Fields("RecipeCountry").Value = Trim(cboCountry.Text)
            .Fields("RecipeType").Value = Trim(cboType.Text)
            .Fields("RecipeTypeCounter").Value = CLng(txtTypeID.Text)
            .Fields("Name").Value = Trim(txtName.Text)
            ' The length is checked after Trim, so an author of only spaces is stored as "N/A".
            If Len(Trim(txtAuthor.Text)) <> 0 Then
                .Fields("Author").Value = Trim(txtAuthor.Text)
            Else
                .Fields("Author").Value = "N/A"
            End If
            .Fields("Ingredients").Value = Trim(txtIngredients.Text)
            .Fields("Instructions").Value = Trim(txtInstruction.Text)
            .Fields("Serves").Value = CInt(txtServes.Text)
            ' Notes is left unset when the box is empty, though a box of only spaces is stored as
            ' an empty trimmed string.
            If Len(txtNote.Text) <> 0 Then
                .Fields("Notes").Value = Trim(txtNote.Text)
            End If
            ' Clearing here drops errors from the field assignments, so only a failure of Update
            ' itself is reported, and CancelUpdate discards the pending row.
            Err.Clear()
            .Update()
            If Err.Number <> 0 Then
                MsgBox(Err.Description, vbExclamation, "")
                .CancelUpdate()
                Err.Clear()
                Exit Sub
            End If
        End With
        ' Only the per-recipe boxes are cleared, so language, country, type and author carry over
        ' to the next recipe.
        txtName.Text = ""
        txtIngredients.Text = ""
        txtInstruction.Text = ""
        txtServes.Text = ""
        txtNote.Text = ""
    End Sub

    Private Sub cboType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.Click
    End Sub

    ''' <summary>
    ''' lstType holds TypeCounter values in the same order as the names in cboType. For example,
    ''' picking the third name selects the third counter, which becomes the text of txtTypeID.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        lstType.SelectedIndex = cboType.SelectedIndex
        txtTypeID.Text = lstType.SelectedItem
    End Sub

    Private Sub LoadCountry()
        On Error Resume Next
        ' Populate the Recipe Country combobox
        cboCountry.Items.Clear()
        ' A nonzero State means the recordset is open, so it is closed before it is reopened with
        ' the sorted query.
        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Both lists are filled in the same loop, which keeps their indexes aligned for
    ''' cboType_SelectedIndexChanged.
    ''' </summary>
    Private Sub LoadRecipeType()

        On Error Resume Next
        ' Populate the Recipe Type combobox
        cboType.Items.Clear()
        lstType.Items.Clear()
        If rsRecipeTypeLanguage.State Then rsRecipeTypeLanguage.Close()
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsRecipeTypeLanguage.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        With rsRecipeTypeLanguage
            .MoveFirst()
            Do While Not .EOF
                cboType.Items.Add(.Fields("TypeName").Value)
                lstType.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The form's name is passed to frmHelp through its Label1.
        frmHelp.Label1.Text = "frmImportRecipe"
        frmHelp.Show()
    End Sub

    Private Sub txtName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        ' Capitalizes each word when focus leaves the box, so "apple pie" becomes "Apple Pie".
        txtName.Text = StrConv(txtName.Text, VbStrConv.ProperCase)
    End Sub

    ''' <summary>
    ''' Text1 is cleared before the dialog opens, so cancelling leaves it empty.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim FileReader As System.IO.StreamReader

        Text1.Text = ""

        With CMD1
            ' strExt stays empty until one of the option buttons is checked.
            .Filter = strExt
            .Title = "Load file from disk"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub

            ' A nonzero length counts as True, so only a chosen file name is read.
            If Len(.FileName) Then
                ' FileName has a value, so attempt to open it.
                FileReader = System.IO.File.OpenText(CMD1.FileName)
                Text1.Text = FileReader.ReadToEnd
                ' Close when done.
                FileReader.Close()
            End If
        End With
    End Sub

    Private Sub Option1_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_0.CheckedChanged
        ' Each option sets the dialog filter as a display|pattern pair. Unchecking an option
        ' leaves strExt as it was, so the newly checked button sets the value.
        If Option1_0.Checked = True Then strExt = "*.mmf|*.mmf"
    End Sub
    Private Sub Option1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_1.CheckedChanged
        If Option1_1.Checked = True Then strExt = "*.mxp|*.mxp"
    End Sub
    Private Sub Option1_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_2.CheckedChanged
        If Option1_2.Checked = True Then strExt = "*.txt|*.txt"
    End Sub
End Class
