Imports System.Net.Mail
Public Class frmEmail
    ' Callers fill the text boxes of the default instance and then call Show, so Load and Send
    ' take the fields as they are and never clear them.
    Dim rsMyRec As ADODB.Recordset
    Dim rsSupplier As ADODB.Recordset

    Private Sub frmEmail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsSupplier.Close()
        rsMyRec.Close()
    End Sub

    Private Sub frmEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsSupplier = New ADODB.Recordset
            rsSupplier.Open("Supplier", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Try
            ' The attachment goes along only when its file exists.
            Dim boolAttach As Boolean = Len(txtAttachment.Text) > 0 AndAlso System.IO.File.Exists(txtAttachment.Text)

            If CBool(rsMyRec.Fields("UseOutlook").Value) Then
                Dim ol, olMailItem
                ol = CreateObject("Outlook.Application")
                olMailItem = ol.CreateItem(0)
                With olMailItem
                    .To = txtSendTo.Text
                    .Subject = txtSubject.Text
                    .Body = txtBody.Text
                    If boolAttach Then .Attachments.Add(txtAttachment.Text)
                    .Send()
                End With
            Else
                Dim strMailServer As String
                Dim Msg As New MailMessage()
                Dim client As SmtpClient

                ' The user's own server wins; the supplier's is used when it is empty or Null.
                If rsMyRec.Fields("SMTPserver").Value & "" = "" Then
                    strMailServer = rsSupplier.Fields("SupplierSMTPServer").Value
                Else
                    strMailServer = rsMyRec.Fields("SMTPserver").Value
                End If
                If Len(txtFrom.Text) Then
                    Msg.From = New MailAddress(txtFrom.Text)
                Else
                    Msg.From = New MailAddress(rsMyRec.Fields("E-MailAdress").Value)
                End If
                Msg.To.Add(txtSendTo.Text)
                Msg.Subject = txtSubject.Text
                Msg.Body = txtBody.Text
                Msg.IsBodyHtml = False
                If boolAttach Then Msg.Attachments.Add(New Attachment(txtAttachment.Text))

                client = New SmtpClient(strMailServer)
                If Val(rsMyRec.Fields("Port").Value & "") > 0 Then client.Port = CInt(rsMyRec.Fields("Port").Value)
                If CBool(rsMyRec.Fields("SMPTLogON").Value) Then
                    client.Credentials = New System.Net.NetworkCredential(CStr(rsMyRec.Fields("UserName").Value & ""), CStr(rsMyRec.Fields("Password").Value & ""))
                End If
                client.Send(Msg)
                client.Dispose()
                ' Releases the attachment file, which the callers overwrite for the next mail.
                Msg.Dispose()
            End If
            MsgBox("Mail Send !", MsgBoxStyle.Information)

            ' Closed only after a successful send; on failure the fields are kept for another try.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
