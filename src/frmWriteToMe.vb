' Lets a user type a message and mails it to the supplier's system-response address. On load it
' opens the supplier, personal-settings and per-form language tables, then sets captions from the
' language row matching mRecipe.m_FileExt. Closing the form closes all three recordsets. Sending
' reads the current rows of the first two, so it relies on load having succeeded.
Imports System.Net.Mail
Public Class frmWriteToMe
    Dim rsMyRec As ADODB.Recordset
    Dim rsSupplier As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub ShowText()
        ' If no row matches, a copy of the English row is added; the first matching row wins.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    btnSend.Text = .Fields("btnSend").Value
                    .Update()

                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        mRecipe.MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub frmWriteToMe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Errors are ignored, so a recordset left unopened by a failed load does not stop the
        ' others from being closed.
        On Error Resume Next
        rsSupplier.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmWriteToMe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsSupplier = New ADODB.Recordset
            rsSupplier.Open("Supplier", m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWriteToMe", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Call ShowText()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
            ' Closing here raises FormClosed, which closes whichever recordsets did open.
            Me.Close()
        End Try
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Try
            Dim id As String
            Using Msg As MailMessage = New MailMessage()

                ' A null SMTPserver falls back to the supplier's server as the SMTP host.
                If IsDBNull(rsMyRec.Fields("SMTPserver").Value) Then
                    id = rsSupplier.Fields("SupplierSMTPServer").Value
                Else
                    id = rsMyRec.Fields("SMTPserver").Value
                End If

                ' Sender and recipient are the same supplier address.
                Msg.From = New MailAddress(rsSupplier.Fields("SupplierEmailSysResponse").Value)
                Msg.To.Add(New MailAddress(rsSupplier.Fields("SupplierEmailSysResponse").Value))
                Msg.Subject = "Mail from a TheGoodLife_Net user"
                Msg.Body = Tex1.Text
                Msg.IsBodyHtml = False
                Msg.Priority = MailPriority.Normal

                Using client As New SmtpClient(id)
                    client.Send(Msg)
                End Using
                MsgBox("Mail Send !", MsgBoxStyle.Information)

                Me.Close()
            End Using
        Catch ex As Exception
            ' On failure the form stays open with the typed text, so the user can retry.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
