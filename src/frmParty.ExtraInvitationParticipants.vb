' Moves party extras and participants between ADO recordsets and the form's text boxes, and mails
' invitations. Each Show method copies the current recordset row into the boxes, each Update
' method writes the boxes back and calls Update, and each Clear method blanks them. ListExtra
' holds extra names and ListExtra_1 holds their RecordIDs at the same index, which is how a chosen
' name is tied to its row. Adding an extra takes two steps: cmdExtraNew_Click sets
' mRecipe.m_NewRecord, and txtExtraName_LostFocus then inserts the row and clears the flag.
' cmdSendInvitation_Click composes one message per participant from rsPartyText labels, the party
' boxes and the sender's rsMyRec row.
Imports System.Net.Mail

Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A missing field or a bad value is skipped by On Error Resume Next. ExtraName has no ""
    ''' appended, so a Null name raises an error that is skipped and the box keeps its old text. The
    ''' other fields append "" so that Null becomes empty text.
    ''' </summary>
    Private Sub ShowExtra()
        'Display Party Extra
        On Error Resume Next
        With rsPartyExtra
            txtExtraName.Text = .Fields("ExtraName").Value
            txtExtraDescription.Text = .Fields("ExtraDescription").Value & ""
            txtExtraSupplier.Text = .Fields("ExtraSupplier").Value & ""
            txtExtraMail.Text = .Fields("ExtraMail").Value & ""
            txtExtraPhone.Text = .Fields("ExtraPhone").Value & ""
            txtExtraContact.Text = .Fields("ExtraContact").Value & ""
            ' For example, a price of 1234.5 shows as "1,234.50", with separators from the current
            ' culture.
            txtExtraPrice.Text = Format(.Fields("ExtraPrice").Value, "###,##0.00")
            txtExtraNote.Text = .Fields("ExtraNote").Value & ""
        End With
    End Sub

    ''' <summary>
    ''' Writes every box into the current rsPartyExtra row. A blank name writes nothing, so the
    ''' empty state left by ClearExtra never overwrites a row. Under On Error Resume Next, a field
    ''' that fails, such as a non-numeric price, is skipped silently and the remaining fields are
    ''' still assigned before Update.
    ''' </summary>
    Private Sub UpdateExtra()
        On Error Resume Next
        'Update Extra
        If Len(txtExtraName.Text) = 0 Then Exit Sub
        With rsPartyExtra
            .Fields("ExtraName").Value = txtExtraName.Text
            .Fields("ExtraDescription").Value = txtExtraDescription.Text
            .Fields("ExtraSupplier").Value = txtExtraSupplier.Text
            .Fields("ExtraMail").Value = txtExtraMail.Text
            .Fields("ExtraPhone").Value = txtExtraPhone.Text
            .Fields("ExtraContact").Value = txtExtraContact.Text
            ' The price goes in as text, for example "1,234.50" as formatted by ShowExtra, and the
            ' field does the conversion.
            .Fields("ExtraPrice").Value = txtExtraPrice.Text
            .Fields("ExtraNote").Value = txtExtraNote.Text
            .Update()
        End With
    End Sub

    Private Sub ClearExtra()
        'Clear All textboxes
        txtExtraName.Text = ""
        txtExtraDescription.Text = ""
        txtExtraSupplier.Text = ""
        txtExtraMail.Text = ""
        txtExtraPhone.Text = ""
        txtExtraContact.Text = ""
        txtExtraPrice.Text = 0
        txtExtraNote.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from the first row of rsPartyExtra and totals ExtraPrice into two boxes.
    ''' With prices 10 and 2.5 both boxes read "12.50". On an empty recordset the MoveFirst error is
    ''' skipped, the loop never runs and the total is "0.00". A Null price makes the addition fail,
    ''' so that row adds nothing. Afterwards the cursor is left at EOF.
    ''' </summary>
    Private Sub ShowListExtra()
        ' Show Extra in list
        On Error Resume Next
        Dim mySum As Double
        mySum = 0
        ListExtra.Items.Clear()
        ListExtra_1.Items.Clear()
        With rsPartyExtra
            .MoveFirst()
            While Not .EOF
                ListExtra.Items.Add(.Fields("ExtraName").Value)
                ListExtra_1.Items.Add(CLng(.Fields("RecordID").Value))
                mySum = mySum + .Fields("ExtraPrice").Value
                .MoveNext()
            End While
        End With
        txtExtraSumCost.Text = Format(mySum, "###,##0.00")
        txtTotExtra.Text = Format(mySum, "###,##0.00")
    End Sub

    ''' <summary>
    ''' Does work only while m_NewRecord is set. A blank name beeps and puts focus back, and the
    ''' flag stays set, so the next time focus leaves the box it tries again. If the recordset is
    ''' closed, it is opened on the whole PartyExtra table before a row is added. The new row is
    ''' tied to the party selected in List1_1.
    ''' </summary>
    Private Sub txtExtraName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraName.LostFocus
        'A new Extra to Party is added
        On Error Resume Next
        If mRecipe.m_NewRecord = False Then Exit Sub
        If Len(txtExtraName.Text) = 0 Then
            Beep()
            txtExtraName.Focus()
            Exit Sub
        End If
        If rsPartyExtra.State = ADODB.ObjectStateEnum.adStateClosed Then
            strSql = "SELECT * FROM PartyExtra"
            rsPartyExtra.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic, -1)
        End If
        With rsPartyExtra
            .AddNew()
            .Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
            .Fields("ExtraName").Value = Trim(txtExtraName.Text)
            .Update()
            ' After Update, MoveLast moves to the new row so its RecordID can be read; this takes
            ' the new row to be the last one in the static cursor.
            .MoveLast()
            ListExtra.Items.Add(Trim(txtExtraName.Text))
            ListExtra_1.Items.Add(CLng(.Fields("RecordID").Value))
            ' Selecting the new item raises ListExtra_SelectedIndexChanged. That handler saves,
            ' clears, and then calls SelectExtra and ShowExtra for the new row.
            ListExtra.SelectedIndex = ListExtra.Items.Count - 1
        End With
        ' The flag is cleared only after the row exists, so later focus losses on the name box do
        ' not add more rows.
        mRecipe.m_NewRecord = False
    End Sub

    ''' <summary>
    ''' Saves the row being shown first, then blanks the boxes so that leaving the name box creates
    ''' the new row.
    ''' </summary>
    Private Sub cmdExtraNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExtraNew.Click
        'Make a new Extra
        UpdateExtra()
        ClearExtra()
        mRecipe.m_NewRecord = True
        txtExtraName.Focus()
    End Sub

    ''' <summary>
    ''' Saves the previously shown extra before switching. It keeps ListExtra_1 on the RecordID that
    ''' matches the chosen name before SelectExtra runs.
    ''' </summary>
    Private Sub ListExtra_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListExtra.SelectedIndexChanged
        'Select a Party Extra
        UpdateExtra()
        ClearExtra()
        ListExtra_1.SelectedIndex = ListExtra.SelectedIndex
        If SelectExtra() = True Then ShowExtra()
    End Sub

    Private Sub cmdExtraDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExtraDelete.Click
        On Error Resume Next
        Dim mbStyle, mResponse, mTitle, mMessage
        ' 292 is 4 (Yes/No buttons) + 32 (question icon) + 256 (second button, No, as the
        ' default). In the response, 6 means Yes.
        mbStyle = 292
        mTitle = "DELETE RECORD"
        mMessage = "Do you really want to delete this Miscellaneous Item Record ?"
        mResponse = MsgBox(mMessage, mbStyle, mTitle)
        If mResponse = 6 Then 'Ja
            ' The argument 1 is adAffectCurrent, so only the current row is deleted.
            rsPartyExtra.Delete(1)
            If SelectExtras() = True Then
                ShowListExtra()
                ' Selecting index 0 raises SelectedIndexChanged, which loads the first remaining
                ' extra.
                ListExtra.SelectedIndex = 0
            Else
                ClearExtra()
                ' State 0 means closed, so the list is rebuilt only when the recordset is still
                ' open.
                If rsPartyExtra.State <> 0 Then ShowListExtra()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when there is no address. Otherwise it fills the recipient of the default
    ''' frmEmail instance and shows it.
    ''' </summary>
    Private Sub cmdExtraMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExtraMail.Click
        If Len(txtExtraMail.Text) = 0 Then Exit Sub
        With frmEmail
            .txtSendTo.Text = Trim(txtExtraMail.Text)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Selects each participant in turn and reads the participant boxes for that selection. Any
    ''' exception ends the whole loop and shows Err.Description. Participants before the failure
    ''' have already been mailed, and Msg1 appears only when the loop finishes.
    ''' </summary>
    Private Sub cmdSendInvitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendInvitation.Click
        Dim mySource As String
        Try
            For c = 0 To ListParticipants.Items.Count - 1
                ListParticipants.SelectedIndex = c
                ' A participant without an address gets no mail, but still reaches the sent
                ' marking below.
                If Len(txtParticipantMail.Text) <> 0 Then
                    ' The layout is: greeting and full name, a blank line, the invitation label
                    ' with date and time, the place line, a blank line, the what label and text,
                    ' two blank lines, then the regards label and the sender's name.
                    mySource = rsPartyText.Fields("lblDear").Value & " " & txtParticipantFirstName.Text & " " & txtParticipantLastName.Text & vbNewLine & vbNewLine & _
                    rsPartyText.Fields("lblWeWouldLike").Value & " " & txtPartyDate.Text & "   " & rsPartyText.Fields("lblAt").Value & " " & _
                    txtPartyTime.Text & vbNewLine & rsPartyText.Fields("lblPlace").Value & " " & txtPartyAddress.Text & vbNewLine & vbNewLine & _
                    rsPartyText.Fields("lblWhat").Value & vbNewLine & txtPartyWhat.Text & vbNewLine & vbNewLine & vbNewLine & _
                    rsPartyText.Fields("lblRegards").Value & vbNewLine & rsMyRec.Fields("FirstName").Value & " " & rsMyRec.Fields("LastName").Value & ""

                    If CBool(rsMyRec.Fields("UseOutlook").Value) Then
                        Dim ol, olMailItem
                        ol = CreateObject("Outlook.Application")
                        ' Outlook is late-bound through COM, and item type 0 is a mail item.
                        olMailItem = ol.CreateItem(0)
                        With olMailItem
                            .Subject = txtPartyName.Text
                            .To = txtParticipantMail.Text
                            .HTMLBody = mySource
                            .Send()
                        End With
                    Else 'Not Outlook
                        Dim strMailServer As String
                        ' The user's own SMTP server is used when it is set; otherwise the
                        ' supplier's server is used.
                        If Not IsDBNull(rsMyRec.Fields("SMTPserver").Value) Then
                            strMailServer = rsMyRec.Fields("SMTPserver").Value
                        Else
                            strMailServer = rsSupplier.Fields("SupplierSMTPServer").Value
                        End If
                        Dim mail As New MailMessage()
                        Dim smtp As SmtpClient
                        mail.From = New MailAddress(rsMyRec.Fields("E-MailAdress").Value)
                        mail.To.Add(txtParticipantMail.Text)
                        mail.Subject = txtPartyName.Text
                        mail.Body = mySource
                        ' Only a host is given, so SmtpClient uses its default port.
                        smtp = New SmtpClient(strMailServer)
                        smtp.Send(mail)
                        smtp.Dispose()
                        mail.Dispose()
                    End If
                End If
                ' The party heading is marked as sent and saved once per participant, including
                ' participants who were skipped for having no address.
                chkSend.Checked = True
                With rsPartyHeading
                    .Fields("PartyInvitationSend").Value = True
                    .Update()
                End With
            Next
            MsgBox(rsLanguage.Fields("Msg1").Value)
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Closes and reopens rsPartyParticipants on the selected party, sorted by first and then last
    ''' name. For party 17 the filter reads CLng(PartyCounter) ="17". An empty result makes
    ''' MoveFirst raise an error, so False means either a query failure or no participants.
    ''' </summary>
    Private Function SelectParticipants() As Boolean
        'Select all Party Participants
        Try
            If rsPartyParticipants.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rsPartyParticipants.Close()
            End If
            strSql = "SELECT * FROM PartyParticipants WHERE CLng(PartyCounter) ="
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            strSql = strSql & " ORDER BY ParticipantFirstName, ParticipantLastName"
            rsPartyParticipants.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic, -1)
            rsPartyParticipants.MoveFirst()
            Return (True)
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the party-wide set with the single row whose RecordID is selected in
    ''' ListParticipants_1. It returns False under the same conditions as SelectParticipants.
    ''' </summary>
    Private Function SelectParticipant() As Boolean
        Try
            If rsPartyParticipants.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rsPartyParticipants.Close()
            End If
            strSql = "SELECT * FROM PartyParticipants WHERE CLng(RecordID) ="
            strSql = strSql & Chr(34) & CLng(ListParticipants_1.SelectedItem) & Chr(34)
            rsPartyParticipants.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic, -1)
            rsPartyParticipants.MoveFirst()
            Return (True)
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Each check-box pair is driven by one field: ParticipantMale sets male or female, and
    ''' ParticipantAdult sets adult or under-age. A Null flag makes CBool raise an error that is
    ''' skipped, leaving that pair as it was. First and last name have no "" appended, so a Null
    ''' name leaves its box unchanged.
    ''' </summary>
    Private Sub ShowParticipants()
        'Display Party Participants
        On Error Resume Next
        With rsPartyParticipants
            txtParticipantFirstName.Text = .Fields("ParticipantFirstName").Value
            txtParticipantLastName.Text = .Fields("ParticipantLastName").Value
            txtParticipantAddress1.Text = .Fields("ParticipantAddress1").Value & ""
            txtParticipantAddress2.Text = .Fields("ParticipantAddress2").Value & ""
            txtParticipantZip.Text = .Fields("ParticipantZip").Value & ""
            txtParticipantTown.Text = .Fields("ParticipantTown").Value & ""
            txtParticipantState.Text = .Fields("ParticipantState").Value & ""
            txtParticipantCountry.Text = .Fields("ParticipantCountry").Value & ""
            txtParticipantMail.Text = .Fields("ParticipantMail").Value & ""
            txtParticipantPhone.Text = .Fields("ParticipantPhone").Value & ""
            txtParticipantAttention.Text = .Fields("ParticipantAttention").Value & ""

            If CBool(.Fields("ParticipantMale").Value) = True Then
                chkParticipantMale.Checked = True
                chkParticipantFemale.Checked = False
            Else
                chkParticipantFemale.Checked = True
                chkParticipantMale.Checked = False
            End If

            If CBool(.Fields("ParticipantAdult").Value) = True Then
                chkParticipantAdult.Checked = True
                chkParticipantUnderAge.Checked = False
            Else
                chkParticipantUnderAge.Checked = True
                chkParticipantAdult.Checked = False
            End If

            If CBool(.Fields("ParticipantInvited").Value) = True Then
                chkParticipantInvited.Checked = True
            Else
                chkParticipantInvited.Checked = False
            End If

            If CBool(.Fields("ParticipantAccepted").Value) = True Then
                chkParticipantAccepted.Checked = True
            Else
                chkParticipantAccepted.Checked = False
            End If

            If CBool(.Fields("ParticipantsInvitedPost").Value) = True Then
                chkParticipantsPost.Checked = True
            Else
                chkParticipantsPost.Checked = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' A blank first name saves nothing. The female and minor fields are always written as the
    ''' opposite of the male and adult boxes; the female and under-age boxes are never read.
    ''' </summary>
    Private Sub UpdateParticipants()
        On Error Resume Next
        If Len(txtParticipantFirstName.Text) = 0 Then Exit Sub
        With rsPartyParticipants
            .Fields("ParticipantFirstName").Value = txtParticipantFirstName.Text
            .Fields("ParticipantLastName").Value = txtParticipantLastName.Text
            .Fields("ParticipantAddress1").Value = txtParticipantAddress1.Text
            .Fields("ParticipantAddress2").Value = txtParticipantAddress2.Text
            .Fields("ParticipantMail").Value = txtParticipantMail.Text
            .Fields("ParticipantPhone").Value = txtParticipantPhone.Text
            .Fields("ParticipantAttention").Value = txtParticipantAttention.Text

            .Fields("ParticipantAddress1").Value = txtParticipantAddress1.Text
            .Fields("ParticipantAddress2").Value = txtParticipantAddress2.Text
            .Fields("ParticipantZip").Value = txtParticipantZip.Text
            .Fields("ParticipantTown").Value = txtParticipantTown.Text
            .Fields("ParticipantState").Value = txtParticipantState.Text
            .Fields("ParticipantCountry").Value = txtParticipantCountry.Text
            ' With both sex boxes unchecked, as ClearParticipants leaves them, the participant is
            ' saved as female; in the same way, both age boxes unchecked saves as a minor.
            If chkParticipantMale.Checked = True Then
                .Fields("ParticipantMale").Value = True
                .Fields("ParticipantFemale").Value = False
            Else
                .Fields("ParticipantFemale").Value = True
                .Fields("ParticipantMale").Value = False
            End If
            If chkParticipantAdult.Checked = True Then
                .Fields("ParticipantAdult").Value = True
                .Fields("ParticipantMinor").Value = False
            Else
                .Fields("ParticipantAdult").Value = False
                .Fields("ParticipantMinor").Value = True
            End If
            If chkParticipantInvited.Checked = True Then
                .Fields("ParticipantInvited").Value = True
            Else
                .Fields("ParticipantInvited").Value = False
            End If
            If chkParticipantAccepted.Checked = True Then
                .Fields("ParticipantAccepted").Value = True
            Else
                .Fields("ParticipantAccepted").Value = False
            End If
            If chkParticipantsPost.Checked = True Then
                .Fields("ParticipantsInvitedPost").Value = True
            Else
                .Fields("ParticipantsInvitedPost").Value = False
            End If
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' Unchecks both boxes of each pair, a state ShowParticipants never produces. Because the first
    ''' name is blanked, UpdateParticipants saves nothing until a name is typed.
    ''' </summary>
    Private Sub ClearParticipants()
        txtParticipantFirstName.Text = ""
        txtParticipantLastName.Text = ""
        txtParticipantAddress1.Text = ""
        txtParticipantAddress2.Text = ""
        txtParticipantZip.Text = ""
        txtParticipantTown.Text = ""
        txtParticipantState.Text = ""
        txtParticipantCountry.Text = ""
        txtParticipantMail.Text = ""
        txtParticipantPhone.Text = ""
        txtParticipantAttention.Text = ""
        chkParticipantMale.Checked = False
        chkParticipantFemale.Checked = False
        chkParticipantAdult.Checked = False
        chkParticipantUnderAge.Checked = False
        chkParticipantInvited.Checked = False
        chkParticipantAccepted.Checked = False
        chkParticipantsPost.Checked = False
    End Sub

End Class
