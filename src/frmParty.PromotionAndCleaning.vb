' Drives the promotion and cleaning sections of the party form, plus record selection for extras.
' Each section has an ADODB recordset and two list boxes: a visible list of names and a parallel
' list that holds each row's RecordID at the same index. Selecting a list entry runs these steps
' in order: write the edited boxes back with the Update routine, blank the boxes, move the
' parallel list to the same index, reselect that one record, and show it. Adding a record takes
' two steps: the New button sets mRecipe.m_NewRecord, and leaving the name box with text inserts
' the row. Date and time boxes swap with picker controls on mouse-down and take the picker's value
' back when the picker loses focus.
Option Strict Off
Option Explicit On

Partial Public Class frmParty
	Inherits System.Windows.Forms.Form
	
	' Promotional Methods, Properties, ...
	Private Sub ShowPromotion()
		' Errors are skipped field by field, so a field that fails to load leaves its box as it
		' was; the selection handler calls ClearPromotion first, so such a box shows blank rather
		' than a previous record's value.
		On Error Resume Next
		
		With rsPartyPromotional
			txtPromotionalName.Text = .Fields("PromotionalName").Value
			' Appending & "" turns a Null field into an empty string; the name above has no such
			' guard, so a Null name raises an error that is skipped and leaves txtPromotionalName
			' unchanged.
			txtPromotionalDescription.Text = .Fields("PromotionalDescription").Value & ""
			txtPromotionalSupplier.Text = .Fields("PromotionalSupplier").Value & ""
			txtPromotionalMail.Text = .Fields("PromotionalMail").Value & ""
			txtPromotionalPhone.Text = .Fields("PromotionalPhone").Value & ""
			txtPromotionalContact.Text = .Fields("PromotionalContact").Value & ""
			
			' A price of 1234.5 shows as 1,234.50 in a culture that groups with commas, and 0.5
			' shows as 0.50 because of the 0 before the decimal point.
			txtPromotionalPrice.Text = Format(.Fields("PromotionalPrice").Value, "###,##0.00")
			
			' A date or time is shown only when IsDate accepts the stored value; otherwise the box
			' keeps the blank left by ClearPromotion.
			If IsDate(.Fields("PromotionalFromDate").Value) Then
				txtPromotionalFromDate.Text = Format(.Fields("PromotionalFromDate").Value, mRecipe.m_strDateFormat)
			End If
			If IsDate(.Fields("PromotionalFromTime").Value) Then
				txtPromotionalFromTime.Text = Format(.Fields("PromotionalFromTime").Value, mRecipe.m_strTimeFormat)
			End If
			
			If IsDate(.Fields("PromotionalToDate").Value) Then
				txtPromotionalToDate.Text = Format(.Fields("PromotionalToDate").Value, mRecipe.m_strDateFormat)
			End If
			If IsDate(.Fields("PromotionalToTime").Value) Then
				txtPromotionalToTime.Text = Format(.Fields("PromotionalToTime").Value, mRecipe.m_strTimeFormat)
			End If
			
		End With
		
	End Sub
	Private Sub UpdatePromotion()
		On Error Resume Next
		
		' An empty name is treated as no record being edited, so nothing is written and the
		' current row is left as it was.
		If Len(txtPromotionalName.Text) = 0 Then
			Exit Sub
		End If
		
		With rsPartyPromotional
			.Fields("PromotionalName").Value = txtPromotionalName.Text
			.Fields("PromotionalDescription").Value = txtPromotionalDescription.Text
			.Fields("PromotionalSupplier").Value = txtPromotionalSupplier.Text
			.Fields("PromotionalMail").Value = txtPromotionalMail.Text
			.Fields("PromotionalPhone").Value = txtPromotionalPhone.Text
			.Fields("PromotionalContact").Value = txtPromotionalContact.Text
			' The price is assigned as raw text for the provider to convert; if that fails, the
			' error is skipped and the remaining fields are still set.
			.Fields("PromotionalPrice").Value = txtPromotionalPrice.Text
			
			' Dates and times are stored as text in mRecipe.m_strDateFormat or m_strTimeFormat; an
			' entry that IsDate rejects leaves the stored value unchanged rather than clearing it.
			If IsDate(txtPromotionalFromDate.Text) Then
				.Fields("PromotionalFromDate").Value = Format(CDate(txtPromotionalFromDate.Text), mRecipe.m_strDateFormat)
			End If
			If IsDate(txtPromotionalFromTime.Text) Then
				.Fields("PromotionalFromTime").Value = Format(CDate(txtPromotionalFromTime.Text), mRecipe.m_strTimeFormat)
			End If
			
			If IsDate(txtPromotionalToDate.Text) Then
				.Fields("PromotionalToDate").Value = Format(CDate(txtPromotionalToDate.Text), mRecipe.m_strDateFormat)
			End If
			If IsDate(txtPromotionalToTime.Text) Then
				.Fields("PromotionalToTime").Value = Format(CDate(txtPromotionalToTime.Text), mRecipe.m_strTimeFormat)
			End If
			
			' Update commits all the field changes above to the current row of rsPartyPromotional.
			.Update()
		End With
		
	End Sub
	Private Sub ClearPromotion()
		
		txtPromotionalName.Text = ""
		txtPromotionalDescription.Text = ""
		txtPromotionalSupplier.Text = ""
		txtPromotionalMail.Text = ""
		txtPromotionalPhone.Text = ""
		txtPromotionalContact.Text = ""
		txtPromotionalPrice.Text = ""
		
		txtPromotionalFromDate.Text = ""
		txtPromotionalFromTime.Text = ""
		txtPromotionalToDate.Text = ""
		txtPromotionalToTime.Text = ""
		
	End Sub
	''' <summary>
	''' Rebuilds both promotion lists from every row and totals the prices; the lists are filled in
	''' lockstep, so index i in ListPromotional names the row whose RecordID is at index i in
	''' ListPromotional_1.
	''' </summary>
	Private Sub ShowListPromotion()
		On Error Resume Next
		
		Dim dblCost As Double = 0
		
		ListPromotional.Items.Clear()
		ListPromotional_1.Items.Clear()
		
		With rsPartyPromotional
			
			' The scan starts at the first row because earlier edits can leave the cursor on any
			' row.
			.MoveFirst()
			
			Do While Not .EOF
				ListPromotional.Items.Add(.Fields("PromotionalName").Value)
				
				ListPromotional_1.Items.Add(CLng(.Fields("RecordID").Value))
				
				
				' Rows priced 10, 2.5 and 7.25 give a dblCost of 19.75, which appears as 19.75 in
				' both total boxes.
				dblCost = dblCost + .Fields("PromotionalPrice").Value
				
				.MoveNext()
			Loop 
		End With
		
		txtPromotionalSumCost.Text = Format(dblCost, "###,##0.00")
		txtTotPromotional.Text = Format(dblCost, "###,##0.00")
		
	End Sub
	Private Sub ListPromotional_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListPromotional.SelectedIndexChanged
		
		' The old row is saved while rsPartyPromotional still points at it, and only then are the
		' boxes blanked; reversing these two steps would make UpdatePromotion see an empty name
		' and save nothing.
		UpdatePromotion()
		ClearPromotion()
		
		' The RecordID list is moved to the same index before SelectPromotion is called; the
		' record is shown only when that call returns True.
		ListPromotional_1.SelectedIndex = ListPromotional.SelectedIndex
		If SelectPromotion() Then
			ShowPromotion()
		End If
		
	End Sub
	Private Sub txtPromotionalName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPromotionalName.LostFocus
		On Error Resume Next
		
		' Inserts a promotion only while mRecipe.m_NewRecord is set. An empty name beeps and puts
		' the focus back on the box.
		If mRecipe.m_NewRecord Then
			
			If Len(txtPromotionalName.Text) = 0 Then
				Beep()
				txtPromotionalName.Focus()
			Else
				
				
				' State 0 means the recordset is closed, so it is opened on the whole table to
				' give AddNew a recordset to append to.
				If rsPartyPromotional.State = 0 Then
					strSql = "SELECT * FROM PartyPromotional"
					rsPartyPromotional.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
				End If
				
				With rsPartyPromotional
					.AddNew()
					' The new row takes its PartyCounter from the item selected in List1_1.
					.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
					.Fields("PromotionalName").Value = Trim(Me.txtPromotionalName.Text)
					
					.Update()
					
					' MoveLast reaches the inserted row so that its RecordID can be read and added
					' to the parallel list at the same index as the name.
					.MoveLast()
					
					ListPromotional.Items.Add(Trim(Me.txtPromotionalName.Text))
					ListPromotional_1.Items.Add(CLng(.Fields("RecordID").Value))
					
					' Selecting the new entry fires ListPromotional_SelectedIndexChanged, which
					' saves the row and shows it again.
					ListPromotional.SelectedIndex = ListPromotional.Items.Count - 1
				End With
				
				
				' Clearing the flag means a later focus loss on the name box no longer inserts.
				mRecipe.m_NewRecord = False
				
			End If
			
		End If
		
	End Sub
	Private Sub cmdPromotionNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPromotionNew.Click
		
		' The record being edited is saved before the form is blanked; the insert itself waits
		' until txtPromotionalName_LostFocus.
		UpdatePromotion()
		ClearPromotion()
		
		mRecipe.m_NewRecord = True
		
		txtPromotionalName.Focus()
		
	End Sub
	Private Sub cmdPromotionDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPromotionDelete.Click
		On Error Resume Next
		
		Dim s, msg, Style, Title, Help, Ctxt, Response, MyString
		
		' The three flags are separate bits, so adding them gives Yes/No buttons, a question icon
		' and No as the default button.
		Style = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 ' Define buttons.
		
		Title = "DELETE RECORD" ' Define title.
		
		msg = "Do you really want to delete this Promotion Item Record ?" ' Define message.
		
		Response = MsgBox(msg, Style, Title)
		
		If Response = MsgBoxResult.Yes Then ' User chose Yes.
			
			' adAffectCurrent deletes just the row the recordset is positioned on.
			rsPartyPromotional.Delete(ADODB.AffectEnum.adAffectCurrent)
			
			' If SelectPromotions returns True, the list is rebuilt and entry 0 is selected, which
			' fires the selection handler to show it; otherwise the boxes are blanked, and the
			' list is rebuilt only if the recordset is still open.
			If SelectPromotions() Then
				
				ShowListPromotion()
				
				ListPromotional.SelectedIndex = 0
				
			Else
				ClearPromotion()
				If rsPartyPromotional.State <> 0 Then ShowListPromotion()
			End If
			
		End If
		
	End Sub
	Private Sub txtPromotionalFromDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPromotionalFromDate.LostFocus
		
		' This only reformats a typed date. The picker's value is copied back by
		' dpPromotionalFromDate_LostFocus.
		If Not IsDate(txtPromotionalFromDate.Text) Then Exit Sub
		txtPromotionalFromDate.Text = Format(CDate(txtPromotionalFromDate.Text), mRecipe.m_strDateFormat)
		
	End Sub
	Private Sub txtPromotionalFromDate_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPromotionalFromDate.MouseDown
		
		' Clicking a date or time box hides it behind its picker; the picker's LostFocus handler
		' swaps them back.
		txtPromotionalFromDate.Visible = False
		dpPromotionalFromDate.Visible = True
		
	End Sub
	Private Sub txtPromotionalToDate_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPromotionalToDate.MouseDown
		
		txtPromotionalToDate.Visible = False
		dpPromotionalToDate.Visible = True
		
	End Sub
	Private Sub txtPromotionalFromTime_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPromotionalFromTime.MouseDown
		
		txtPromotionalFromTime.Visible = False
		dpPromotionalFromTime.Visible = True
		
	End Sub
	Private Sub txtPromotionalToTime_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPromotionalToTime.MouseDown
		
		txtPromotionalToTime.Visible = False
		dpPromotionalToTime.Visible = True
		
	End Sub
	Private Sub dpPromotionalToDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpPromotionalToDate.LostFocus
		
		' The picker value is copied as text and then passed through CDate and Format, so the box
		' ends up in mRecipe.m_strDateFormat.
		txtPromotionalToDate.Text = dpPromotionalToDate.Value
		txtPromotionalToDate.Text = Format(CDate(txtPromotionalToDate.Text), mRecipe.m_strDateFormat)
		
		txtPromotionalToDate.Visible = True
		
		dpPromotionalToDate.Visible = False
		
	End Sub
	Private Sub dpPromotionalFromTime_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpPromotionalFromTime.LostFocus
		
		' This works like the date pickers but formats with mRecipe.m_strTimeFormat.
		txtPromotionalFromTime.Text = dpPromotionalFromTime.Value
		txtPromotionalFromTime.Text = Format(CDate(txtPromotionalFromTime.Text), mRecipe.m_strTimeFormat)
		
		txtPromotionalFromTime.Visible = True
		
		dpPromotionalFromTime.Visible = False
		
	End Sub
	Private Sub dpPromotionalToTime_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpPromotionalToTime.LostFocus
		
		txtPromotionalToTime.Text = dpPromotionalToTime.Value
		txtPromotionalToTime.Text = Format(CDate(txtPromotionalToTime.Text), mRecipe.m_strTimeFormat)
		
		txtPromotionalToTime.Visible = True
		
		dpPromotionalToTime.Visible = False
		
	End Sub
	Private Sub cmdPromotionMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPromotionMail.Click
		
		' With an empty address nothing happens; otherwise frmEmail opens with the trimmed address
		' filled in.
		If Len(txtPromotionalMail.Text) = 0 Then
			Exit Sub
		End If
		
		With frmEmail
			.txtSendTo.Text = Trim(txtPromotionalMail.Text)
			.Show()
		End With
		
	End Sub
	
	' Eigene Funktionen und Prozeduren
	Private Function SelectCleanings() As Boolean
		'  Datensätze auswählen
		Try
			
			
			' Reopens rsPartyCleaning on the cleaning rows of the party selected in List1_1,
			' sorted by name. A nonzero State means the recordset is open, so it is closed first.
			' Any exception, including MoveFirst on an empty result, returns False, so False also
			' covers a party with no cleanings.
			If rsPartyCleaning.State Then rsPartyCleaning.Close()
			strSql = "SELECT * FROM PartyCleaning WHERE CLng(PartyCounter) ="
			' For party 42 the statement becomes SELECT * FROM PartyCleaning WHERE
			' CLng(PartyCounter) ="42" ORDER BY CleaningName, with Chr(34) supplying the double
			' quotes.
			strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
			strSql = strSql & " ORDER BY CleaningName"
			
			rsPartyCleaning.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			
			rsPartyCleaning.MoveFirst()
			SelectCleanings = True
		Catch 
			Err.Clear()
			SelectCleanings = False
		End Try
	End Function
	Private Function SelectCleaning() As Boolean
		'  Datensätze auswählen
		Try
			
			
			' Loads the single cleaning row whose RecordID is at the selected index of
			' ListCleaning_1, and returns False when the query throws or finds no row.
			If rsPartyCleaning.State Then rsPartyCleaning.Close()
			strSql = "SELECT * FROM PartyCleaning WHERE CLng(RecordID) ="
			strSql = strSql & Chr(34) & CLng(ListCleaning_1.SelectedItem) & Chr(34)
			
			rsPartyCleaning.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			
			rsPartyCleaning.MoveFirst()
			SelectCleaning = True
		Catch 
			Err.Clear()
			SelectCleaning = False
		End Try
	End Function
	Private Sub ShowCleaning()
		' Uses the same skip-on-error loading as ShowPromotion: a Null name leaves txtCleaningName
		' unchanged, and the other text fields use & "" to show Null as empty.
		On Error Resume Next
		
		With rsPartyCleaning
			
			txtCleaningName.Text = .Fields("CleaningName").Value
			
			txtCleaningWhat.Text = .Fields("CleaningDescription").Value & ""
			txtCleaningSupplier.Text = .Fields("CleaningSupplier").Value & ""
			txtCleaningMail.Text = .Fields("CleaningMail").Value & ""
			txtCleaningPhone.Text = .Fields("CleaningPhone").Value & ""
			txtCleaningContact.Text = .Fields("CleaningContact").Value & ""
			
			txtCleaningPrice.Text = Format(.Fields("CleaningPrice").Value, "###,##0.00")
			
			' The date box is filled only when the stored value passes IsDate; otherwise it keeps
			' the blank left by ClearCleaning.
			If IsDate(.Fields("CleaningDate").Value) Then
				txtCleaningDate.Text = Format(.Fields("CleaningDate").Value, mRecipe.m_strDateFormat)
			End If
			
			txtCleaningNote.Text = .Fields("CleaningNote").Value & ""
			
		End With
		
		
	End Sub
	Private Sub UpdateCleaning()
		On Error Resume Next
		
		If Len(txtCleaningName.Text) = 0 Then
			Exit Sub
		End If
		
		With rsPartyCleaning
			.Fields("CleaningName").Value = txtCleaningName.Text
			
			.Fields("CleaningDescription").Value = txtCleaningWhat.Text
			.Fields("CleaningSupplier").Value = txtCleaningSupplier.Text
			.Fields("CleaningMail").Value = txtCleaningMail.Text
			.Fields("CleaningPhone").Value = txtCleaningPhone.Text
			.Fields("CleaningContact").Value = txtCleaningContact.Text
			
			' The price is converted with CDbl before it is stored. Non-numeric text raises an
			' error that is skipped, so the stored price stays the same while the other fields are
			' still written.
			.Fields("CleaningPrice").Value = CDbl(txtCleaningPrice.Text)
			
			If IsDate(txtCleaningDate.Text) Then
				.Fields("CleaningDate").Value = Format(CDate(txtCleaningDate.Text), mRecipe.m_strDateFormat)
			End If
			
			.Fields("CleaningNote").Value = txtCleaningNote.Text
			
			
			.Update()
		End With
		
	End Sub
	Private Sub ClearCleaning()
		
		txtCleaningName.Text = ""
		
		txtCleaningWhat.Text = ""
		txtCleaningSupplier.Text = ""
		txtCleaningMail.Text = ""
		txtCleaningPhone.Text = ""
		txtCleaningContact.Text = ""
		
		' The price is reset to 0 rather than blank, so CDbl in UpdateCleaning gets a number if no
		' price is typed.
		txtCleaningPrice.Text = 0
		txtCleaningDate.Text = ""
		txtCleaningNote.Text = ""
		
	End Sub
	''' <summary>
	''' Works like ShowListPromotion. On an open but empty recordset both lists end up empty and
	''' both totals read 0.00.
	''' </summary>
	Private Sub ShowListCleaning()
		On Error Resume Next
		
		Dim dblCost As Double = 0
		
		ListCleaning.Items.Clear()
		ListCleaning_1.Items.Clear()
		
		With rsPartyCleaning
			
			.MoveFirst()
			
			Do While Not .EOF
				ListCleaning.Items.Add(.Fields("CleaningName").Value)
				
				ListCleaning_1.Items.Add(CLng(.Fields("RecordID").Value))
				
				
				dblCost = dblCost + .Fields("CleaningPrice").Value
				
				.MoveNext()
			Loop 
		End With
		
		txtCleaningSumCost.Text = Format(dblCost, "###,##0.00")
		txtTotVaste.Text = Format(dblCost, "###,##0.00")
		
	End Sub
	Private Sub txtCleaningName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCleaningName.LostFocus
		On Error Resume Next
		
		' Works like txtPromotionalName_LostFocus. The same mRecipe.m_NewRecord flag drives both
		' name-box handlers, so whichever name box next loses focus with text does the insert and
		' clears the flag.
		If mRecipe.m_NewRecord Then
			
			If Len(txtCleaningName.Text) = 0 Then
				Beep()
				txtCleaningName.Focus()
			Else
				
				
				If rsPartyCleaning.State = 0 Then
					strSql = "SELECT * FROM PartyCleaning"
					rsPartyCleaning.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
				End If
				
				With rsPartyCleaning
					.AddNew()
					.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
					.Fields("CleaningName").Value = Trim(Me.txtCleaningName.Text)
					
					.Update()
					
					.MoveLast()
					
					ListCleaning.Items.Add(Trim(Me.txtCleaningName.Text))
					ListCleaning_1.Items.Add(CLng(.Fields("RecordID").Value))
					
					' Selecting the new entry fires ListCleaning_SelectedIndexChanged, which saves
					' the row and shows it.
					ListCleaning.SelectedIndex = ListCleaning.Items.Count - 1
				End With
				
				
				mRecipe.m_NewRecord = False
				
			End If
			
		End If
		
	End Sub
	Private Sub cmdCleaningNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCleaningNew.Click
		
		' Saves any edited cleaning before blanking the form; the insert happens later in
		' txtCleaningName_LostFocus.
		UpdateCleaning()
		ClearCleaning()
		
		mRecipe.m_NewRecord = True
		
		txtCleaningName.Focus()
		
	End Sub
	Private Sub ListCleaning_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListCleaning.SelectedIndexChanged
		
		' Follows the same save, blank, sync and reselect order as
		' ListPromotional_SelectedIndexChanged, for the same reasons.
		UpdateCleaning()
		ClearCleaning()
		
		ListCleaning_1.SelectedIndex = ListCleaning.SelectedIndex
		If SelectCleaning() Then
			ShowCleaning()
		End If
		
	End Sub
	Private Sub txtCleaningDate_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtCleaningDate.MouseDown
		
		txtCleaningDate.Visible = False
		dpCleaningDate.Visible = True
		
	End Sub
	Private Sub dpPromotionalFromDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpPromotionalFromDate.LostFocus
		
		txtPromotionalFromDate.Text = dpPromotionalFromDate.Value
		txtPromotionalFromDate.Text = Format(CDate(txtPromotionalFromDate.Text), mRecipe.m_strDateFormat)
		
		txtPromotionalFromDate.Visible = True
		
		dpPromotionalFromDate.Visible = False
		
	End Sub
	Private Sub dpCleaningDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpCleaningDate.LostFocus
		
		' The picker value is copied back and reformatted with mRecipe.m_strDateFormat, and then
		' the text box is shown again.
		txtCleaningDate.Text = dpCleaningDate.Value
		txtCleaningDate.Text = Format(CDate(txtCleaningDate.Text), mRecipe.m_strDateFormat)
		
		txtCleaningDate.Visible = True
		
		dpCleaningDate.Visible = False
		
	End Sub
	Private Sub cmdCleaningMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCleaningMail.Click
		
		If Len(txtCleaningMail.Text) = 0 Then
			Exit Sub
		End If
		
		With frmEmail
			.txtSendTo.Text = Trim(txtCleaningMail.Text)
			.Show()
		End With
		
	End Sub
	Private Sub cmdCleaningDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCleaningDelete.Click
		On Error Resume Next
		
		Dim s, msg, Style, Title, Help, Ctxt, Response, MyString
		
		' This is the same confirm, delete and reload sequence as cmdPromotionDelete_Click, run
		' against rsPartyCleaning.
		Style = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 ' Define buttons.
		
		Title = "DELETE RECORD" ' Define title.
		
		msg = "Do you really want to delete this Cleaning Item Record ?" ' Define message.
		
		Response = MsgBox(msg, Style, Title)
		
		If Response = MsgBoxResult.Yes Then ' User chose Yes.
			
			rsPartyCleaning.Delete(ADODB.AffectEnum.adAffectCurrent)
			
			If SelectCleanings() Then
				
				ShowListCleaning()
				
				ListCleaning.SelectedIndex = 0
				
			Else
				
				ClearCleaning()
				' If SelectCleanings failed after opening the recordset, it can still be open with
				' no rows; ShowListCleaning then empties both lists and shows totals of 0.00.
				If rsPartyCleaning.State <> 0 Then ShowListCleaning()
				
			End If
			
		End If
		
	End Sub
	' Extra Methods, Properties, ...
	Private Function SelectExtras() As Boolean
		'  Datensätze auswählen
		Try
			
			
			' Follows the same pattern as SelectCleanings, for rsPartyExtra sorted by ExtraName;
			' for party 7 the filter reads CLng(PartyCounter) ="7".
			If rsPartyExtra.State Then rsPartyExtra.Close()
			strSql = "SELECT * FROM PartyExtra WHERE CLng(PartyCounter) ="
			strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
			strSql = strSql & " ORDER BY ExtraName"
			
			rsPartyExtra.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			
			rsPartyExtra.MoveFirst()
			SelectExtras = True
		Catch 
			Err.Clear()
			SelectExtras = False
		End Try
	End Function
	Private Function SelectExtra() As Boolean
		'  Datensätze auswählen
		Try
			
			
			' Loads the one extra whose RecordID is at the selected index of ListExtra_1, and
			' returns False when the query throws or MoveFirst finds no row.
			If rsPartyExtra.State Then rsPartyExtra.Close()
			strSql = "SELECT * FROM PartyExtra WHERE CLng(RecordID) ="
			strSql = strSql & Chr(34) & CLng(ListExtra_1.SelectedItem) & Chr(34)
			
			rsPartyExtra.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			
			rsPartyExtra.MoveFirst()
			SelectExtra = True
		Catch 
			Err.Clear()
			SelectExtra = False
		End Try
	End Function
End Class
