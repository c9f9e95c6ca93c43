' Moves every recipe of one recipe type to another, with captions read from a language table. Load
' opens three recordsets, and Activated fills both type combo boxes and their parallel counter
' lists. Choosing a target type in cboType1 runs SelectType, which narrows rsRecipeType to that
' single type and stores its counter and name in the form fields. btnChange_Click then rewrites
' the type of each recipe whose counter matches the source type and closes the form.
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports ADODB.ConnectModeEnum

Public Class frmChangeRecipeType
    ''' <summary>
    ''' Target type chosen in cboType1; btnChange_Click writes these into each moved recipe.
    ''' </summary>
    Dim lTypeCounter As Long
    Dim strType As String
    Dim strSql As String

    ''' <summary>
    ''' rsRecipeType holds all types after LoadRecipeType but only the chosen target type after
    ''' SelectType.
    ''' </summary>
    Dim rsRecipeType As ADODB.Recordset
    Dim rsRecipe As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset
    Private Sub frmChangeRecipeType_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        ' The types are read again, as frmRecipeTypes may have changed them meanwhile, and the
        ' types the user chose stay chosen.
        Dim strFrom As String = cboType0.Text
        Dim strTo As String = cboType1.Text
        Dim bChosen As Boolean = btnChange.Enabled
        ReadText()
        Call LoadRecipeType()

        ' Setting cboType1.SelectedIndex inside LoadRecipeType raises its change event, which can
        ' enable the button, so it is disabled again here.
        btnChange.Enabled = False
        If strFrom <> "" Then cboType0.SelectedIndex = cboType0.Items.IndexOf(strFrom)
        If bChosen Then
            cboType1.SelectedIndex = cboType1.Items.IndexOf(strTo)
            ' IndexOf returns -1 when the earlier target no longer exists, which clears the
            ' selection and leaves the button off.
            btnChange.Enabled = cboType1.SelectedIndex >= 0
        End If
    End Sub

    Private Sub frmChangeRecipeType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Resume Next lets the later recordsets close even when Load failed before opening them.
        rsRecipe.Close()
        rsRecipeType.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmChangeRecipeType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' RecipeType
            rsRecipeType = New ADODB.Recordset
            rsRecipeType.Open("RecipeTypeLanguage", m_ConRecipe, adOpenStatic, adLockPessimistic)
            ' Recipe
            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", m_ConRecipe, adOpenStatic, adLockPessimistic)
            'Language
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmChangeRecipeType", m_ConLanguage, adOpenStatic, adLockPessimistic)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Me.Close()
        End Try
    End Sub

    Private Sub ReadText()
        ' read Language File
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                ' The matching row stays current after Exit Sub, so later reads such as Msg1 come
                ' from the same language.
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value

                    btnChange.Text = .Fields("btnChange").Value

                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when no row matched m_FileExt.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Public Sub LoadRecipeType()
        On Error Resume Next
        cboType0.Items.Clear()
        cboType1.Items.Clear()
        listType0.Items.Clear()
        listType1.Items.Clear()

        If rsRecipeType.State <> 0 Then rsRecipeType.Close()
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        ' No connection is passed, so the Open relies on the connection kept from the Open in
        ' Load.
        rsRecipeType.Open(strSql, , adOpenStatic, adLockPessimistic)
        rsRecipeType.MoveFirst()

        With rsRecipeType
            .MoveFirst()
            Do While Not .EOF
                cboType0.Items.Add(.Fields("TypeName").Value)
                ' The lists run parallel to the combo boxes, so for types Bread (7) and Cake (3)
                ' index 1 gives Cake in cboType0 and 3 in listType0.
                listType0.Items.Add(CLng(.Fields("TypeCounter").Value))
                cboType1.Items.Add(.Fields("TypeName").Value)
                listType1.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With

        cboType0.SelectedIndex = 0
        cboType1.SelectedIndex = 0
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        If Len(cboType1.Text) > 0 Then
            Try
                Label3.Visible = True
                Label4.Visible = True
                txtRead.Visible = True
                txtWrite.Visible = True

                With rsRecipe
                    If .State <> 0 Then .Close()
                    strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
                    ' Recipes are found by the source type's counter, taken from listType0 at
                    ' cboType0's index.
                    strSql = strSql & Chr(34) & CLng(listType0.SelectedItem) & Chr(34)
                    .Open(strSql, , adOpenStatic, adLockPessimistic)
                    ' With no matching recipe, MoveFirst raises an error and the Catch shows it,
                    ' so the form stays open.
                    .MoveFirst()
                    Do While Not .EOF
                        ' txtRead and txtWrite must already hold numbers, or CInt raises and the
                        ' loop stops in the Catch.
                        txtRead.Text = CInt(txtRead.Text) + 1

                        ' write New Type
                        .Fields("RecipeType").Value = Trim(strType)
                        .Fields("RecipeTypeCounter").Value = lTypeCounter
                        .Update()

                        txtWrite.Text = CInt(txtWrite.Text) + 1
                        .MoveNext()
                    Loop

                End With

            Catch
                MsgBox(Err.Description)
                Err.Clear()
                Exit Sub
            End Try

        Else
            ' Message in the user's language, from the row ReadText left current.
            MsgBox(rsLanguage.Fields("Msg1").Value)
            cboType1.Focus()
            Exit Sub
        End If

        btnChange.Enabled = False

        ' Reached only after the update loop has completed.
        MsgBox("Update finished !")
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmChangeRecipeType"
            .Show()
        End With
    End Sub

    Private Sub cboType1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType1.SelectedIndexChanged
        On Error Resume Next
        ' listType1 must be synced first, because SelectType reads its SelectedItem.
        listType1.SelectedIndex = cboType1.SelectedIndex

        If SelectType() Then
            lTypeCounter = rsRecipeType.Fields("TypeCounter").Value
            strType = rsRecipeType.Fields("TypeName").Value
            btnChange.Enabled = True
        End If

    End Sub

    Private Sub cboType0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType0.SelectedIndexChanged
        listType0.SelectedIndex = cboType0.SelectedIndex
    End Sub

    ''' <summary>
    ''' Returns False if the query or MoveFirst raises, as MoveFirst does when no type has that
    ''' counter.
    ''' </summary>
    Private Function SelectType() As Boolean
        Try
            If rsRecipeType.State <> 0 Then rsRecipeType.Close()
            strSql = "SELECT * FROM RecipeTypeLanguage WHERE CLng(TypeCounter) ="
            strSql = strSql & Chr(34) & CLng(listType1.SelectedItem) & Chr(34)
            rsRecipeType.Open(strSql, , adOpenStatic, adLockPessimistic)
            rsRecipeType.MoveFirst()
            Return True

        Catch
            Err.Clear()
            Return False
        End Try
    End Function
End Class
