''' <summary>
''' Keeps the CigarType table's rows editable through a list, two text boxes and New/Delete buttons.
''' On load it opens the table and a language recordset, and sets the form's captions from the row
''' whose Language matches m_FileExt. Each activation refills List1 with the names and the hidden
''' List1_1 with RecordNo values at matching indexes. Picking an item first saves edits to the
''' current row, then reopens the one shared rsCigarType on just that RecordNo. Update, Delete and
''' the save on closing all act on whatever row that recordset then points at.
''' </summary>
Public Class frmCigarType

    Dim strSql As String
    ''' <summary>
    ''' This one recordset is reopened, either on the whole sorted table or on a single RecordNo, so
    ''' its current row changes with every list action.
    ''' </summary>
    Dim rsCigarType As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            While Not .EOF
                ' If no row matches, the loop ends and MakeNewRecordset is called with "English"
                ' and m_FileExt.
                If .Fields("Language").Value = m_FileExt Then ' found in language file
                    Me.Text = .Fields("Form").Value
                    Me.Label1.Text = .Fields("Label1").Value
                    Me.Label2.Text = .Fields("Label2").Value
                    Me.Frame1.Text = .Fields("Frame1").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub LoadList1()
        On Error Resume Next

        List1.Items.Clear()
        List1_1.Items.Clear()

        ' A nonzero State means the recordset is open, and it must be closed before it can be
        ' reopened with new SQL.
        If rsCigarType.State Then rsCigarType.Close()
        strSql = "SELECT * FROM CigarType ORDER BY CigarType"
        rsCigarType.Open(strSql)

        rsCigarType.MoveFirst()
        With rsCigarType
            ' An empty table leaves both lists empty, so later selections have no RecordNo to look
            ' up.
            If .BOF And .EOF Then
                Exit Sub
            Else
                While Not .EOF
                    List1.Items.Add(.Fields("CigarType").Value)
                    ' The index in List1_1 must stay equal to the index in List1, because
                    ' SelectType reads the RecordNo through the shared SelectedIndex.
                    List1_1.Items.Add(.Fields("RecordNo").Value)
                    .MoveNext()
                End While
            End If
        End With

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Message, Style, Title, Response
        Style = vbYesNo + vbQuestion + vbDefaultButton2    ' Define buttons.
        On Error Resume Next

        Title = "DELETE RECORD"   ' Define title.
        ' Display message.
        Message = "Do you really want to delete this Cigar Type ?"
        Dim intIndex As Integer = List1.SelectedIndex
        Response = MsgBox(Message, Style, Title)
        If Response = vbYes Then    ' User wants to proceed.
            List1.SelectedIndex = intIndex
            ' Deletes the row SelectType last positioned on, then reloads the lists and selects
            ' the first entry.
            rsCigarType.Delete()
            LoadList1()
            List1.SelectedIndex = 0
        Else    ' User wants to cancel.
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmCigarType"
            frmHelp.Show()
        End With
    End Sub

    Private Sub frmCigarType_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        ' Reloading on every activation picks up rows changed elsewhere.
        LoadList1()
        List1.SelectedIndex = 0
    End Sub

    Private Sub frmCigarType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        ' Saves pending text box edits before both recordsets are closed.
        UpdateType()

        rsLanguage.Close()
        rsCigarType.Close()
    End Sub

    Private Sub frmCigarType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            rsCigarType = New ADODB.RecordsetClass
            ' If either open fails, the message is shown and the form closes.
            rsCigarType.Open("CigarType", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.RecordsetClass
            rsLanguage.Open("frmCigarType", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            ReadText()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    ''' <summary>Writes the shown name and note into the current row; a blank name is never saved.</summary>
    Private Sub UpdateType()
        On Error Resume Next
        If Len(TextBox1.Text) <> 0 Then
            With rsCigarType
                .Fields("CigarType").Value = TextBox1.Text
                .Fields("CigarTypeNote").Value = TextBox2.Text
                .Update()
            End With
        End If
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        On Error Resume Next
        ' Saves the previous row's edits before rsCigarType is moved to the new selection.
        UpdateType()

        TextBox1.Text = ""
        TextBox2.Text = ""
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectType() Then
            With rsCigarType
                TextBox1.Text = .Fields("CigarType").Value
                ' Appending "" turns a null note into an empty string.
                TextBox2.Text = .Fields("CigarTypeNote").Value & ""
            End With
        End If

    End Sub


    Private Function SelectType() As Boolean
        Try
            If rsCigarType.State Then rsCigarType.Close()
            strSql = "SELECT * FROM CigarType WHERE CLng(RecordNo) ="
            ' For RecordNo 7 the SQL ends in `CLng(RecordNo) ="7"`. A missing selection makes CLng
            ' fail, which returns False and leaves the boxes blank.
            strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
            rsCigarType.Open(strSql)
            rsCigarType.MoveFirst()
            Return True
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next
        UpdateType()
        ' The new row goes into whichever recordset is open, possibly the single-row one. MoveLast
        ' is used to reach it, and its RecordNo is then read for List1_1.
        If rsCigarType.State = 0 Then
            rsCigarType.Open("CigarType")
        End If
        With rsCigarType
            .AddNew()
            .Fields("CigarType").Value = "???"
            .Update()
            .MoveLast()
        End With
        ' The lists are extended directly rather than reloaded, so the new "???" entry appears at
        ' the end and is not sorted in.
        List1.Items.Add("???")
        List1_1.Items.Add(rsCigarType.Fields("RecordNo").Value)
        TextBox1.Text = "???"
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

End Class
