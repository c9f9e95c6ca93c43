Imports System.Net.Mail
Public Class frmRegistration
    ' frmRegister fills the fields; Send mails them to the supplier as the registration
    ' application. Nothing here makes or shows a key.
    Dim rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' Load opens both recordsets on m_ConMain, and Send reads only the row each is on after
    ''' opening.
    ''' </summary>
    Dim rsSupplier As ADODB.Recordset

    Private Sub frmRegistration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' If Load failed before both were opened, a Close call errors and is skipped.
        On Error Resume Next
        rsSupplier.Close()
        rsMyRec.Close()
    End Sub

    Private Sub frmRegistration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsSupplier = New ADODB.Recordset
            ' If either open fails, the message is shown and the form closes, so rsMyRec may never
            ' be opened.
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
            Dim client As SmtpClient
            Dim id As String
            Dim Msg As MailMessage = New MailMessage()

            ' As in frmWriteToMe: the user's server, or the supplier's when that field is Null.
            If IsDBNull(rsMyRec.Fields("SMTPserver").Value) Then
                id = rsSupplier.Fields("SupplierSMTPServer").Value
            Else
                id = rsMyRec.Fields("SMTPserver").Value
            End If

            ' Sender and recipient are the same supplier address, so the application mails itself
            ' to the supplier.
            Msg.From = New MailAddress(rsSupplier.Fields("SupplierEmailSysResponse").Value)
            Msg.To.Add(New MailAddress(rsSupplier.Fields("SupplierEmailSysResponse").Value))
            Msg.Subject = "TheGoodLife_Net Registration Application"
            ' Each line is a label caption, a space and the matching box's text, ending with CRLF.
            ' For example, caption "A" and box "B" give "A B". The last line has no line break.
            Msg.Body = Label1.Text & " " & txtOS.Text & vbCrLf & _
                Label2.Text & " " & txtSerial.Text & vbCrLf & _
                Label3.Text & " " & txtCode.Text & vbCrLf & _
                Label4.Text & " " & txtDate.Text & vbCrLf & _
                Label5.Text & " " & txtFirstName.Text & vbCrLf & _
                Label6.Text & " " & txtLastName.Text & vbCrLf & _
                Label7.Text & " " & txtAddress1.Text & vbCrLf & _
                Label8.Text & " " & txtAddress2.Text & vbCrLf & _
                Label9.Text & " " & txtZip.Text & vbCrLf & _
                Label10.Text & " " & txtTown.Text & vbCrLf & _
                Label11.Text & " " & txtCounty.Text & vbCrLf & _
                Label12.Text & " " & cboCountry.Text & vbCrLf & _
                Label13.Text & " " & txtMail.Text
            Msg.IsBodyHtml = False
            Msg.Priority = MailPriority.Normal

            ' The client gets only a host name, so it uses its default port, and no credentials
            ' are set here.
            client = New SmtpClient(id)
            client.Send(Msg)
            ' The form closes only after Send returns without an exception.
            MsgBox("Mail Send !", MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            ' After any failure the form stays open with its fields intact, so the user can send
            ' again.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
