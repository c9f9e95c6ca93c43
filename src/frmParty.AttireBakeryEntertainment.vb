' Manages the attire, bakery and entertainment sections of the party form, each backed by one ADO
' recordset and a pair of list boxes: a visible list of names or times and a hidden "_1" list
' holding each row's RecordID at the same index. Picking an entry saves the input boxes into the
' current row, clears them, syncs the hidden list and reloads just that row by RecordID. A New
' button only sets the shared mRecipe.m_NewRecord flag, and the row is inserted when the name or
' start-time box loses focus, tied to the party selected in List1_1. Deleting re-queries the
' party's rows and rebuilds the list, and rebuilding a list also sums its costs into a total box
' that cmdCalcSumParty adds up.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmParty
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Reloads rsPartyAttire as the single row whose RecordID matches the hidden list's selection,
	''' and returns False if anything fails, including MoveFirst on an empty result or no selected
	''' item.
	''' </summary>
	Private Function SelectAttire() As Boolean
		
		On Error GoTo NoAttire
		
		If rsPartyAttire.State Then rsPartyAttire.Close()
		
		' The id is put into the SQL text inside double quotes, after the column is converted with
		' CLng in the query itself.
		strSql = "SELECT * FROM PartyAttire WHERE CLng(RecordID) ="
		strSql = strSql & """" & CLng(ListAttire_1.SelectedItem) & """"
		rsPartyAttire.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		rsPartyAttire.MoveFirst()
		SelectAttire = True
		Exit Function
		
NoAttire: 
		Err.Clear()
		SelectAttire = False
	End Function
	
	''' <summary>
	''' Save first: UpdateAttire writes to whatever row is current, so calling it after ClearAttire
	''' or after the reload would store blank fields or hit the wrong row.
	''' </summary>
	Private Sub ListAttire_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListAttire.SelectedIndexChanged
		
		UpdateAttire()
		
		ClearAttire()
		' The hidden list must mirror the visible one index for index, otherwise SelectAttire
		' loads a different record than the one clicked.
		ListAttire_1.SelectedIndex = ListAttire.SelectedIndex
		If SelectAttire() Then
			ShowAttire()
		End If
	End Sub
	
	Private Sub cmdClotheNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClotheNew.Click
		
		UpdateAttire()
		ClearAttire()
		' One flag is shared by all sections, so pressing New in one section and then leaving
		' another section's name box also inserts a row there.
		mRecipe.m_NewRecord = True
		
		txtAttireName.Focus()
		
		
	End Sub
	
	''' <summary>
	''' Inserts the pending new attire row; an empty name beeps and keeps focus, and the flag stays
	''' set until a name is given.
	''' </summary>
	Private Sub txtAttireName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAttireName.LostFocus
		
		On Error Resume Next
		
		Dim mAttire As ADODB.Recordset
		
		
		If mRecipe.m_NewRecord Then
			
			If Len(txtAttireName.Text) = 0 Then
				Beep()
				txtAttireName.Focus()
				Exit Sub
			End If
			
			' If no query has been run yet, the whole table is opened so AddNew has a recordset to
			' append to.
			If rsPartyAttire.State = 0 Then
				strSql = "SELECT * FROM PartyAttire"
				rsPartyAttire.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			End If
			
			mAttire = rsPartyAttire
			
			With mAttire
				.AddNew()
				' Links the new row to the party whose counter is selected in List1_1.
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("ClotheName").Value = VB.Trim(txtAttireName.Text)
				.Update()
				' MoveLast is relied on to land on the row just added so its RecordID can be read
				' back for the hidden list.
				.MoveLast()
				ListAttire.Items.Add(VB.Trim(txtAttireName.Text))
				ListAttire_1.Items.Add(CLng(.Fields("RecordID").Value))
				' Selecting the new entry fires ListAttire_SelectedIndexChanged, which saves and
				' reloads that row while the new-record flag is still True; the flag is cleared
				' only afterwards.
				ListAttire.SelectedIndex = ListAttire.Items.Count - 1
			End With
			
			mAttire = Nothing
			mRecipe.m_NewRecord = False
		End If
	End Sub
	
	
	''' <summary>
	''' The confirmation defaults to No, so pressing Enter keeps the record.
	''' </summary>
	Private Sub cmdClotheDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClotheDelete.Click
		
		Dim Msg, Style, Title, Response
		
		On Error Resume Next
		
		Style = vbYesNo + vbQuestion + vbDefaultButton2
		Msg = "Do you really want to delete this Attire record ?"
		Title = "DELETE RECORD"
		Response = MsgBox(Msg, Style, Title)
		
		If Response = vbYes Then ' User chose Yes.
			rsPartyAttire.Delete()
			' After deletion the party's rows are queried again; with rows left the list is
			' rebuilt and the first entry selected, which also loads it into the fields.
			If SelectAttires Then
				ShowListAttire()
				ListAttire.SelectedIndex = 0
			Else
				ClearAttire()
				' When the re-query fails, the inputs are cleared and the list is rebuilt only if
				' the recordset is still open.
				If rsPartyAttire.State <> 0 Then ShowListAttire()
			End If
		End If
		
	End Sub
	
	
	''' <summary>
	''' Loads every bakery row of the selected party, sorted by name, and reports False when there
	''' are none because MoveFirst then raises an error.
	''' </summary>
	Private Function SelectBakeries() As Boolean
		
		On Error GoTo NoBakeries
		
		If rsPartyBakery.State Then rsPartyBakery.Close()
		
		strSql = "SELECT * FROM PartyBakery WHERE CLng(PartyCounter) ="
		strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"
		strSql = strSql & " ORDER BY BakeryName"
		
		rsPartyBakery.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		' MoveFirst doubles as the emptiness test that routes an empty result to the error label.
		rsPartyBakery.MoveFirst()
		SelectBakeries = True
		Exit Function
		
NoBakeries: 
		Err.Clear()
		SelectBakeries = False
	End Function
	
	Private Function SelectBakery() As Boolean
		
		On Error GoTo NoBakery
		
		If rsPartyBakery.State Then rsPartyBakery.Close()
		
		strSql = "SELECT * FROM PartyBakery WHERE CLng(RecordID) ="
		strSql = strSql & """" & CLng(ListBakery_1.SelectedItem) & """"
		rsPartyBakery.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		rsPartyBakery.MoveFirst()
		SelectBakery = True
		Exit Function
		
NoBakery: 
		Err.Clear()
		SelectBakery = False
		
	End Function
	
	''' <summary>
	''' Rebuilds both bakery lists from rsPartyBakery and totals BakeryCostTot; rows costing 12.50
	''' and 30 give "42.50" in both total boxes.
	''' </summary>
	Private Sub ShowlistBakery()
		
		On Error Resume Next
		
		Dim mBakery As ADODB.Recordset
		Dim SumMoney As Double
		
		SumMoney = 0
		
		listBakery.Items.Clear()
		ListBakery_1.Items.Clear()
		
		mBakery = rsPartyBakery
		
		With mBakery
			' With no rows MoveFirst errors and is skipped, EOF is already true, and the totals
			' show "0.00".
			.MoveFirst()
			Do Until .EOF
				listBakery.Items.Add(.Fields("BakeryName").Value)
				ListBakery_1.Items.Add(CLng(.Fields("RecordID").Value))
				' Under Resume Next, a row whose cost cannot be added is left out of the sum while
				' its name is still listed.
				SumMoney = SumMoney + .Fields("BakeryCostTot").Value
				.MoveNext()
			Loop 
		End With
		
		mBakery = Nothing
		
		txtBakerySumCost.Text = Format(SumMoney, "###,##0.00")
		' txtTotBaker is one of the section totals that cmdCalcSumParty adds into the grand total.
		txtTotBaker.Text = Format(SumMoney, "###,##0.00")
		
	End Sub
	
	''' <summary>
	''' The numeric boxes are reset to 0 rather than blank so the cost calculations can convert
	''' them.
	''' </summary>
	Private Sub ClearBakery()
		
		txtBakeryName.Text = ""
		txtBakerySupplier.Text = ""
		txtBakeryCost.Text = 0
		txtBakeryQuantity.Text = 0
		txtBakerySum.Text = 0
		txtBakeryNotes.Text = ""
		
	End Sub
	
	Private Sub ShowBakery()
		
		On Error Resume Next
		
		Dim mBakery As ADODB.Recordset
		
		mBakery = rsPartyBakery
		
		With mBakery
			' Appending "" turns a Null field into an empty string instead of an error.
			txtBakeryName.Text = .Fields("BakeryName").Value & ""
			txtBakerySupplier.Text = .Fields("BakerySupplier").Value & ""
			txtBakeryCost.Text = Format(.Fields("BakeryCost").Value, "###,##0.00")
			' Quantity has no Null guard; if assigning it fails the statement is skipped and the
			' box keeps the 0 set by ClearBakery.
			txtBakeryQuantity.Text = .Fields("BakeryQuantity").Value
			txtBakerySum.Text = Format(.Fields("BakeryCostTot").Value, "###,##0.00")
			txtBakeryNotes.Text = .Fields("BakeryNotes").Value & ""
		End With
		
		mBakery = Nothing
		
	End Sub
	
	''' <summary>
	''' Writes the input boxes back to the current row of rsPartyBakery, which after SelectBakery is
	''' the selected item.
	''' </summary>
	Private Sub UpdateBakery()
		
		On Error Resume Next
		
		Dim mBakery As ADODB.Recordset
		
		' A blank name means nothing is loaded or the fields were cleared, so nothing is written.
		If Len(txtBakeryName.Text) = 0 Then Exit Sub
		mBakery = rsPartyBakery
		
		With mBakery
			.Fields("BakeryName").Value = txtBakeryName.Text
			.Fields("BakerySupplier").Value = txtBakerySupplier.Text
			.Fields("BakeryCost").Value = txtBakeryCost.Text
			.Fields("BakeryQuantity").Value = txtBakeryQuantity.Text
			.Fields("BakeryCostTot").Value = txtBakerySum.Text
			.Fields("BakeryNotes").Value = txtBakeryNotes.Text
			.Update()
		End With
		
		mBakery = Nothing
		
	End Sub
	
	Private Sub listBakery_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles listBakery.SelectedIndexChanged
		
		On Error Resume Next
		
		' Saves the previous item before the fields are cleared and the newly selected row is
		' loaded.
		UpdateBakery()
		
		ClearBakery()
		ListBakery_1.SelectedIndex = listBakery.SelectedIndex
		
		If SelectBakery() Then
			ShowBakery()
		End If
	End Sub
	
	''' <summary>
	''' Same insertion flow as the attire name box, applied to PartyBakery and the bakery lists.
	''' </summary>
	Private Sub txtBakeryName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBakeryName.LostFocus
		
		On Error Resume Next
		Dim mBakery As ADODB.Recordset
		
		
		If mRecipe.m_NewRecord Then
			
			If Len(txtBakeryName.Text) = 0 Then
				Beep()
				txtBakeryName.Focus()
				Exit Sub
			End If
			
			
			If rsPartyBakery.State = 0 Then
				strSql = "SELECT * FROM PartyBakery"
				rsPartyBakery.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			End If
			
			mBakery = rsPartyBakery
			
			With mBakery
				.AddNew()
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("BakeryName").Value = VB.Trim(txtBakeryName.Text)
				.Update()
				.MoveLast()
				listBakery.Items.Add(VB.Trim(txtBakeryName.Text))
				ListBakery_1.Items.Add(CLng(.Fields("RecordID").Value))
				listBakery.SelectedIndex = listBakery.Items.Count - 1
			End With
			
			
			mBakery = Nothing
			mRecipe.m_NewRecord = False
		End If
	End Sub
	
	Private Sub cmdCalcSumBakery_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcSumBakery.Click
		
		On Error Resume Next
		
		' Line total is cost times quantity, for example 2.50 × 12 gives "30.00"; a non-numeric
		' box makes the statement fail and the old value stays.
		txtBakerySum.Text = Format(CDbl(txtBakeryCost.Text) * CDbl(txtBakeryQuantity.Text), "###,##0.00")
	End Sub
	
	''' <summary>
	''' Saves the current item, then waits for the name box to lose focus before inserting the new
	''' row.
	''' </summary>
	Private Sub cmdBakeryNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBakeryNew.Click
		
		UpdateBakery()
		ClearBakery()
		mRecipe.m_NewRecord = True
		
		txtBakeryName.Focus()
		
	End Sub
	
	''' <summary>
	''' Mirrors the attire delete: confirm, delete the current row, re-query the party's rows and
	''' rebuild or clear.
	''' </summary>
	Private Sub cmdBakeryDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBakeryDelete.Click
		
		Dim Msg, Style, Title, Response
		
		On Error Resume Next
		
		Style = vbYesNo + vbQuestion + vbDefaultButton2
		Msg = "Do you really want to delete this Bakery Item Record ?"
		Title = "DELETE RECORD"
		Response = MsgBox(Msg, Style, Title)
		
		If Response = vbYes Then ' User chose Yes.
			rsPartyBakery.Delete()
			If SelectBakeries Then
				ShowlistBakery()
				listBakery.SelectedIndex = 0
			Else
				ClearBakery()
				If rsPartyBakery.State <> 0 Then ShowlistBakery()
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Adds the fifteen section totals into the grand total, then divides it by the number of
	''' adults plus children.
	''' </summary>
	Private Sub cmdCalcSumParty_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcSumParty.Click
		
		On Error Resume Next
		
		' If any total box holds text that CDbl cannot read, the whole statement is skipped and
		' TxtTotAll keeps its previous value.
		TxtTotAll.Text = Format(CDbl(txtTotAttire.Text) + CDbl(txtTotCatering.Text) + CDbl(txtTotBaker.Text) + CDbl(txtTotDecorations.Text) + CDbl(txtTotEntertainment.Text) + CDbl(txtTotPremises.Text) + CDbl(txtTotAudio.Text) + CDbl(txtTotLodging.Text) + CDbl(txtTotSecurity.Text) + CDbl(txtTotTransport.Text) + CDbl(txtTotVideo.Text) + CDbl(txtTotGifts.Text) + CDbl(txtTotPromotional.Text) + CDbl(txtTotVaste.Text) + CDbl(txtTotExtra.Text), "###,##0.00")
		txtParticipants.Text = CInt(txtNumberAdults.Text) + CInt(txtNumberChildren.Text)
		' The division runs only for a nonzero head count; a total of 1,200.00 over 30
		' participants gives "40.00".
		If CDbl(txtParticipants.Text) <> 0 Then Me.txtPriceAParticipant.Text = Format(CDbl(TxtTotAll.Text) / CInt(txtParticipants.Text), "###,##0.00")
		
	End Sub
	
	''' <summary>
	''' Loads the party's entertainment rows ordered by start time, returning False when there are
	''' none.
	''' </summary>
	Private Function SelectEntertainments() As Boolean
		
		On Error GoTo NoEntertainments
		
		If rsPartyEntertainment.State Then rsPartyEntertainment.Close()
		
		strSql = "SELECT * FROM PartyEntertainment WHERE CLng(PartyCounter) ="
		strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"
		strSql = strSql & " ORDER BY EntertainmentFrom"
		
		rsPartyEntertainment.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		rsPartyEntertainment.MoveFirst()
		SelectEntertainments = True
		Exit Function
		
NoEntertainments: 
		Err.Clear()
		SelectEntertainments = False
	End Function
	
	Private Function SelectEntertainment() As Boolean
		
		On Error GoTo NoEntertainment
		
		If rsPartyEntertainment.State Then rsPartyEntertainment.Close()
		
		strSql = "SELECT * FROM PartyEntertainment WHERE CLng(RecordID) ="
		strSql = strSql & """" & CLng(ListEntertainment_1.SelectedItem) & """"
		rsPartyEntertainment.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		rsPartyEntertainment.MoveFirst()
		SelectEntertainment = True
		Exit Function
		
NoEntertainment: 
		Err.Clear()
		SelectEntertainment = False
		
	End Function
	
	''' <summary>
	''' Dates and times are shown only when the field holds a valid date, so a blank start or date
	''' keeps the cleared empty text.
	''' </summary>
	Private Sub ShowEntertainment()
		
		On Error Resume Next
		
		Dim mEntertainment As ADODB.Recordset
		
		mEntertainment = rsPartyEntertainment
		
		With mEntertainment
			' Times and dates are formatted with the format strings held in mRecipe.
			If IsDate(.Fields("EntertainmentFrom").Value) Then txtEntertainmentFromTime.Text = Format(.Fields("EntertainmentFrom").Value, mRecipe.m_strTimeFormat)
			If IsDate(.Fields("EntertainmentDate").Value) Then txtEntertainmentDate.Text = Format(.Fields("EntertainmentDate").Value, mRecipe.m_strDateFormat)
			txtEntertainmentDuration.Text = .Fields("EntertainmentDuration").Value
			txtEntertainmentPerformer.Text = .Fields("EntertainmentPerformer").Value & ""
			txtEntertainmentBureau.Text = .Fields("EntertainmentOffice").Value & ""
			txtEntertainmentBureauMail.Text = .Fields("EntertainmentOfficeMail").Value & ""
			txtEntertainmentBureauPhone.Text = .Fields("EntertainmentOfficePhone").Value & ""
			txtEntertainmentBureauContact.Text = .Fields("EntertainmentOfficeContact").Value & ""
			txtEntertainmentCost.Text = Format(.Fields("EntertainmentCost").Value, "###,##0.00")
			txtEntertainmentNote.Text = .Fields("EntertainmentNote").Value & ""
		End With
		
		mEntertainment = Nothing
		
	End Sub
	
	''' <summary>
	''' Saves the entertainment inputs into the current row, gated on a valid start time rather than
	''' a name.
	''' </summary>
	Private Sub UpdateEntertainment()
		
		On Error Resume Next
		
		Dim mEntertainment As ADODB.Recordset
		
		
		' A cleared or invalid start time means no row is loaded, so nothing is written.
		If Not IsDate(txtEntertainmentFromTime.Text) Then Exit Sub
		
		mEntertainment = rsPartyEntertainment
		
		With mEntertainment
			' The start time and date are stored as text formatted with the mRecipe format
			' strings.
			If IsDate(txtEntertainmentFromTime.Text) Then .Fields("EntertainmentFrom").Value = Format(CDate(txtEntertainmentFromTime.Text), mRecipe.m_strTimeFormat)
			If IsDate(txtEntertainmentDate.Text) Then .Fields("EntertainmentDate").Value = Format(CDate(txtEntertainmentDate.Text), mRecipe.m_strDateFormat)
			.Fields("EntertainmentDuration").Value = txtEntertainmentDuration.Text
			.Fields("EntertainmentPerformer").Value = txtEntertainmentPerformer.Text
			.Fields("EntertainmentOffice").Value = txtEntertainmentBureau.Text
			.Fields("EntertainmentOfficeMail").Value = txtEntertainmentBureauMail.Text
			.Fields("EntertainmentOfficePhone").Value = txtEntertainmentBureauPhone.Text
			.Fields("EntertainmentOfficeContact").Value = txtEntertainmentBureauContact.Text
			.Fields("EntertainmentCost").Value = txtEntertainmentCost.Text
			.Fields("EntertainmentNote").Value = txtEntertainmentNote.Text
			.Update()
		End With
		
		mEntertainment = Nothing
		
	End Sub
	
	Private Sub ClearEntertainment()
		
		txtEntertainmentFromTime.Text = ""
		txtEntertainmentDate.Text = ""
		txtEntertainmentDuration.Text = 0
		txtEntertainmentPerformer.Text = ""
		txtEntertainmentBureau.Text = ""
		txtEntertainmentBureauMail.Text = ""
		txtEntertainmentBureauPhone.Text = ""
		txtEntertainmentBureauContact.Text = ""
		txtEntertainmentCost.Text = 0
		txtEntertainmentNote.Text = ""
		
	End Sub
	
	''' <summary>
	''' Rebuilds the entertainment lists, showing each row's formatted start time, and totals
	''' EntertainmentCost into both total boxes the same way the bakery list does.
	''' </summary>
	Private Sub ShowListEntertainment()
		
		On Error Resume Next
		
		Dim mEntertainment As ADODB.Recordset
		Dim SumMoney As Double
		
		SumMoney = 0
		
		ListEntertainment.Items.Clear()
		ListEntertainment_1.Items.Clear()
		
		mEntertainment = rsPartyEntertainment
		
		With mEntertainment
			.MoveFirst()
			Do Until .EOF
				ListEntertainment.Items.Add(Format(.Fields("EntertainmentFrom").Value, mRecipe.m_strTimeFormat))
				ListEntertainment_1.Items.Add(CLng(.Fields("RecordID").Value))
				SumMoney = SumMoney + .Fields("EntertainmentCost").Value
				.MoveNext()
			Loop 
		End With
		
		mEntertainment = Nothing
		
		txtEntertainmentSumCost.Text = Format(SumMoney, "###,##0.00")
		txtTotEntertainment.Text = Format(SumMoney, "###,##0.00")
		
	End Sub
	
	''' <summary>
	''' Same save, clear, sync and reload order as the attire list.
	''' </summary>
	Private Sub ListEntertainment_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListEntertainment.SelectedIndexChanged
		
		On Error Resume Next
		
		UpdateEntertainment()
		
		ClearEntertainment()
		ListEntertainment_1.SelectedIndex = ListEntertainment.SelectedIndex
		
		If SelectEntertainment() Then
			ShowEntertainment()
		End If
		
	End Sub
	
	Private Sub cmdEntertainmentNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEntertainmentNew.Click
		
		UpdateEntertainment()
		ClearEntertainment()
		mRecipe.m_NewRecord = True
		
		' Focus goes to the text box, but the insert happens in the LostFocus of the date picker
		' dpEntertainmentFromTime.
		txtEntertainmentFromTime.Focus()
		
	End Sub
	
	''' <summary>
	''' Copies the picker's value into the start-time box, reformats it with the time format, and
	''' swaps the picker out for the text box.
	''' </summary>
	Private Sub dpEntertainmentFromTime_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpEntertainmentFromTime.LostFocus
		
		On Error Resume Next
		
		Dim mEntertainment As ADODB.Recordset
		
		txtEntertainmentFromTime.Text = dpEntertainmentFromTime.Value
		txtEntertainmentFromTime.Text = Format(CDate(txtEntertainmentFromTime.Text), mRecipe.m_strTimeFormat)
		txtEntertainmentFromTime.Visible = True
		dpEntertainmentFromTime.Visible = False
		
		' When a new record is pending, the start time plays the role of the name field: it must
		' be non-empty before the row is added.
		If mRecipe.m_NewRecord Then
			
			If Len(txtEntertainmentFromTime.Text) = 0 Then
				Beep()
				txtEntertainmentFromTime.Focus()
				Exit Sub
			End If
			
			
			If rsPartyEntertainment.State = 0 Then
				strSql = "SELECT * FROM PartyEntertainment"
				rsPartyEntertainment.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			End If
			
			mEntertainment = rsPartyEntertainment
			
			With mEntertainment
				.AddNew()
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				' The start time is the only column set on insert, besides the party link; the
				' other fields are saved later by UpdateEntertainment.
				.Fields("EntertainmentFrom").Value = Format(txtEntertainmentFromTime.Text, mRecipe.m_strTimeFormat)
				.Update()
				.MoveLast()
				ListEntertainment.Items.Add(txtEntertainmentFromTime.Text)
				ListEntertainment_1.Items.Add(CLng(.Fields("RecordID").Value))
				ListEntertainment.SelectedIndex = ListEntertainment.Items.Count - 1
			End With
			
			mEntertainment = Nothing
			mRecipe.m_NewRecord = False
		End If
	End Sub
	
	Private Sub cmdEntertainmentDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEntertainmentDelete.Click
		
		
		Dim Msg, Style, Title, Response
		
		On Error Resume Next
		
		Style = vbYesNo + vbQuestion + vbDefaultButton2
		Msg = "Do you really want to delete this Entertainment Item Record ?"
		Title = "DELETE RECORD"
		Response = MsgBox(Msg, Style, Title)
		
		If Response = vbYes Then ' User chose Yes.
			rsPartyEntertainment.Delete()
			' A successful re-query lists the remaining items and selects the first; otherwise the
			' fields are cleared.
			If SelectEntertainments Then
				ShowListEntertainment()
				ListEntertainment.SelectedIndex = 0
			Else
				ClearEntertainment()
				If rsPartyEntertainment.State <> 0 Then ShowListEntertainment()
			End If
		End If
		
	End Sub
	
	
End Class
