' Edits wineries and their pictures for the region chosen in the country and region combos,
' reading and writing ADO recordsets opened at load. Selection cascades: a country fills the
' regions, a region fills List1 with winery names, and a winery choice loads its record into the
' form, its pictures into List2 and its wines into List3. Each such list has a parallel list
' (List1_1, List2_1, List3_1, lstRegion, cboRegion1_1) kept at the same index, holding the key or
' extra column for the visible row. UpdateWinery and SavePictureRecord write edits back before the
' form is cleared for the next record. The shared boolNewRecord flag steers the focus handlers
' while a new winery or picture is being named.
Option Strict Off
Option Explicit On
Partial Public Class frmWineyards
	Inherits System.Windows.Forms.Form
	
	
	Private Sub frmWineyards_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Any failure while opening a recordset or reading the texts shows the message and closes
		' the form, so the handlers below can assume every recordset is open.
		Try
			'Allocate memory for a new instance of the Recordset object.
			rsWines = New ADODB.Recordset
			'Open the recordset specifying a connection ,WineCounter
			rsWines.Open("Wine", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockUnspecified)
			
			
			rsWineyards = New ADODB.Recordset
			rsWineyards.Open("Wineyards", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			rsMyRec = New ADODB.Recordset
			rsMyRec.Open("MyRec", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			rsWineyardPictures = New ADODB.Recordset
			rsWineyardPictures.Open("WineyardPictures", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			
			rsCountry = New ADODB.Recordset
			rsCountry.Open("Country", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			
			rsWineRegion = New ADODB.Recordset
			rsWineRegion.Open("WineRegion", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			
			
			rsLanguage = New ADODB.Recordset
			' The language recordset is the table named after this form; ReadText runs only after
			' it and every data recordset are open, with boolFirst already set.
			rsLanguage.Open("frmWineyards", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			
			boolFirst = True
			ReadText()
			
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information, "")
			Err.Clear()
			Me.Close()
		End Try
	End Sub
	
	Private Sub List2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.Click
		' Each error is skipped and execution goes on at the next line, which also covers
		' SavePictureRecord, since it has no handler of its own.
		On Error Resume Next
		SavePictureRecord()
		ClearPictureRecord()
		ShowPictureRecord()
		
	End Sub
	
	Private Sub List3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.Click
		' AbsolutePosition is 1-based while SelectedIndex is 0-based, so the first list row (index
		' 0) maps to position 1. This holds because ShowWinery fills List3 from rsWines in
		' recordset order.
		rsWines.AbsolutePosition = List3.SelectedIndex + 1
		frmWines.ShowWine(CLng(rsWines.Fields("WineCounter").Value))
		Me.Close()
	End Sub
	Private Sub txtPic0_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPic0.LostFocus
		On Error Resume Next
		
		' Only in new-picture mode; an empty name pulls focus back, so the user cannot leave the
		' box until a picture name is typed.
		If boolNewRecord Then
			If Len(txtPic0.Text) = 0 Then
				txtPic0.Focus()
				Exit Sub
			End If
			
			With rsWineyardPictures
				.AddNew()
				' The new picture row is tied to the winery through the current winery's
				' WineryCounter.
				.Fields("WineryCounter").Value = CLng(rsWineyards.Fields("WineryCounter").Value)
				.Fields("PictureName").Value = Trim(txtPic0.Text)
				.Update()
				' PictureCounter is read from the last row after MoveLast and stored in List2_1 at
				' the same index as the name in List2.
				.MoveLast()
				List2.Items.Add(.Fields("PictureName").Value)
				List2_1.Items.Add(CLng(.Fields("PictureCounter").Value))
				' Setting the index raises List2_SelectedIndexChanged before boolNewRecord is
				' reset below.
				List2.SelectedIndex = List2.Items.Count - 1
			End With
			boolNewRecord = False
		End If
		
GoToExit: 
		Exit Sub
	End Sub
	Private Sub txtYard0_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYard0.LostFocus
		On Error Resume Next
		
		
		' Runs after btnNew has already stored the empty row. The name goes into List1 and the new
		' row's WineryCounter into List1_1; selecting it raises List1_SelectedIndexChanged, whose
		' UpdateWinery writes the typed fields into that row.
		If boolNewRecord Then
			List1.Items.Add(txtYard0.Text)
			List1_1.Items.Add(CLng(rsWineyards.Fields("WineryCounter").Value))
			List1.SelectedIndex = List1.Items.Count - 1
			
			boolNewRecord = False
		End If
GoToExit: 
		Exit Sub
	End Sub
	
	
	Private Sub cboCountry1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCountry1.LostFocus
		' While a new winery is pending, leaving the country box sends focus back to the name,
		' which UpdateWinery needs before it will save.
		If boolNewRecord Then
			txtYard0.Focus()
		End If
	End Sub
	
	Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
		Frame5.Visible = True
	End Sub
	
	
	Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
		
		On Error Resume Next
		' The current winery is saved before the form is cleared, then a row is added and stored
		' at once carrying only country, region and the region ID from lstRegion, the list
		' parallel to cboRegion.
		UpdateWinery()
		ClearWinery()
		
		With rsWineyards
			.AddNew()
			.Fields("WineryCountry").Value = cboCountry.Text
			.Fields("WineRegion").Value = cboRegion.Text
			.Fields("WineRegionID").Value = CLng(lstRegion.SelectedItem)
			.Update()
			
		End With
		
		
		' The form shows the new row's region values so UpdateWinery writes them back unchanged
		' once the name is entered.
		cboCountry1.Text = cboCountry.Text
		cboRegion1.Text = cboRegion.Text
		txtRegionID.Text = CStr(CLng(lstRegion.SelectedItem))
		boolNewRecord = True
		txtYard0.Focus()
		
GoToExit: 
		Exit Sub
	End Sub
	
	Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
		Dim myStyle As Object
		Dim myMsg As Object
		Dim myTitle As Object
		Dim myResponse As Object
		On Error Resume Next
		On Error Resume Next
		
		' DefaultButton2 makes No the default, so pressing Enter does not delete.
		myStyle = MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2
		myTitle = "DELETE RECORD"
		myMsg = "Do you really want to delete this Wineyard ?"
		myResponse = MsgBox(myMsg, myStyle, myTitle)
		' 6 is the Yes result of MsgBox. After the delete, the region's wineries are queried again
		' and List1 is reloaded with its first entry selected.
		If myResponse = 6 Then
			rsWineyards.Delete()
			If SelectRegion() Then
				LoadList1()
				List1.SelectedIndex = 0
			End If
		End If
		
GoToExit: 
		Exit Sub
	End Sub
	
	Private Sub btnConnectMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnConnectMail.Click
		If Len(txtYard6.Text) <> 0 Then
			With frmEmail
				.txtSendTo.Text = txtYard6.Text
				.Show()
			End With
		End If
		
	End Sub
	
	
	
	Private Sub cboCountry_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCountry.SelectedIndexChanged
		' Selecting region index 0 raises cboRegion_SelectedIndexChanged, which carries the
		' cascade down to List1 and the first winery.
		If SelectCountry() Then
			cboRegion.SelectedIndex = 0
			
		End If
		
	End Sub
	Private Sub cboRegion_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRegion.SelectedIndexChanged
		' lstRegion is kept at the same index as cboRegion and holds the region ID that btnNew
		' uses.
		lstRegion.SelectedIndex = cboRegion.SelectedIndex
		If SelectRegion() Then
			LoadList1()
			List1.SelectedIndex = 0
		End If
	End Sub
	
	
	''' <summary>
	''' Order matters: UpdateWinery and SavePictureRecord write the fields back into the records
	''' still open, before ClearWinery empties them. Both skip saving when their name box is empty,
	''' so clearing first would lose the edits.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		On Error Resume Next
		UpdateWinery()
		SavePictureRecord()
		ClearWinery()
		' List1_1 holds the WineryCounter for each name at the same index; SelectWinery reads the
		' key from it.
		List1_1.SelectedIndex = List1.SelectedIndex
		If SelectWinery() Then
			ShowWinery()
			If SelectPictures() Then
				LoadList2()
				List2.SelectedIndex = 0
			End If
		End If
	End Sub
	Private Sub ShowWinery()
		
		
		With rsWineyards
			' The fields followed by & "" turn a database Null into an empty string before it
			' reaches the control.
			cboCountry1.Text = .Fields("WineryCountry").Value
			cboRegion1.Text = .Fields("WineRegion").Value
			txtRegionID.Text = CStr(CLng(.Fields("WineRegionID").Value))
			txtYard0.Text = .Fields("WineryName").Value
			txtYard1.Text = .Fields("WineryDescription").Value & ""
			txtYard2.Text = .Fields("WineryAddress").Value & ""
			txtYard3.Text = .Fields("WineryContact").Value & ""
			txtYard4.Text = .Fields("WineryPhone").Value & ""
			txtYard5.Text = .Fields("WineryFax").Value & ""
			txtYard6.Text = .Fields("WineryEmail").Value & ""
			txtYard7.Text = .Fields("WineryInternet").Value & ""
			' A button is enabled only when its address box is non-empty; the TextChanged handlers
			' below keep this true while the user types.
			If CBool(.Fields("OvernightStay").Value) Then
				Check1.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			txtYard8.Text = Format(.Fields("OvernightStayPrice").Value & "", "0.00")
			cboCurrency0.Text = .Fields("OvernightStayCurrency").Value & ""
			txtYard9.Text = .Fields("OvernightStayPhone").Value & ""
			txtYard10.Text = .Fields("OvernightStayFax").Value & ""
			txtYard11.Text = .Fields("OvernightStayMail").Value & ""
			If CBool(.Fields("Holiday").Value) Then
				Check2.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			txtYard12.Text = Format(.Fields("HolidayPrice").Value & "", "0.00")
			cboCurrency1.Text = .Fields("HolidayCurrency").Value & ""
			txtYard13.Text = .Fields("HolidayPhone").Value & ""
			txtYard14.Text = .Fields("HolidayFax").Value & ""
			txtYard15.Text = .Fields("HolidayMail").Value & ""
			If CBool(.Fields("WineTaste").Value) Then
				Check3.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			txtYard16.Text = .Fields("WineTastePrice").Value & ""
			cboCurrency2.Text = .Fields("WineTasteCurrency").Value & ""
			txtYard17.Text = .Fields("WineTasteFrom").Value & ""
			txtYard18.Text = .Fields("WineTasteTo").Value & ""
			txtYard19.Text = .Fields("WineTastePhone").Value & ""
			txtYard20.Text = .Fields("WineTasteMail").Value & ""
			If Len(txtYard6.Text) <> 0 Then
				btnConnectMail.Enabled = True
			Else
				btnConnectMail.Enabled = False
			End If
			If Len(txtYard7.Text) <> 0 Then
				btnConnectInternet.Enabled = True
			Else
				btnConnectInternet.Enabled = False
			End If
			If Len(txtYard11.Text) <> 0 Then
				btnMail1.Enabled = True
			Else
				btnMail1.Enabled = False
			End If
			If Len(txtYard15.Text) <> 0 Then
				btnMail2.Enabled = True
			Else
				btnMail2.Enabled = False
			End If
			
			Try
				' The map bytes go through a memory stream into a new Bitmap. Bytes that cannot be
				' decoded are dropped by the Catch, leaving Picture2 as it was.
				If Not IsDBNull(.Fields("WineryMap").Value) Then
					abBytes = .Fields("WineryMap").Value
					memStream = New System.IO.MemoryStream(abBytes)
					curPicture = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(memStream))
					Picture2.Image = curPicture
					StretchSourcePictureFromPicture((curPicture), Picture2)
				Else
					Picture2.Image = Nothing
				End If
			Catch 
				Err.Clear()
			End Try
			
			
		End With
		curPicture = Nothing
		List3.Items.Clear()
		List3_1.Items.Clear()
		' List3 takes the wine names and List3_1 the wine type at the same index, with "????"
		' standing in when the type is empty or Null.
		If SelectWines() Then
			With rsWines
				.MoveFirst()
				Do While Not .EOF
					List3.Items.Add(.Fields("WineName").Value)
					If .Fields("WineType").Value & "" = "" Then
						List3_1.Items.Add("????")
					Else
						List3_1.Items.Add(.Fields("WineType").Value)
					End If
					.MoveNext()
				Loop 
			End With
		End If
	End Sub
	
	
	Private Sub UpdateWinery()
		On Error Resume Next
		
		' With no winery name, nothing is written, so a cleared form never overwrites the current
		' record.
		If Len(txtYard0.Text) = 0 Then
			GoTo GoToExit
		End If
		
		
		With rsWineyards
			.Fields("WineryCountry").Value = cboCountry1.Text
			.Fields("WineRegion").Value = cboRegion1.Text
			.Fields("WineRegionID").Value = CLng(txtRegionID.Text)
			.Fields("WineryName").Value = txtYard0.Text
			.Fields("WineryDescription").Value = txtYard1.Text
			.Fields("WineryAddress").Value = txtYard2.Text
			.Fields("WineryContact").Value = txtYard3.Text
			.Fields("WineryPhone").Value = txtYard4.Text
			.Fields("WineryFax").Value = txtYard5.Text
			.Fields("WineryEmail").Value = txtYard6.Text
			.Fields("WineryInternet").Value = txtYard7.Text
			' CBool of a CheckState is True for Checked (1) and also for Indeterminate (2); only
			' Unchecked (0) gives False.
			If CBool(Check1.CheckState) Then
				.Fields("OvernightStay").Value = True
			Else
				.Fields("OvernightStay").Value = False
			End If
			.Fields("OvernightStayPrice").Value = txtYard8.Text
			.Fields("OvernightStayCurrency").Value = cboCurrency0.Text
			.Fields("OvernightStayPhone").Value = txtYard9.Text
			.Fields("OvernightStayFax").Value = txtYard10.Text
			.Fields("OvernightStayMail").Value = txtYard11.Text
			If CBool(Check2.CheckState) Then
				.Fields("Holiday").Value = True
			Else
				.Fields("Holiday").Value = False
			End If
			.Fields("HolidayPrice").Value = txtYard12.Text
			.Fields("HolidayCurrency").Value = cboCurrency1.Text
			.Fields("HolidayPhone").Value = txtYard13.Text
			.Fields("HolidayFax").Value = txtYard14.Text
			.Fields("HolidayMail").Value = txtYard15.Text
			If CBool(Check3.CheckState) Then
				.Fields("WineTaste").Value = True
			Else
				.Fields("WineTaste").Value = False
			End If
			.Fields("WineTastePrice").Value = txtYard16.Text
			.Fields("WineTasteCurrency").Value = cboCurrency2.Text
			.Fields("WineTasteFrom").Value = txtYard17.Text
			.Fields("WineTasteTo").Value = txtYard18.Text
			.Fields("WineTastePhone").Value = txtYard19.Text
			.Fields("WineTasteMail").Value = txtYard20.Text
			' Writes to whatever row rsWineyards is on, which after SelectWinery is the single row
			' selected from List1.
			.Update()
		End With
		
GoToExit: 
		Exit Sub
	End Sub
	
	''' <summary>
	''' Clears the winery, picture and wine controls together, so no picture or wine of the previous
	''' winery stays on screen.
	''' </summary>
	Private Sub ClearWinery()
		On Error Resume Next
		cboCountry1.Text = ""
		cboRegion1.Text = ""
		txtRegionID.Text = ""
		txtYard0.Text = ""
		txtYard1.Text = ""
		txtYard2.Text = ""
		txtYard3.Text = ""
		txtYard4.Text = ""
		txtYard5.Text = ""
		txtYard6.Text = ""
		txtYard7.Text = ""
		Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
		txtYard8.Text = ""
		cboCurrency0.Text = ""
		txtYard9.Text = ""
		txtYard10.Text = ""
		txtYard11.Text = ""
		Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
		txtYard12.Text = ""
		cboCurrency1.Text = ""
		txtYard13.Text = ""
		txtYard14.Text = ""
		txtYard15.Text = ""
		Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
		txtYard16.Text = ""
		cboCurrency2.Text = ""
		txtYard17.Text = ""
		txtYard18.Text = ""
		txtYard19.Text = ""
		txtYard20.Text = ""
		List2.Items.Clear()
		List2_1.Items.Clear()
		txtPic0.Text = ""
		txtPic1.Text = ""
		Picture1.Image = Nothing
		Picture2.Image = Nothing
		List3.Items.Clear()
		List3_1.Items.Clear()
		
GoToExit: 
		Exit Sub
	End Sub
	
	
	Private Function SelectWinery() As Boolean
		'Returns True if Winery-record selected
		Try
			' The form-wide recordset is reopened on a query, so after this it holds only the
			' selected winery.
			If rsWineyards.State <> 0 Then rsWineyards.Close()
			
			'Include spaces in the Where clause.
			strSql = "SELECT * FROM Wineyards WHERE CLng(WineryCounter) ="
			' The key is taken from List1_1; for an item " 42 " the clause ends in "= 42". A blank
			' or non-numeric item fails here, shows the message and returns False.
			strSql = strSql & " " & CStr(CLng(Trim(CStr(List1_1.SelectedItem))))
			rsWineyards.Open(strSql, System.Type.Missing, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
			rsWineyards.MoveFirst()
			SelectWinery = True
			
		Catch
			MsgBox("Feil")
			Err.Clear()
			SelectWinery = False
		End Try
		
	End Function
	Private Sub cboRegion1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRegion1.SelectedIndexChanged
		' cboRegion1_1 is kept at the same index as cboRegion1; SelectSingleRegion then positions
		' rsWineRegion, whose LineCounter becomes the region ID that UpdateWinery saves.
		cboRegion1_1.SelectedIndex = cboRegion1.SelectedIndex
		If SelectSingleRegion() Then
			txtRegionID.Text = CStr(CLng(rsWineRegion.Fields("LineCounter").Value))
		End If
	End Sub
	Private Sub List2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.SelectedIndexChanged
		On Error Resume Next
		SavePictureRecord()
		ClearPictureFields()
		' List2_1 holds the PictureCounter at the same index as each picture name in List2.
		List2_1.SelectedIndex = List2.SelectedIndex
		ShowPictureRecord()
		
	End Sub
	
	
	Private Sub ClearPictureFields()
		On Error Resume Next
		txtPic0.Text = ""
		txtPic1.Text = ""
		Picture1.Image = Nothing
GoToExit: 
		Exit Sub
	End Sub
	
	Private Sub SavePictureRecord()
		' An empty picture name skips the save, so clearing the fields before calling this would
		' lose any edits.
		If Len(txtPic0.Text) = 0 Then
			GoTo GoToExit
		End If
		
		
		With rsWineyardPictures
			.Fields("PictureName").Value = txtPic0.Text
			.Fields("PictureDescription").Value = txtPic1.Text
			.Update()
		End With
		
		
GoToExit: 
		Exit Sub
	End Sub
	
	Private Sub ShowPictureRecord()
		On Error Resume Next
		
		' If no picture row is found, nothing is displayed and the fields stay as the caller left
		' them.
		If Not SelectPictureRecord() Then
			GoTo ErrorHandler
		End If
		
		With rsWineyardPictures
			txtPic0.Text = .Fields("PictureName").Value & ""
			txtPic1.Text = .Fields("PictureDescription").Value & ""
			' The picture bytes are decoded like the winery map into a Bitmap, which is drawn into
			' Picture1 and stretched to fit.
			If Not IsDBNull(rsWineyardPictures.Fields("Picture").Value) Then
				abBytes = rsWineyardPictures.Fields("Picture").Value
				memStream = New System.IO.MemoryStream(abBytes)
				curPicture = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(memStream))
				Picture1.Image = curPicture
				StretchSourcePictureFromPicture((curPicture), Picture1)
			Else
				Picture1.Image = Nothing
			End If
			
		End With
		
		curPicture = Nothing
		
		
ErrorHandler: 
GoToExit: 
		Exit Sub
	End Sub
	
	Private Sub ClearPictureRecord()
		txtPic0.Text = ""
		txtPic1.Text = ""
		Picture1.Image = Nothing
GoToExit: 
		Exit Sub
	End Sub
	Private Sub txtYard6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYard6.TextChanged
		
		If Len(txtYard6.Text) <> 0 Then
			btnConnectMail.Enabled = True
		Else
			btnConnectMail.Enabled = False
		End If
	End Sub
	Private Sub txtYard7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYard7.TextChanged
		
		If Len(txtYard7.Text) <> 0 Then
			btnConnectInternet.Enabled = True
		Else
			btnConnectInternet.Enabled = False
		End If
	End Sub
	Private Sub txtYard11_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYard11.TextChanged
		If Len(txtYard11.Text) <> 0 Then
			btnMail1.Enabled = True
		Else
			btnMail1.Enabled = False
		End If
	End Sub
	Private Sub txtYard15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYard15.TextChanged
		If Len(txtYard15.Text) <> 0 Then
			btnMail2.Enabled = True
		Else
			btnMail2.Enabled = False
		End If
	End Sub
	''' <summary>
	''' btnMail3 follows the same rule as the other mail buttons: enabled only when its address box
	''' holds text.
	''' </summary>
	Private Sub txtYard20_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtYard20.TextChanged
		If Len(txtYard20.Text) <> 0 Then
			btnMail3.Enabled = True
		Else
			btnMail3.Enabled = False
		End If
	End Sub
End Class
