''' <summary>
''' Maintains the WineType table: the list box shows every stored type, the text box edits the
''' selected one, and the form's captions come from a language table. Load opens both recordsets,
''' applies captions, then fills the list. rsWineType's current row is shared state: selecting an
''' item first writes the text box into that row, then re-queries the recordset to the newly
''' selected name, and delete, new and closing all act on whatever row it holds. New entries are
''' flagged through m_NewRecord and inserted when the text box loses focus.
''' </summary>
Public Class frmWineType
    Dim strSql As String
    Dim boolFirst As Boolean

    Dim rsWineType As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub LoadList1()
        List1.Items.Clear()

        ' Opening an already-open recordset fails, so it is closed first; State 0 means closed.
        If rsWineType.State <> 0 Then rsWineType.Close()
        strSql = "SELECT * FROM WineType ORDER BY WineType"
        ' No connection argument is passed, so ADO reuses the recordset's ActiveConnection from
        ' load.
        rsWineType.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' MoveFirst raises an error on an empty table, so it is only called when a row exists.
        If Not rsWineType.EOF Then rsWineType.MoveFirst()

        With rsWineType
            If Not .EOF Then .MoveFirst()
            Do While Not .EOF
                List1.Items.Add(.Fields("WineType").Value)
                .MoveNext()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' If the loop finishes without a row whose Language equals m_FileExt, MakeNewRecordset is
    ''' called with "English" and m_FileExt.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            While .EOF = False
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Frame1.Text = .Fields("Frame1").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With

        Call MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim response As Object
        Dim msg As Object
        Dim style As Object

        On Error Resume Next

        msg = "Do you really want to delete this Wine Type ?"
        ' The flags add together: Yes/No buttons, No as default, question icon.
        style = MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question
        response = MsgBox(msg, style, "DELETE RECORD")
        If response = MsgBoxResult.Yes Then
            Me.rsWineType.Delete(ADODB.AffectEnum.adAffectCurrent)
            ' The list item is removed only when the delete raised no error, keeping list and
            ' table in step.
            If Err.Number = 0 Then List1.Items.RemoveAt(List1.SelectedIndex)
        End If

    End Sub

    Private Sub Me_Activate()
        LoadList1()
        If List1.Items.Count > 0 Then List1.SelectedIndex = 0
    End Sub


    Private Sub frmWineType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Pending text box edits are saved before the recordsets close, and errors are ignored so
        ' closing still proceeds.
        Call UpdateType()
        rsWineType.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmWineType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsWineType = New ADODB.Recordset
            rsWineType.Open("WineType", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWineType", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ReadText()

            ' Selecting index 0 raises SelectedIndexChanged, which loads the first type into the
            ' text box.
            Me_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
            Exit Sub
        End Try

    End Sub
    Private Function SelectType() As Boolean
        Try
            If rsWineType.State <> 0 Then rsWineType.Close()
            strSql = "SELECT * FROM WineType WHERE Trim(WineType) ="
            ' Embedded double quotes are doubled so the name stays one literal, e.g. My "Red"
            ' becomes "My ""Red""".
            strSql = strSql & Chr(34) & Replace(Trim(List1.SelectedItem), Chr(34), Chr(34) & Chr(34)) & Chr(34)

            rsWineType.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' With no matching row MoveFirst raises an error, which the Catch turns into False.
            rsWineType.MoveFirst()
            SelectType = True
        Catch
            Err.Clear()
            SelectType = False
        End Try
    End Function
    Private Sub UpdateType()
        ' An empty text box is never written, so blank names cannot overwrite a row.
        If Len(TextBox1.Text) = 0 Then Exit Sub
        With rsWineType
            .Fields("WineType").Value = TextBox1.Text
            .Update()
        End With
    End Sub
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        On Error Resume Next

        ' This must run before SelectType reopens rsWineType, while it still points at the
        ' previously shown row.
        Call UpdateType()
        TextBox1.Text = ""
        If SelectType() Then
            TextBox1.Text = rsWineType.Fields("WineType").Value
        Else
            TextBox1.Text = ""
        End If

    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' UpdateType needs an open recordset positioned on a row.
        If rsWineType.State <> 0 AndAlso Not rsWineType.EOF Then Call UpdateType()
        TextBox1.Text = ""
        m_NewRecord = True
        TextBox1.Focus()
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmWineType"
            .Show()
        End With
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        If m_NewRecord = True Then
            ' An empty new name is refused and focus returns while m_NewRecord stays set.
            If Len(TextBox1.Text) = 0 Then
                Beep()
                TextBox1.Focus()
                Exit Sub
            End If

            If rsWineType.State = 0 Then
                strSql = "SELECT * FROM WineType"
                rsWineType.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If

            With rsWineType
                .AddNew()
                .Fields("WineType").Value = TextBox1.Text
                .Update()
                .MoveLast()
            End With

            List1.Items.Add(TextBox1.Text)
            ' Setting SelectedIndex raises SelectedIndexChanged, which re-queries the added row by
            ' name.
            List1.SelectedIndex = List1.Items.Count - 1

            ' Cleared so later focus losses do not add the same name again.
            m_NewRecord = False

        End If
    End Sub
End Class
