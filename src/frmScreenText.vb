''' <summary>
''' File > Edit Screen Text. The user picks a caption table of RecipeLang.accdb; the grid shows
''' each column of that table's row for the current screen language (m_FileExt), and Save writes
''' the edited texts back. A language without a row gets a copy of the English row first.
''' </summary>
Public Class frmScreenText
    Dim rsText As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub ReadText()
        ' A missing column or null caption skips only that control.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    btnSave.Text = .Fields("btnSave").Value
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub LoadTables()
        Dim rs As ADODB.Recordset
        cboTable.Items.Clear()
        rs = m_ConLanguage.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
        Do While Not rs.EOF
            If rs.Fields("TABLE_TYPE").Value = "TABLE" Then cboTable.Items.Add(rs.Fields("TABLE_NAME").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub ShowRow()
        Dim i As Integer

        Grid1.Rows.Clear()
        If rsText.State <> ADODB.ObjectStateEnum.adStateClosed Then rsText.Close()
        rsText.Open(cboTable.Text, m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        With rsText
            ' Both leave the recordset on the row of the current language.
            If Not IsLanguagePresent(rsText, m_FileExt) Then MakeNewRecordset(rsText, "English", m_FileExt)

            ' The key columns are not edited; the language is shown in the title. Help texts are
            ' edited in frmHelp.
            For i = 0 To .Fields.Count - 1
                Select Case LCase(.Fields(i).Name)
                    Case "id", "language", "help"
                    Case Else
                        Grid1.Rows.Add(.Fields(i).Name, .Fields(i).Value & "")
                End Select
            Next
        End With
        btnSave.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim row As DataGridViewRow
        Try
            ' Only changed texts are written, so a Null column stays Null unless it is edited.
            For Each row In Grid1.Rows
                If rsText.Fields(row.Cells(0).Value).Value & "" <> row.Cells(1).Value & "" Then
                    rsText.Fields(row.Cells(0).Value).Value = row.Cells(1).Value & ""
                End If
            Next
            rsText.Update()
            MsgBox("Saved: " & cboTable.Text & " (" & m_FileExt & ")", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub

    Private Sub cboTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTable.SelectedIndexChanged
        Try
            ShowRow()
        Catch ex As Exception
            btnSave.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub

    Private Sub frmScreenText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsText = New ADODB.Recordset
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmScreenText", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ReadText()
            Me.Text = Me.Text & " - " & m_FileExt
            LoadTables()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub frmScreenText_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsText.Close()
        rsLanguage.Close()
    End Sub
End Class
