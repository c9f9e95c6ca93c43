Imports ADODB

Public Class frmEditHelp
    ' frmHelp sets lblHelp to the name of the topic's table and then closes itself, so this form
    ' saves the edited help text into that table on its own.
    Private rsLanguage As Recordset

    Private Sub frmEditHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' frmHelp is still open here, so its box gives the text with any changes typed there.
        Text1.Rtf = frmHelp.Text1.Rtf
        rsLanguage = New Recordset
        rsLanguage.Open(lblHelp.Text, mRecipe.m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' The row is picked as frmHelp picks it: the user's language, else English.
        With rsLanguage
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then Exit Sub
                .MoveNext()
            End While
            .MoveFirst()
            While Not .EOF
                If .Fields("Language").Value = "English" Then Exit Sub
                .MoveNext()
            End While
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            With rsLanguage
                .Fields("Help").Value = Text1.Rtf
                .Update()
            End With
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub frmEditHelp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsLanguage.Close()
    End Sub
End Class
