''' <summary>
''' Maintains the list of recipe types: List1 shows the type names, and List1_1 holds each row's
''' TypeCounter at the same index, so a name's counter is found by position. Load opens the
''' recordsets and the localized captions, and each activation reads the highest counter, refills
''' both lists and selects the first entry. Selecting an entry first writes any edited name back
''' through UpdateType, then ShowType reopens rsRecipeTypeLanguage on that single type, so its
''' current row is the one later renamed or deleted. New types take the last counter plus one, and
''' deletion is refused while a recipe still refers to the type.
''' </summary>
Public Class frmRecipeTypes

    Dim rsCountry As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset
    Dim rsRecipe As ADODB.Recordset
    ''' <summary>
    ''' Shared by most methods, so whichever query last opened it decides which row UpdateType
    ''' writes and btnDelete removes.
    ''' </summary>
    Dim rsRecipeTypeLanguage As ADODB.Recordset
    Dim strSql As String
    Dim rsMyRec As ADODB.Recordset

    Private Function IsTypeInUse() As Boolean

        Try

            If rsRecipe.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"

            ' MoveFirst raises an error when no recipe matches, and the Catch turns that into
            ' False; on a match rsRecipe stays open so btnDelete can report its RecordCount.
            rsRecipe.Open(strSql, mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()

            IsTypeInUse = True

        Catch ex As Exception
            Err.Clear()
            IsTypeInUse = False
        End Try

    End Function

    Private Sub LoadList1()

        On Error Resume Next

        If rsRecipeTypeLanguage.State <> ADODB.ObjectStateEnum.adStateClosed Then rsRecipeTypeLanguage.Close()
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsRecipeTypeLanguage.Open(strSql, mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsRecipeTypeLanguage.MoveFirst()

        ' Both lists are refilled from the same rows in the same order, which keeps index i of
        ' List1 and List1_1 on the same type.
        List1.Items.Clear()
        List1_1.Items.Clear()

        With rsRecipeTypeLanguage
            .MoveFirst()
            Do While .EOF = False
                List1.Items.Add(.Fields("TypeName").Value)
                List1_1.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub ReadText()

        On Error Resume Next

        With rsLanguage
            .MoveFirst()
            Do While .EOF = False
                ' Takes captions from the row whose Language equals the current file extension; if
                ' no row matches, the loop ends and MakeNewRecordset is called instead.
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Me.Label1.Text = .Fields("Label1").Value
                    Me.Label2.Text = .Fields("Label2").Value
                    Me.Label3.Text = .Fields("Label3").Value
                    Me.Frame1.Text = .Fields("Frame1").Value

                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With

        mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)

    End Sub

    Private Sub frmRecipeTypes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        On Error Resume Next

        Dim sqlText As String

        With rsRecipeTypeLanguage
            If .State <> ADODB.ObjectStateEnum.adStateClosed Then .Close()
            sqlText = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeCounter"
            .Open(sqlText, mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            ' Ordered by TypeCounter, the last row carries the highest counter, which btnNew
            ' increments; on an empty table the errors are skipped and txtLastNumber keeps its
            ' previous text.
            .MoveLast()

            txtLastNumber.Text = .Fields("TypeCounter").Value

            .MoveFirst()
        End With

        LoadList1()
        ' Setting the index raises SelectedIndexChanged, which displays the first type.
        List1.SelectedIndex = 0
    End Sub

    Private Sub frmRecipeTypes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        ' Saves a name still being edited before the recordsets close; errors from recordsets
        ' already closed are skipped.
        UpdateType()

        rsRecipeTypeLanguage.Close()
        rsRecipe.Close()
        rsCountry.Close()
        rsLanguage.Close()
        rsMyRec.Close()

    End Sub

    Private Sub frmRecipeTypes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            rsRecipeTypeLanguage = New ADODB.Recordset
            rsRecipeTypeLanguage.Open("RecipeTypeLanguage", mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            ' Opens this form's table of captions and messages, one row per language, which
            ' ReadText and btnDelete read.
            rsLanguage.Open("frmRecipeTypes", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            ReadText()

        Catch ex As Exception
            ' Any failed open reports the message and closes the form.
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Writes the previously shown type's edited name before the text boxes are cleared.
        UpdateType()
        txtTypeCounter.Text = ""
        txtTypeText.Text = ""
        ' Must run before ShowType, which reads the counter from List1_1.SelectedItem.
        List1_1.SelectedIndex = List1.SelectedIndex
        ShowType()
    End Sub

    Private Sub UpdateType()

        On Error Resume Next

        ' An empty txtTypeCounter means no type is shown, so nothing is written;
        ' SelectedIndexChanged clears it after each save.
        If Len(txtTypeCounter.Text) = 0 Then Exit Sub

        With rsRecipeTypeLanguage
            ' Writes to the current row of rsRecipeTypeLanguage, which after ShowType is the
            ' selected type alone.
            .Fields("TypeName").Value = txtTypeText.Text
            .Update()
        End With

    End Sub

    Private Sub ShowType()

        With rsRecipeTypeLanguage
            Try

                If .State <> ADODB.ObjectStateEnum.adStateClosed Then .Close()
                strSql = "SELECT * FROM RecipeTypeLanguage Where CLng(TypeCounter) ="
                strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"
                .Open(strSql, mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
                txtTypeCounter.Text = CLng(.Fields("TypeCounter").Value)
                txtTypeText.Text = .Fields("TypeName").Value

            Catch ex As Exception
                MsgBox(Err.Description)
                Err.Clear()
            End Try

        End With

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        ' Saves a pending rename of the shown type before the boxes are overwritten.
        UpdateType()
        If Len(txtLastNumber.Text) = 0 Then txtLastNumber.Text = "0"

        With rsRecipeTypeLanguage
            .AddNew()
            ' Example: with txtLastNumber at 7, the new row gets TypeCounter 8, it is appended to
            ' both lists at the same index, and txtLastNumber becomes 8.
            .Fields("TypeCounter").Value = CLng(txtLastNumber.Text) + 1
            ' Placeholder name, saved under the user's text by UpdateType on the next selection
            ' change or on close.
            .Fields("TypeName").Value = "????"
            .Update()
            .MoveLast()
            List1.Items.Add("????")
            List1_1.Items.Add(CLng(txtLastNumber.Text) + 1)

            txtTypeCounter.Text = CLng(.Fields("TypeCounter").Value)
            txtTypeText.Text = "????"

            txtLastNumber.Text = CLng(txtLastNumber.Text) + 1
            txtTypeText.Focus()
        End With

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim Style As Object

        ' Exclamation icon and Yes/No buttons, with No as the default.
        Style = vbExclamation + vbYesNo + vbDefaultButton2

        On Error GoTo Err_Renamed

        If IsTypeInUse() Then
            Beep()
            ' rsRecipe, left open by IsTypeInUse, supplies the number of recipes still using the
            ' type, placed between the localized message parts.
            MsgBox(rsLanguage.Fields("Msg1").Value & " " & vbCrLf & rsLanguage.Fields("Msg2").Value & " " & rsRecipe.RecordCount & " " & rsLanguage.Fields("Msg3").Value)
        Else
            Dim Title, Msg, Response As Object
            Title = "DELETE RECORD"    ' Define title.

            Msg = "Do you really want to delete this Recipe Type ?"    ' Define message.
            Response = MsgBox(Msg, Style, Title)
            If Response = vbYes Then    ' User chose Yes.
                ' Removes the current row of rsRecipeTypeLanguage, the type ShowType opened, and
                ' LoadList1 then reopens the full list.
                rsRecipeTypeLanguage.Delete(ADODB.AffectEnum.adAffectCurrent)
                LoadList1()
            End If
        End If

        Exit Sub

' Any error in the delete path is cleared and otherwise ignored.
Err_Renamed:
        Err.Clear()

    End Sub

End Class
