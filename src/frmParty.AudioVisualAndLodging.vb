' Lets the user keep two lists of child records for the party selected in List1_1: audio-visual
' items in table PartyAudioVisual and lodging items in table PartyLodging, read and written
' through the recordsets rsPartyAudioVisual and rsPartyLodging and the SQL text variable strSql.
' Each name list box has a twin list (ListAudioVisual_1, ListLodging_1) holding RecordIDs in the
' same order, so one selected index maps a name to its row. Picking a name saves the edits of the
' previous row, clears the boxes, reopens the recordset on the picked row and fills the boxes. The
' New buttons only set mRecipe.m_NewRecord, and the row is inserted when the name box loses focus.
' Delete removes the current row and rebuilds the list and totals from the reopened party query.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports ADOX
Imports Microsoft.Office.Interop

Partial Public Class frmParty
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Passes the trimmed address to the frmEmail form and shows it; an empty box does nothing.
	''' </summary>
	Private Sub cmdLocationMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLocationMail.Click
		
		If Len(txtLocationLessorMail.Text) = 0 Then Exit Sub
		
		frmEmail.txtSendTo.Text = VB.Trim(txtLocationLessorMail.Text)
		frmEmail.Show()
		
	End Sub
	
	''' <summary>
	''' Reopens rsPartyAudioVisual on every item of the party whose counter is the selected List1_1
	''' entry, sorted by name, ready for ShowListAudioVisual. It returns False when anything throws,
	''' including an empty result.
	''' </summary>
	Private Function SelectAudioVisuals() As Boolean
		
		Try
			' State is non-zero while the recordset is open, and ADO refuses to Open an open
			' recordset, so it is closed first.
			If rsPartyAudioVisual.State Then rsPartyAudioVisual.Close()
			
			strSql = "SELECT * FROM PartyAudioVisual WHERE CLng(PartyCounter) ="
			' The counter is put in double quotes, so a selected item 42 yields WHERE
			' CLng(PartyCounter) ="42".
			strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
			strSql = strSql & " ORDER BY AudioVisualName"
			
			' No connection argument is given, so Open uses the ActiveConnection already set on
			' the recordset.
			rsPartyAudioVisual.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
			
			' On an empty result MoveFirst raises an error, which sends control to the Catch and
			' makes the function return False.
			rsPartyAudioVisual.MoveFirst()
			
			SelectAudioVisuals = True
			
		Catch ex As Exception
			
			Err.Clear()
			SelectAudioVisuals = False
			
		End Try
		
	End Function
	
	''' <summary>
	''' Reopens rsPartyAudioVisual on the single row whose RecordID is the selected entry of
	''' ListAudioVisual_1. That row stays current, so later calls to UpdateAudioVisual and the
	''' delete command act on it.
	''' </summary>
	Private Function SelectAudioVisual() As Boolean
		
		Try
			If rsPartyAudioVisual.State Then rsPartyAudioVisual.Close()
			
			strSql = "SELECT * FROM PartyAudioVisual WHERE CLng(RecordID) ="
			strSql = strSql & Chr(34) & CStr(CLng(ListAudioVisual_1.SelectedItem)) & Chr(34)
			
			rsPartyAudioVisual.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
			
			rsPartyAudioVisual.MoveFirst()
			
			SelectAudioVisual = True
			
		Catch ex As Exception
			
			Err.Clear()
			SelectAudioVisual = False
			
		End Try
		
	End Function
	
	''' <summary>
	''' Copies the current row into the edit boxes. Appending "" turns Null text fields into empty
	''' strings. If any line raises an error, filling stops at that field and the error is cleared,
	''' so later boxes keep the values ClearAudioVisual gave them.
	''' </summary>
	Private Sub ShowAudioVisual()
		
		On Error GoTo ShowAudioVisualError
		
		With rsPartyAudioVisual
			txtAudioVisualName.Text = CStr(.Fields("AudioVisualName").Value & "")
			txtAudioVisualQuantity.Text = CStr(.Fields("AudioVisualQuantity").Value)
			txtAudioVisualCost.Text = Format(.Fields("AudioVisualPrice").Value, "###,##0.00")
			txtAudioVisualCostTot.Text = Format(.Fields("AudioVisualSumPrice").Value, "###,##0.00")
			txtAudioVisualSupplier.Text = CStr(.Fields("AudioVisualSupplier").Value & "")
			txtAudioVisualSupplierMail.Text = CStr(.Fields("AudioVisualSupplierMail").Value & "")
			txtAudioVisualPhone.Text = CStr(.Fields("AudioVisualSupplierPhone").Value & "")
			txtAudioVisualContact.Text = CStr(.Fields("AudioVisualSupplierContact").Value & "")
			' A missing or non-date value leaves the box blank, because every caller clears the
			' boxes before this runs.
			If IsDate(.Fields("AudioVisualArrivalDate").Value) Then
				txtAudioVisualDate.Text = Format(.Fields("AudioVisualArrivalDate").Value, mRecipe.m_strDateFormat)
			End If
			If IsDate(.Fields("AudioVisualArrivalTime").Value) Then
				txtAudioVisualTime.Text = Format(.Fields("AudioVisualArrivalTime").Value, mRecipe.m_strTimeFormat)
			End If
			txtAudioVisualNote.Text = CStr(.Fields("AudioVisualNote").Value & "")
		End With
		
		Exit Sub
		
ShowAudioVisualError: 
		
		Err.Clear()
		
	End Sub
	
	''' <summary>
	''' Writes the edit boxes back into the current row of rsPartyAudioVisual. The empty-name check
	''' means nothing is written after ClearAudioVisual or before a row exists. Numbers go in as the
	''' box text, for example "1,250.00", and the provider converts them.
	''' </summary>
	Private Sub UpdateAudioVisual()
		
		On Error GoTo UpdateAudioVisualError
		
		If Len(txtAudioVisualName.Text) = 0 Then Exit Sub
		
		With rsPartyAudioVisual
			.Fields("AudioVisualName").Value = txtAudioVisualName.Text
			.Fields("AudioVisualQuantity").Value = txtAudioVisualQuantity.Text
			.Fields("AudioVisualPrice").Value = txtAudioVisualCost.Text
			.Fields("AudioVisualSumPrice").Value = txtAudioVisualCostTot.Text
			.Fields("AudioVisualSupplier").Value = txtAudioVisualSupplier.Text
			.Fields("AudioVisualSupplierMail").Value = txtAudioVisualSupplierMail.Text
			.Fields("AudioVisualSupplierPhone").Value = txtAudioVisualPhone.Text
			.Fields("AudioVisualSupplierContact").Value = txtAudioVisualContact.Text
			' Dates and times are stored as text in the formats from mRecipe, so they round-trip
			' through ShowAudioVisual. Invalid entries leave the stored value unchanged.
			If IsDate(txtAudioVisualDate.Text) Then
				.Fields("AudioVisualArrivalDate").Value = Format(CDate(txtAudioVisualDate.Text), mRecipe.m_strDateFormat)
			End If
			If IsDate(txtAudioVisualTime.Text) Then
				.Fields("AudioVisualArrivalTime").Value = Format(CDate(txtAudioVisualTime.Text), mRecipe.m_strTimeFormat)
			End If
			.Fields("AudioVisualNote").Value = txtAudioVisualNote.Text
			.Update()
		End With
		
		Exit Sub
		
UpdateAudioVisualError: 
		' After reporting the failure, Resume clears the error state. CancelUpdate then drops the
		' half-written edits so the recordset does not stay in edit mode, and any error from that
		' call is ignored.
		MsgBox("The audio-visual item could not be saved: " & Err.Description, MsgBoxStyle.Exclamation)
		Resume UpdateAudioVisualCancel
		
UpdateAudioVisualCancel: 
		On Error Resume Next
		rsPartyAudioVisual.CancelUpdate()
		
		Err.Clear()
		
	End Sub
	
	''' <summary>
	''' The numeric boxes get "0" rather than "" so the price-times-quantity calculation still has
	''' numbers to work with.
	''' </summary>
	Private Sub ClearAudioVisual()
		
		txtAudioVisualName.Text = ""
		txtAudioVisualQuantity.Text = CStr(0)
		txtAudioVisualCost.Text = CStr(0)
		txtAudioVisualCostTot.Text = CStr(0)
		txtAudioVisualSupplier.Text = ""
		txtAudioVisualSupplierMail.Text = ""
		txtAudioVisualPhone.Text = ""
		txtAudioVisualContact.Text = ""
		txtAudioVisualDate.Text = ""
		txtAudioVisualTime.Text = ""
		txtAudioVisualNote.Text = ""
		
	End Sub
	
	''' <summary>
	''' Rebuilds both lists in step from the open recordset, so index i in each list refers to the
	''' same row. It also sums AudioVisualSumPrice into both total boxes; rows with 100 and 250.5
	''' show "350.50".
	''' </summary>
	Private Sub ShowListAudioVisual()
		
		Dim LSumCost As Double
		
		On Error GoTo ShowListAudioVisualError
		
		LSumCost = 0
		ListAudioVisual.Items.Clear()
		ListAudioVisual_1.Items.Clear()
		
		With rsPartyAudioVisual
			' Starts from the first row whatever the cursor position. On an empty recordset or a
			' Null price, the error handler leaves the lists as far as they got and the totals
			' unchanged.
			.MoveFirst()
			Do While Not .EOF
				ListAudioVisual.Items.Add(.Fields("AudioVisualName").Value)
				ListAudioVisual_1.Items.Add(CLng(.Fields("RecordID").Value))
				LSumCost = LSumCost + .Fields("AudioVisualSumPrice").Value
				.MoveNext()
			Loop 
		End With
		
		txtAudioVisualSumCost.Text = Format(LSumCost, "###,##0.00")
		txtTotAudio.Text = Format(LSumCost, "###,##0.00")
		
		Exit Sub
		
ShowListAudioVisualError: 
		
		Err.Clear()
		
	End Sub
	
	''' <summary>
	''' The order is required. UpdateAudioVisual must save while the recordset still points at the
	''' previously shown row, before SelectAudioVisual reopens it on the new selection. Setting
	''' SelectedIndex in code also raises this handler.
	''' </summary>
	Private Sub ListAudioVisual_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListAudioVisual.SelectedIndexChanged
		
		UpdateAudioVisual()
		ClearAudioVisual()
		
		ListAudioVisual_1.SelectedIndex = ListAudioVisual.SelectedIndex
		
		If SelectAudioVisual() Then
			ShowAudioVisual()
		End If
		
	End Sub
	
	''' <summary>
	''' In new-record mode this inserts the row once a name is typed. An empty name beeps and keeps
	''' focus in the box. Any error simply leaves the handler.
	''' </summary>
	Private Sub txtAudioVisualName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAudioVisualName.LostFocus
		
		On Error GoTo txtAudioVisualNameError
		
		If mRecipe.m_NewRecord Then
			If Len(txtAudioVisualName.Text) = 0 Then
				Beep()
				txtAudioVisualName.Focus()
				Exit Sub
			End If
			
			' State is read as a string, and "0" means the recordset is closed, so the whole table
			' is opened to receive the new row.
			If UCase(CStr(rsPartyAudioVisual.State)) = "0" Then
				strSql = "SELECT * FROM PartyAudioVisual"
				rsPartyAudioVisual.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
			End If
			
			With rsPartyAudioVisual
				.AddNew()
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("AudioVisualName").Value = VB.Trim(txtAudioVisualName.Text)
				.Update()
				' MoveLast moves to the row just added, so its RecordID can be read into the twin
				' list.
				.MoveLast()
				
				ListAudioVisual.Items.Add(VB.Trim(txtAudioVisualName.Text))
				ListAudioVisual_1.Items.Add(CLng(.Fields("RecordID").Value))
				' Selecting the new entry raises ListAudioVisual_SelectedIndexChanged, which
				' reopens and shows the new row.
				ListAudioVisual.SelectedIndex = ListAudioVisual.Items.Count - 1
			End With
			
			' Clearing the flag stops later focus losses from inserting duplicates. The same flag
			' is shared with the lodging tab.
			mRecipe.m_NewRecord = False
		End If
		
		Exit Sub
		
txtAudioVisualNameError: 
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Saves the shown item, blanks the boxes and enters new-record mode. No row exists until the
	''' name box loses focus with text.
	''' </summary>
	Private Sub cmdAudioVisualNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAudioVisualNew.Click
		
		UpdateAudioVisual()
		ClearAudioVisual()
		
		mRecipe.m_NewRecord = True
		txtAudioVisualName.Focus()
		
	End Sub
	
	''' <summary>
	''' Deletes whichever row rsPartyAudioVisual currently holds, normally the last one selected.
	''' Errors, such as no current row, end the handler silently.
	''' </summary>
	Private Sub cmdAudioVisualDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAudioVisualDelete.Click
		
		On Error GoTo cmdAudioVisualDeleteError
		
		Dim intResult As Object
		Dim strMsg, strTitle As Object
		
		strMsg = "Do you really want to delete this Audio-Visual Item Record ?"
		strTitle = "DELETE RECORD"
		
		intResult = MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, strTitle)
		If intResult = MsgBoxResult.Yes Then
			rsPartyAudioVisual.Delete(AffectEnum.adAffectCurrent)
			' The boxes are cleared before reselecting. The selection handler's UpdateAudioVisual
			' then sees an empty name and does not write blanks into the first remaining row.
			ClearAudioVisual()
			If SelectAudioVisuals() Then
				ShowListAudioVisual()
				ListAudioVisual.SelectedIndex = 0
			Else
				' With no remaining items, the lists are emptied and both totals show "0.00".
				ListAudioVisual.Items.Clear()
				ListAudioVisual_1.Items.Clear()
				txtAudioVisualSumCost.Text = Format(0, "###,##0.00")
				txtTotAudio.Text = Format(0, "###,##0.00")
			End If
		End If
		
		Exit Sub
		
cmdAudioVisualDeleteError: 
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' The text box is hidden and its date picker shown in the same place. The picker's LostFocus
	''' swaps them back.
	''' </summary>
	Private Sub txtAudioVisualDate_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtAudioVisualDate.MouseDown
		
		txtAudioVisualDate.Visible = False
		dpAudioVisualDate.Visible = True
		
	End Sub
	
	Private Sub txtAudioVisualTime_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtAudioVisualTime.MouseDown
		
		txtAudioVisualTime.Visible = False
		dpAudioVisualTime.Visible = True
		
	End Sub
	
	Private Sub dpAudioVisualDate_LostFocus(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles dpAudioVisualDate.LostFocus
		
		' The picker value goes to text and back through CDate so it can be reformatted with the
		' date format from mRecipe.
		txtAudioVisualDate.Text = CStr(dpAudioVisualDate.Value)
		txtAudioVisualDate.Text = Format(CDate(txtAudioVisualDate.Text), mRecipe.m_strDateFormat)
		txtAudioVisualDate.Visible = True
		dpAudioVisualDate.Visible = False
		
	End Sub
	
	Private Sub dpAudioVisualTime_LostFocus(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles dpAudioVisualTime.LostFocus
		
		' Same round trip as for the date, using the time format from mRecipe.
		txtAudioVisualTime.Text = CStr(dpAudioVisualTime.Value)
		txtAudioVisualTime.Text = Format(CDate(txtAudioVisualTime.Text), mRecipe.m_strTimeFormat)
		txtAudioVisualTime.Visible = True
		dpAudioVisualTime.Visible = False
		
	End Sub
	
	''' <summary>
	''' The total is price times quantity, so 12.5 × 4 gives "50.00". Non-numeric input leaves the
	''' total unchanged. Saving stores whatever the total box holds and does not recompute it.
	''' </summary>
	Private Sub cmdCalcAudioVisual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcAudioVisual.Click
		
		On Error GoTo cmdCalcAudioVisualError
		
		txtAudioVisualCostTot.Text = Format(CDbl(txtAudioVisualCost.Text) * CDbl(txtAudioVisualQuantity.Text), "###,##0.00")
		
		Exit Sub
		
cmdCalcAudioVisualError: 
		Exit Sub
		
	End Sub
	
	Private Sub cmdAudioVisualMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAudioVisualMail.Click
		
		If Len(txtAudioVisualSupplierMail.Text) = 0 Then Exit Sub
		
		frmEmail.txtSendTo.Text = VB.Trim(txtAudioVisualSupplierMail.Text)
		frmEmail.Show()
		
	End Sub
	
	''' <summary>
	''' Lodging counterpart of SelectAudioVisuals. It loads the party's lodging rows sorted by name
	''' and returns False on any error, including an empty result.
	''' </summary>
	Private Function SelectLodgings() As Boolean
		
		Try
			If rsPartyLodging.State Then rsPartyLodging.Close()
			
			strSql = "SELECT * FROM PartyLodging WHERE CLng(PartyCounter) ="
			strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
			strSql = strSql & " ORDER BY LodgingName"
			
			rsPartyLodging.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
			
			rsPartyLodging.MoveFirst()
			
			SelectLodgings = True
			
		Catch ex As Exception
			
			Err.Clear()
			SelectLodgings = False
			
		End Try
		
	End Function
	
	''' <summary>
	''' Reopens rsPartyLodging on the row whose RecordID is selected in ListLodging_1, leaving it
	''' current for UpdateLodging and delete.
	''' </summary>
	Private Function SelectLodging() As Boolean
		
		Try
			If rsPartyLodging.State Then rsPartyLodging.Close()
			
			strSql = "SELECT * FROM PartyLodging WHERE CLng(RecordID) ="
			strSql = strSql & Chr(34) & CStr(CLng(ListLodging_1.SelectedItem)) & Chr(34)
			
			rsPartyLodging.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
			
			rsPartyLodging.MoveFirst()
			
			SelectLodging = True
			
		Catch ex As Exception
			
			Err.Clear()
			SelectLodging = False
			
		End Try
		
	End Function
	
	''' <summary>
	''' Fills the lodging boxes from the current row. Errors stop filling and are cleared. Unlike
	''' the other text fields, LodgingName has no "" guard, so a Null name ends filling at the first
	''' box.
	''' </summary>
	Private Sub ShowLodging()
		
		On Error GoTo ShowLodgingError
		
		With rsPartyLodging
			txtLodgingName.Text = CStr(.Fields("LodgingName").Value)
			txtLodgingAddress.Text = CStr(.Fields("LodgingAddress").Value & "")
			txtLodgingMail.Text = CStr(.Fields("LodgingMail").Value & "")
			txtLodgingPhone.Text = CStr(.Fields("LodgingPhone").Value & "")
			txtLodgingContact.Text = CStr(.Fields("LodgingContact").Value & "")
			txtLodgingNumber.Text = CStr(.Fields("LodgingNumber").Value)
			txtLodgingPrice.Text = Format(.Fields("LodgingAPrice").Value, "###,##0.00")
			txtLodgingPriceTot.Text = Format(.Fields("LodgingSumPrice").Value, "###,##0.00")
			txtLodgingNights.Text = CStr(.Fields("LodgingNights").Value)
			txtLodgingWho.Text = CStr(.Fields("LodgingWho").Value & "")
			txtLodgingNote.Text = CStr(.Fields("LodgingNote").Value & "")
			If IsDate(.Fields("LodgingFromDate").Value) Then
				txtLodgingFromDate.Text = Format(.Fields("LodgingFromDate").Value, mRecipe.m_strDateFormat)
			End If
			If IsDate(.Fields("LodgingToDate").Value) Then
				txtLodgingToDate.Text = Format(.Fields("LodgingToDate").Value, mRecipe.m_strDateFormat)
			End If
		End With
		
		Exit Sub
		
ShowLodgingError: 
		
		Err.Clear()
		
	End Sub
	
	''' <summary>
	''' Writes the lodging boxes back to the current row, skipping when the name is empty.
	''' LodgingSumPrice is stored from its box as typed and is not derived from the price or number
	''' of nights here.
	''' </summary>
	Private Sub UpdateLodging()
		
		On Error GoTo UpdateLodgingError
		
		If Len(txtLodgingName.Text) = 0 Then Exit Sub
		
		With rsPartyLodging
			.Fields("LodgingName").Value = txtLodgingName.Text
			.Fields("LodgingAddress").Value = txtLodgingAddress.Text
			.Fields("LodgingMail").Value = txtLodgingMail.Text
			.Fields("LodgingPhone").Value = txtLodgingPhone.Text
			.Fields("LodgingContact").Value = txtLodgingContact.Text
			.Fields("LodgingNumber").Value = txtLodgingNumber.Text
			.Fields("LodgingAPrice").Value = txtLodgingPrice.Text
			.Fields("LodgingNights").Value = txtLodgingNights.Text
			.Fields("LodgingSumPrice").Value = txtLodgingPriceTot.Text
			.Fields("LodgingWho").Value = txtLodgingWho.Text
			.Fields("LodgingNote").Value = txtLodgingNote.Text
			If IsDate(txtLodgingFromDate.Text) Then
				.Fields("LodgingFromDate").Value = Format(CDate(txtLodgingFromDate.Text), mRecipe.m_strDateFormat)
			End If
			If IsDate(txtLodgingToDate.Text) Then
				.Fields("LodgingToDate").Value = Format(CDate(txtLodgingToDate.Text), mRecipe.m_strDateFormat)
			End If
			.Update()
		End With
		
		Exit Sub
		
UpdateLodgingError: 
		' On failure, reports it and then cancels the pending edits, as UpdateAudioVisual does.
		MsgBox("The lodging item could not be saved: " & Err.Description, MsgBoxStyle.Exclamation)
		Resume UpdateLodgingCancel
		
UpdateLodgingCancel: 
		On Error Resume Next
		rsPartyLodging.CancelUpdate()
		
		Err.Clear()
		
	End Sub
	
	''' <summary>
	''' Resets every lodging box, with numeric ones set to "0".
	''' </summary>
	Private Sub ClearLodging()
		
		txtLodgingName.Text = ""
		txtLodgingAddress.Text = ""
		txtLodgingMail.Text = ""
		txtLodgingPhone.Text = ""
		txtLodgingContact.Text = ""
		txtLodgingNumber.Text = CStr(0)
		txtLodgingPrice.Text = CStr(0)
		txtLodgingNights.Text = CStr(0)
		txtLodgingPriceTot.Text = CStr(0)
		txtLodgingWho.Text = ""
		txtLodgingNote.Text = ""
		txtLodgingFromDate.Text = ""
		txtLodgingToDate.Text = ""
		
	End Sub
	
	''' <summary>
	''' Rebuilds the lodging name and RecordID lists in step and sums LodgingSumPrice into both
	''' total boxes.
	''' </summary>
	Private Sub ShowListLodging()
		
		Dim LSumCost As Double
		
		On Error GoTo ShowListLodgingError
		
		LSumCost = 0
		ListLodging.Items.Clear()
		ListLodging_1.Items.Clear()
		
		With rsPartyLodging
			.MoveFirst()
			Do While Not .EOF
				ListLodging.Items.Add(.Fields("LodgingName").Value)
				ListLodging_1.Items.Add(CLng(.Fields("RecordID").Value))
				LSumCost = LSumCost + .Fields("LodgingSumPrice").Value
				.MoveNext()
			Loop 
		End With
		
		txtLodgingSumCost.Text = Format(LSumCost, "###,##0.00")
		txtTotLodging.Text = Format(LSumCost, "###,##0.00")
		
		Exit Sub
		
ShowListLodgingError: 
		
		Err.Clear()
		
	End Sub
	
	''' <summary>
	''' Saves the previously shown lodging row before SelectLodging moves the recordset to the newly
	''' selected one.
	''' </summary>
	Private Sub ListLodging_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListLodging.SelectedIndexChanged
		
		UpdateLodging()
		ClearLodging()
		
		ListLodging_1.SelectedIndex = ListLodging.SelectedIndex
		
		If SelectLodging() Then
			ShowLodging()
		End If
		
	End Sub
	
	''' <summary>
	''' Inserts a lodging row for the current party when a name is entered in new-record mode, then
	''' selects it in the list.
	''' </summary>
	Private Sub txtLodgingName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLodgingName.LostFocus
		
		On Error GoTo txtLodgingNameError
		
		If mRecipe.m_NewRecord Then
			If Len(txtLodgingName.Text) = 0 Then
				Beep()
				txtLodgingName.Focus()
				Exit Sub
			End If
			
			If UCase(CStr(rsPartyLodging.State)) = "0" Then
				strSql = "SELECT * FROM PartyLodging"
				rsPartyLodging.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
			End If
			
			With rsPartyLodging
				.AddNew()
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("LodgingName").Value = VB.Trim(txtLodgingName.Text)
				.Update()
				.MoveLast()
				
				ListLodging.Items.Add(VB.Trim(txtLodgingName.Text))
				ListLodging_1.Items.Add(CLng(.Fields("RecordID").Value))
				ListLodging.SelectedIndex = ListLodging.Items.Count - 1
			End With
			
			' This is set after the selection above has already reloaded the row, so ShowLodging
			' cannot overwrite it. The value reaches the table on the next UpdateLodging.
			txtLodgingNights.Text = CStr(1)
			mRecipe.m_NewRecord = False
		End If
		
		Exit Sub
		
txtLodgingNameError: 
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Saves, clears and enters new-record mode. The lodging row is only created by the name box's
	''' LostFocus.
	''' </summary>
	Private Sub cmdLodgingNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLodgingNew.Click
		
		UpdateLodging()
		ClearLodging()
		
		mRecipe.m_NewRecord = True
		txtLodgingName.Focus()
		
	End Sub
	
	''' <summary>
	''' Deletes the current lodging row, then reloads the list and selects the first item, or
	''' empties the lists and zeroes the totals.
	''' </summary>
	Private Sub cmdLodgingDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLodgingDelete.Click
		
		On Error GoTo cmdLodgingDeleteError
		
		Dim intResult As Object
		Dim strMsg, strTitle As Object
		
		strMsg = "Do you really want to delete this Lodging Item Record ?"
		strTitle = "DELETE RECORD"
		
		intResult = MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, strTitle)
		If intResult = MsgBoxResult.Yes Then
			rsPartyLodging.Delete(AffectEnum.adAffectCurrent)
			' Clearing first makes the reselection's UpdateLodging skip, so the first remaining
			' row is not overwritten with blanks.
			ClearLodging()
			If SelectLodgings() Then
				ShowListLodging()
				ListLodging.SelectedIndex = 0
			Else
				ListLodging.Items.Clear()
				ListLodging_1.Items.Clear()
				txtLodgingSumCost.Text = Format(0, "###,##0.00")
				txtTotLodging.Text = Format(0, "###,##0.00")
			End If
		End If
		
		Exit Sub
		
cmdLodgingDeleteError: 
		Exit Sub
		
	End Sub
	
	''' <summary>
	''' Sends the trimmed lodging address to frmEmail; an empty box does nothing.
	''' </summary>
	Private Sub cmdLodgingMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLodgingMail.Click
		
		If Len(txtLodgingMail.Text) = 0 Then Exit Sub
		
		frmEmail.txtSendTo.Text = VB.Trim(txtLodgingMail.Text)
		frmEmail.Show()
		
	End Sub
End Class
