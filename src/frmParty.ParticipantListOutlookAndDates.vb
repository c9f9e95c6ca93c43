' Manages the party form's participant list, its to-do dates and its date and time entry, working
' on the ADO recordsets rsPartyParticipants and rsPartyToDo. Participant names and their RecordIDs
' sit in two list boxes whose indexes line up, and to-dos use three such boxes. The shared flag
' m_NewRecord switches the name and to-do LostFocus handlers into new-record entry, and the two
' insert paths clear it only after a successful Update. Date and time text boxes swap with hidden
' pickers on mouse down and take back the formatted value when the picker closes or loses focus. A
' to-do can also be saved as an Outlook appointment.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

#Region "Party Module"

	''' <summary>
	''' Rebuilds both participant lists from rsPartyParticipants, starting at its first row, and
	''' counts adults and children from ParticipantAdult as it goes. Item n of ListParticipants is
	''' the name whose RecordID is item n of ListParticipants_1, and the selection handler relies on
	''' that. For example, rows Ann (adult), Ben (child) and Cleo (adult) give 2 adults and 1 child.
	''' </summary>
	Private Sub LoadListParticipants()
		Dim lngNumberAdults As Long
		Dim lngNumberChildren As Long
        Dim dblTotCatering As Double

        lngNumberAdults = 0
        lngNumberChildren = 0
        dblTotCatering = 0


		' Both lists are cleared together so their indexes stay aligned.
		ListParticipants.Items.Clear()
		ListParticipants_1.Items.Clear()

        With rsPartyParticipants
            .MoveFirst()
            Do While Not .EOF
                ListParticipants.Items.Add(.Fields("ParticipantFirstName").Value & " " & .Fields("ParticipantLastName").Value)
                ListParticipants_1.Items.Add(CLng(.Fields("RecordID").Value))
                If CBool(.Fields("ParticipantAdult").Value) Then
                    lngNumberAdults = lngNumberAdults + 1
                Else
                    lngNumberChildren = lngNumberChildren + 1
                End If
                .MoveNext()
            Loop
        End With


		' With Option Strict Off, the Long counts go straight into Text.
		txtNumberAdults.Text = lngNumberAdults
		txtNumberChildren.Text = lngNumberChildren
		' The counts are read back from the two text boxes set just above, so those assignments
		' must come first. Each per-head value is multiplied by the adult count or the child
		' count. For example, food 10 and child food 5 with 3 adults and 2 children gives 40
		' before the other items. Format "###,##0.00" turns 1234.5 into "1,234.50".
		' A party that is not catered keeps the food, beverage and drinks sums here.
		If chkCatering.Checked Then txtTotCatering.Text = Format(txtValueFood.Text * CInt(txtNumberAdults.Text) + txtValueFoodChild.Text * CInt(txtNumberChildren.Text) + txtValueBeverage.Text * CInt(txtNumberAdults.Text) + txtValueBeverageChild.Text * CInt(txtNumberChildren.Text) + txtValueCutlery.Text * CInt(txtNumberAdults.Text) + txtValueCutleryChild.Text * CInt(txtNumberChildren.Text) + txtValuePlates.Text * CInt(txtNumberAdults.Text) + txtValuePlatesChild.Text * CInt(txtNumberChildren.Text) + txtValueMiscellaneous.Text * CInt(txtNumberAdults.Text) + txtValueMiscellaneousChild.Text * CInt(txtNumberChildren.Text), "###,##0.00")

	End Sub

	''' <summary>
	''' Runs UpdateParticipants and ClearParticipants on the current entry first, then raises
	''' m_NewRecord so that leaving the name boxes creates the new row.
	''' </summary>
	Private Sub cmdParticipantNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdParticipantNew.Click

		UpdateParticipants()
		ClearParticipants()

		m_NewRecord = True

		txtParticipantFirstName.Focus()


	End Sub


	Private Sub txtParticipantFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParticipantFirstName.LostFocus

		' While a new record is being entered, an empty first name pulls focus back, and otherwise
		' focus moves on to the last name.
		If m_NewRecord Then
			If Len(txtParticipantFirstName.Text) = 0 Then
				txtParticipantFirstName.Focus()
			Else
				txtParticipantLastName.Focus()
			End If
		End If
	End Sub

	Private Sub txtParticipantLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParticipantLastName.LostFocus

        On Error Resume Next

		If m_NewRecord Then
			If Len(txtParticipantLastName.Text) = 0 Then
				Beep()
				txtParticipantLastName.Focus()
			Else
                ' When the shared recordset is closed, the whole PartyParticipants table is opened
                ' with a static cursor and pessimistic locking before a row is added.
                If rsPartyParticipants.State = ObjectStateEnum.adStateClosed Then
                    strSql = "SELECT * FROM PartyParticipants"
                    rsPartyParticipants.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                End If


				With rsPartyParticipants
					.AddNew()
					' The new row belongs to the party whose ID is selected in List1_1.
					.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
					.Fields("ParticipantFirstName").Value = Trim(txtParticipantFirstName.Text)
					.Fields("ParticipantLastName").Value = Trim(txtParticipantLastName.Text)

					.Update()
					' A failed insert lists nothing and keeps the flag set, so no other row's ID is listed.
					If Err.Number <> 0 Then Exit Sub
					' MoveLast reaches the inserted row so that its RecordID can be read for the
					' ID list.
					.MoveLast()

					ListParticipants.Items.Add(Trim(txtParticipantFirstName.Text) & " " & Trim(txtParticipantLastName.Text))

					ListParticipants_1.Items.Add(CLng(.Fields("RecordID").Value))

					' Selecting the new entry fires ListParticipants_SelectedIndexChanged while
					' m_NewRecord is still set; the flag is cleared only afterwards.
					ListParticipants.SelectedIndex = ListParticipants.Items.Count - 1

				End With
				m_NewRecord = False
			End If
		End If


	End Sub

	''' <summary>
	''' Saves and clears the fields, then moves the ID list to the same index before
	''' SelectParticipant runs. ShowParticipants fills the fields only when that call returns True.
	''' </summary>
	Private Sub ListParticipants_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListParticipants.SelectedIndexChanged

		UpdateParticipants()
		ClearParticipants()

		ListParticipants_1.SelectedIndex = ListParticipants.SelectedIndex

		If SelectParticipant() Then
			Call ShowParticipants()
		End If


	End Sub

	Private Sub cmdParticipantDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdParticipantDelete.Click

        On Error Resume Next

		Dim DelParticipant As Object
		Dim Msg, Ans, Response

		' MsgBox gets the prompt, the style value and the title in that order, and only the Yes
		' reply goes on to delete.
		Msg = 292
		Ans = "DELETE RECORD"
		DelParticipant = "Do you really want to delete this Participant Record ?"

		Response = MsgBox(DelParticipant, Msg, Ans)

		If Response = 6 Then    ' User chose Yes.

			' Deletes the recordset's current row, and SelectParticipants then decides how the
			' form is refilled.
			rsPartyParticipants.Delete()

			' On True the list is rebuilt and its first entry selected, which fires the selection
			' handler. Otherwise the fields are cleared, and the list is rebuilt only if the
			' recordset is not closed (ADO state 0).
			If SelectParticipants() Then
				LoadListParticipants()
				ListParticipants.SelectedIndex = 0
			Else
				ClearParticipants()
				If rsPartyParticipants.State <> 0 Then LoadListParticipants()
			End If
		End If

	End Sub

	''' <summary>
	''' Each pair of check boxes acts like a pair of option buttons: checking one unchecks the
	''' other, and unchecking one leaves the other as it is. The other box's handler then sees
	''' itself unchecked and does nothing, so the events do not loop.
	''' </summary>
	Private Sub chkParticipantMale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParticipantMale.CheckedChanged

		If chkParticipantMale.Checked Then
			chkParticipantMale.Checked = True
			chkParticipantFemale.Checked = False
		End If
	End Sub


	Private Sub chkParticipantAdult_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParticipantAdult.CheckedChanged

		If chkParticipantAdult.Checked Then
			chkParticipantAdult.Checked = True
			chkParticipantUnderAge.Checked = False
		End If
	End Sub

	Private Sub chkParticipantFemale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParticipantFemale.CheckedChanged

		If chkParticipantFemale.Checked Then
			chkParticipantMale.Checked = False
			chkParticipantFemale.Checked = True
		End If
	End Sub

	Private Sub chkParticipantUnderAge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParticipantUnderAge.CheckedChanged

		If chkParticipantUnderAge.Checked Then
			chkParticipantAdult.Checked = False
			chkParticipantUnderAge.Checked = True
		End If
	End Sub

	''' <summary>
	''' Sets every cost total, the grand total, the participant count and the price per participant
	''' to zero.
	''' </summary>
	Private Sub ClearSumTotal()


		txtTotAttire.Text = 0
		txtTotCatering.Text = 0
		txtTotBaker.Text = 0
		txtTotDecorations.Text = 0
		txtTotEntertainment.Text = 0
		txtTotPremises.Text = 0
		txtTotAudio.Text = 0
		txtTotLodging.Text = 0
		txtTotSecurity.Text = 0
		txtTotTransport.Text = 0
		txtTotVideo.Text = 0
		txtTotGifts.Text = 0
		txtTotPromotional.Text = 0
		txtTotVaste.Text = 0
		txtTotExtra.Text = 0
		TxtTotAll.Text = 0

		txtParticipants.Text = 0
		txtPriceAParticipant.Text = 0

	End Sub

	''' <summary>
	''' Fills the print form's default instance from the current rsPartyHeading row and shows it.
	''' Nothing happens while the party name is empty.
	''' </summary>
	Private Sub cmdPartyPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPartyPrint.Click

        On Error Resume Next

		Dim PrintParty As frmPrintParty

		If Len(txtPartyName.Text) = 0 Then Exit Sub

        PrintParty = frmPrintParty

		With PrintParty
			.txtPartyID.Text = CLng(rsPartyHeading.Fields("PartyCounter").Value)
			.txtParticipantsAdult.Text = CLng(rsPartyHeading.Fields("PartyNoAdults").Value)
			.txtParticipantsChild.Text = CLng(rsPartyHeading.Fields("PartyChildren").Value)
			.GroupBox4.Text = txtPartyName.Text

			' A catered party leaves chkSelectFoods unchecked, and one without catering has it
			' checked.
			If rsPartyHeading.Fields("PartyCatering").Value Then
				.chkSelectFoods.Checked = False
			Else
				.chkSelectFoods.Checked = True
			End If

			.Show()

		End With


	End Sub

	''' <summary>
	''' Clicking a date text box hides it and shows its picker, and the picker's LostFocus handler
	''' swaps them back.
	''' </summary>
	Private Sub txtEntertainmentDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEntertainmentDate.MouseDown

		txtEntertainmentDate.Visible = False
		dpEntertainmentDate.Visible = True

	End Sub

	Private Sub dpEntertainmentDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpEntertainmentDate.LostFocus

		' The picker value is first written as text, then parsed with CDate and rewritten in
		' m_strDateFormat before the text box is shown again.
		txtEntertainmentDate.Text = dpEntertainmentDate.Value
		txtEntertainmentDate.Text = Format(CDate(txtEntertainmentDate.Text), m_strDateFormat)
		txtEntertainmentDate.Visible = True
		dpEntertainmentDate.Visible = False

	End Sub

	Private Sub txtLodgingFromDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLodgingFromDate.MouseDown

		txtLodgingFromDate.Visible = False
		dpLodgingFromDate.Visible = True


	End Sub

	Private Sub txtLodgingToDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLodgingToDate.MouseDown

		txtLodgingToDate.Visible = False
		dpLodgingToDate.Visible = True

	End Sub

	Private Sub dpLodgingFromDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpLodgingFromDate.LostFocus

		txtLodgingFromDate.Text = dpLodgingFromDate.Value
		txtLodgingFromDate.Text = Format(CDate(txtLodgingFromDate.Text), m_strDateFormat)
		txtLodgingFromDate.Visible = True
		dpLodgingFromDate.Visible = False

	End Sub

	Private Sub dpLodgingToDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpLodgingToDate.LostFocus

		txtLodgingToDate.Text = dpLodgingToDate.Value
		txtLodgingToDate.Text = Format(CDate(txtLodgingToDate.Text), m_strDateFormat)
		txtLodgingToDate.Visible = True
		dpLodgingToDate.Visible = False

	End Sub

	Private Sub cmdTransferToOutlook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTransferToOutlook.Click

        Dim olApp As Outlook.Application
        Dim olNs As Outlook.NameSpace
        Dim olAppt As Outlook.AppointmentItem

        ' chkTransToOutlook records an earlier transfer. It is set only after a successful Save,
        ' so a failed transfer can be tried again.
        If chkTransToOutlook.Checked() = True Then
            MsgBox("This To-Do Item has been transfered to Outlook on a former session !!")
            Exit Sub
        End If

        Try
            ' Start Outlook application.
            olApp = New Outlook.Application

            ' Get a reference to MAPI namespace.
            olNs = olApp.GetNamespace("mapi")

            ' Logs on to the named MAPI profile with an empty password, without showing a dialog
            ' and in a new session.
            olNs.Logon("YourValidProfile", "", False, True)

            ' Create new AppointmentItem.
            olAppt = olApp.CreateItem(Outlook.OlItemType.olAppointmentItem)

            ' Set Subject and Body.
            olAppt.Subject = txtToDoName.Text
            olAppt.Body = txtWhatToTo.Text
			' Start and End are set to the same moment, which gives a zero-length appointment.
			' With a time such as 2:30 PM it starts then on the to-do date; when the time box
			' holds no valid time, it starts at 9:00 AM on that date.
			If IsDate(txtTimeToDo.Text) Then
				olAppt.Start = System.Convert.ToDateTime(CDate(txtDateToDo.Text) & " " & CDate(txtTimeToDo.Text))
				olAppt.End = System.Convert.ToDateTime(CDate(txtDateToDo.Text) & " " & CDate(txtTimeToDo.Text))
			Else
				olAppt.Start = System.Convert.ToDateTime(CDate(txtDateToDo.Text) & " 9:00:00 AM")
				olAppt.End = System.Convert.ToDateTime(CDate(txtDateToDo.Text) & " 9:00:00 AM")
			End If

            ' A reminder is due five minutes before the start.
            olAppt.ReminderSet = True
            olAppt.ReminderMinutesBeforeStart = 5
            olAppt.IsOnlineMeeting = False

            olAppt.Save()

            chkTransToOutlook.Checked = True

            olApp = Nothing
            olNs = Nothing
            olAppt = Nothing
            MsgBox("This To-Do Item is successfully transfered to Outlook!")
        Catch
            ' Any failure from starting Outlook through Save lands here; the message is shown and
            ' the check box stays unchecked.
            MsgBox(Err.Description)
            Err.Clear()
        End Try


	End Sub

	Private Sub txtTimeToDo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTimeToDo.MouseDown


		txtTimeToDo.Visible = False
		dpTimeToDo.Visible = True


	End Sub

	Private Sub dpDateToDo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpDateToDo.LostFocus

        ' On Error Resume Next lets the formatting and the insert continue past errors; only the
        ' Update result is checked.
        On Error Resume Next

		txtDateToDo.Text = dpDateToDo.Value
		txtDateToDo.Text = Format(CDate(txtDateToDo.Text), m_strDateFormat)
		dpDateToDo.Visible = False
		txtDateToDo.Visible = True

		' In new-record mode the date creates the to-do row for the selected party. Only
		' PartyCounter and DateToDo are written, and the name from txtToDoName goes only into
		' ListToDo2.
		If m_NewRecord Then

			With rsPartyToDo
				.AddNew()
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("DateToDo").Value = txtDateToDo.Text
				.Update()
				' A failed insert lists nothing and keeps the flag set, so no other row's ID is listed.
				If Err.Number <> 0 Then Exit Sub
				.MoveLast()

				ListToDo.Items.Add(txtDateToDo.Text)

				' ListToDo, ListToDo_1 and ListToDo2 receive the date, the RecordID and the name
				' at the same index.
				ListToDo_1.Items.Add(CLng(.Fields("RecordID").Value))
				ListToDo2.Items.Add(txtToDoName.Text)

				ListToDo.SelectedIndex = ListToDo.Items.Count - 1

			End With
			m_NewRecord = False

		End If


	End Sub

	Private Sub txtToDoName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToDoName.LostFocus

		If m_NewRecord Then
			' Leaving the name box with text in it moves focus on to the date box.
			If Len(txtToDoName.Text) = 0 Then
				txtToDoName.Focus()
			Else
				txtDateToDo.Focus()
			End If
		End If

	End Sub

	Private Sub dpTimeToDo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpTimeToDo.LostFocus

		txtTimeToDo.Text = dpTimeToDo.Value
		' The time picker's value is written in m_strTimeFormat rather than the date format.
		txtTimeToDo.Text = Format(CDate(txtTimeToDo.Text), m_strTimeFormat)
		txtTimeToDo.Visible = True
		dpTimeToDo.Visible = False

	End Sub

	Private Sub txtAnswerBack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAnswerBack.MouseDown

		txtAnswerBack.Visible = False
		dpAnswerBack.Visible = True

	End Sub

	''' <summary>
	''' Bound to both CloseUp and LostFocus, so it can run twice; each run rebuilds the text from
	''' the picker value and gives the same result.
	''' </summary>
	Private Sub dpAnswerBack_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpAnswerBack.CloseUp, dpAnswerBack.LostFocus

		txtAnswerBack.Text = dpAnswerBack.Value
		txtAnswerBack.Text = Format(CDate(txtAnswerBack.Text), m_strDateFormat)
		dpAnswerBack.Visible = False
		txtAnswerBack.Visible = True

	End Sub
	#End Region

End Class
