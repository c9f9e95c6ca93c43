' Runs the party form's invitation preview, font pickers, and its location, food, beverage and
' recipe tabs. Each tab keeps a visible list of names beside a hidden list of record IDs at the
' same index. A selection becomes an ID by copying the index across, and the tab's shared ADO
' recordset is then reopened, filtered by that ID. Changing the selection or pressing New first
' writes the shown row back, then clears the boxes. New only sets m_NewRecord; the row is inserted
' when the name box loses focus, with the party ID taken from List1_1's selected item.
Partial Public Class frmParty
	Inherits System.Windows.Forms.Form

	Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
		' Fills the frmInvitation default instance with sample text so the layout can be checked
		' before anything is sent; the recipient is the literal placeholder "Name of invited
		' person".
		With frmInvitation
			If Not IsDBNull(rsPartyHeading.Fields("PartyPicture").Value) Then
				' The picture is stored as a byte array in the heading record; a null field skips
				' the whole image block and leaves any earlier picture in place.
				abBytes = rsPartyHeading.Fields("PartyPicture").Value
				'create an in-memory stream containing the bytes
				memStream = New System.IO.MemoryStream(abBytes)
				'create a bitmap from the stream
				Using srcImage As Image = Image.FromStream(memStream)
					' Copying into a new Bitmap detaches the image from the stream, which is why
					' the stream can be disposed right after while the picture is still shown.
					curPicture = New Bitmap(srcImage)
				End Using
				memStream.Dispose()
				.Picture1.Image = curPicture
				StretchSourcePictureFromPicture(curPicture, .Picture1)
				' Clearing the field drops only this form's reference; Picture1 still holds the
				' bitmap.
				curPicture = Nothing
			End If
			' The label captions come from rsPartyText, so the invitation wording follows whatever
			' text record is current there.
			.Label1.Text = rsPartyText.Fields("lblInvitLabel1").Value
			.Label2.Text = rsPartyText.Fields("lblInvitLabel2").Value
			.Label3.Text = rsPartyText.Fields("lblInvitLabel3").Value
			.Label4.Text = rsPartyText.Fields("lblInvitLabel4").Value
			' Appending "" turns a null e-mail field into an empty string instead of a DBNull.
			.lblFrom.Text = rsMyRec.Fields("E-MailAdress").Value & ""
			.lblTo.Text = "Name of invited person"
			.lblCopy.Text = ""
			.lblSubject.Text = txtPartyName.Text
			.lblDear.Text = rsPartyText.Fields("lblDear").Value & " " & "Name of invited person"
			.lblWeWouldLike.Text = rsPartyText.Fields("lblWeWouldLike").Value & " " & txtPartyDate.Text & "   " & _
				rsPartyText.Fields("lblAt").Value & " " & txtPartyTime.Text
			.lblPlace.Text = rsPartyText.Fields("lblPlace").Value & " " & txtPartyAddress.Text
			' The body is the "what" caption, the party description, three line breaks, then the
			' regards caption and the sender's first and last name.
			.lblWhat.Text = rsPartyText.Fields("lblWhat").Value & vbCrLf & txtPartyWhat.Text & _
				vbCrLf & vbCrLf & vbCrLf & rsPartyText.Fields("lblRegards").Value & vbCrLf & _
				rsMyRec.Fields("FirstName").Value & " " & rsMyRec.Fields("LastName").Value & ""
			.Show()
		End With
	End Sub
	Private Sub txtFontHead_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFontHead.MouseDown
		' Only the chosen font's name is copied into the box, not its size or style.
		With FontDialog1
			.ShowDialog()
			txtFontHead.Text = (FontDialog1.Font.Name)
		End With
	End Sub
	Private Sub txtFontRest_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFontRest.MouseDown
		With FontDialog1
			.ShowDialog()
			txtFontRest.Text = (FontDialog1.Font.Name)
		End With
	End Sub
	''' <summary>
	''' The current location is saved before the boxes are cleared, so edits to the shown row are
	''' not lost when a new one starts.
	''' </summary>
	Private Sub cmdNewLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewLocation.Click
		UpdateLocation()
		ClearLocation()
		m_NewRecord = True
		txtLocationName.Focus()
	End Sub
	Private Function SelectLocations() As Boolean
		Try
			' State is nonzero while open, so an already open recordset is closed before it is
			' reopened with the new filter.
			If rsPartyLocation.State Then rsPartyLocation.Close()
			strSql = "SELECT * FROM PartyLocation WHERE CLng(PartyCounter) ="
			' The party ID is wrapped in double quotes and compared with CLng(PartyCounter) inside
			' the query.
			strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"
			' Order Sequence
			strSql = strSql & " ORDER BY LocationName"
			rsPartyLocation.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			' MoveFirst throws on an empty result, so False means either an error or no rows; the
			' recordset may then still be open, which is why callers test State afterwards.
			rsPartyLocation.MoveFirst()
			Return True
		Catch
			Err.Clear()
			Return False
		End Try
	End Function
	Private Sub txtLocationName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationName.LostFocus
		If m_NewRecord Then
			' An empty name beeps and pulls focus back, so a new record cannot be left without a
			' name.
			If Len(txtLocationName.Text) = 0 Then
				Beep()
				txtLocationName.Focus()
				Exit Sub
			End If
			If rsPartyLocation.State = ADODB.ObjectStateEnum.adStateClosed Then
				' Open recordset
				strSql = "SELECT * FROM PartyLocation"
				' If nothing is open yet, the whole table is opened only to have a target for
				' AddNew.
				rsPartyLocation.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
				If Not (rsPartyLocation.BOF And rsPartyLocation.EOF) Then rsPartyLocation.MoveFirst()
			End If
			With rsPartyLocation
				.AddNew()
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("LocationName").Value = Trim(txtLocationName.Text)
				.Update()
				' After Update and MoveLast, RecordID is read from the current row and stored in
				' the hidden ID list.
				.MoveLast()
				lstLocation_1.Items.Add(CLng(.Fields("RecordID").Value))
				lstLocation.Items.Add(Trim(txtLocationName.Text))
				' Selecting the new last entry raises SelectedIndexChanged, which saves, clears
				' and reloads the details through the hidden ID at that same index.
				lstLocation.SelectedIndex = lstLocation.Items.Count - 1
			End With
			m_NewRecord = False
			txtLocationAddress.Focus()
		End If
	End Sub
	Private Sub lstLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLocation.SelectedIndexChanged
		UpdateLocation()
		ClearLocation()
		' The hidden ID list must have the same index as the name list, or SelectLocation would
		' fetch another record.
		lstLocation_1.SelectedIndex = lstLocation.SelectedIndex
		If SelectLocation() Then ShowLocation()
	End Sub
	Private Sub cmdDeleteLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLocation.Click
		On Error Resume Next
		' Under On Error Resume Next, a failing delete or reload is skipped and the remaining
		' steps still run.
		Dim Common, Custom, Ans, Title
		Common = 292
		Title = "DELETE RECORD"        ' Set title.
		Custom = "Do you really want to delete this Location Item Record ?" ' Set prompt.
		Ans = MsgBox(Custom, Common, Title)
		If Ans = vbYes Then    ' User chose Yes.
			' Deletes whatever row is current in rsPartyLocation, which after a selection is the
			' one selected location.
			rsPartyLocation.Delete(ADODB.AffectEnum.adAffectCurrent)
			If SelectLocations() Then
				LoadLocations()
				lstLocation.SelectedIndex = 0
			Else
				ClearLocation()
				' An open but empty recordset still reloads the list so the deleted name
				' disappears from it.
				If rsPartyLocation.State <> 0 Then LoadLocations()
			End If
		End If
	End Sub
	Private Sub chkCatering_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCatering.CheckedChanged
		' The two boxes exclude each other: checking one unchecks the other, and because each
		' handler acts only on Checked being True, the unchecking does not bounce back.
		If chkCatering.Checked Then
			chkCook.Checked = False
			' With catering chosen, the cooking tabs are hidden and the catering details are
			' loaded.
			TabControl3.Visible = False
			If SelectCatering() Then ShowCatering()
		End If
	End Sub
	Private Sub chkCook_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCook.CheckedChanged
		If chkCook.Checked Then
			chkCatering.Checked = False
			TabControl3.Visible = True
		End If
	End Sub
	Private Sub LoadRecipeType()
		' Load recipe types combo box
		On Error Resume Next
		With Me
			cboRecipeType.Items.Clear()
			lstTypeID.Items.Clear()

			' Any earlier recordset is closed first so the type list is always rebuilt from the
			' table.
			If rsRecipeTypeLanguage.State Then rsRecipeTypeLanguage.Close()
			' Open recordset
			strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
			rsRecipeTypeLanguage.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			With rsRecipeTypeLanguage
				' MoveLast then MoveFirst steps through the whole keyset before reading; on an
				' empty table the errors are skipped by On Error Resume Next.
				.MoveLast()
				.MoveFirst()
				Do While Not .EOF
					' fill the recipe types combo with the names
					cboRecipeType.Items.Add((.Fields("TypeName").Value))
					' fill a hidden list box with the RecordIDs
					lstTypeID.Items.Add(.Fields("TypeCounter").Value)
					.MoveNext()
				Loop
			End With
			' set the current recipe type to the first entry
			cboRecipeType.SelectedIndex = 0
		End With
	End Sub
	Private Sub cmdRecipes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecipes.Click
		GroupBox1.Visible = True
		LoadRecipeType()
		ListRecipes.Items.Clear()
		ListRecipes_1.Items.Clear()
		txtIngredients.Text = ""
	End Sub

	Private Sub cmdCalcFood_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalcFood.Click
		On Error Resume Next
		' A non-numeric price or quantity makes CDbl fail, and the sum box then keeps its old
		' value; 3 × 12.5 shows "37.50".
		txtFoodSumPrice.Text = Format(CDbl(txtFoodPrice.Text) * CDbl(txtFoodQuantity.Text), "###,##0.00")
	End Sub
	Private Function SelectFoods() As Boolean
		Try
			If rsPartyFood.State Then rsPartyFood.Close()
			strSql = "SELECT * FROM PartyFood WHERE CLng(PartyCounter) ="
			strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"
			' Order Sequence
			strSql = strSql & " ORDER BY FoodItem"
			rsPartyFood.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			rsPartyFood.MoveFirst()
			Return True
		Catch
			Err.Clear()
			Return False
		End Try
	End Function
	''' <summary>
	''' rsPartyFood is reused here for a single row chosen by RecordID, so after this call it no
	''' longer holds the whole party's food list.
	''' </summary>
	Private Function SelectFood() As Boolean
		Try
			If rsPartyFood.State Then rsPartyFood.Close()
			strSql = "SELECT * FROM PartyFood WHERE CLng(RecordID) ="
			strSql = strSql & """" & CLng(ListFood_1.SelectedItem) & """"
			rsPartyFood.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			rsPartyFood.MoveFirst()
			Return True
		Catch
			Err.Clear()
			Return False
		End Try
	End Function
	Private Sub cmdFoodDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFoodDelete.Click
		On Error Resume Next
		Dim Common, Custom, Ans, Title
		Common = 292
		Title = "DELETE RECORD"        ' Set title.
		Custom = "Do you really want to delete this Food Item Record ?" ' Set prompt.
		Ans = MsgBox(Custom, Common, Title)
		If Ans = vbYes Then    ' User chose Yes.
			' Deletes the current row of rsPartyFood, which after a list selection is the one food
			' record opened by SelectFood.
			rsPartyFood.Delete(ADODB.AffectEnum.adAffectCurrent)
			' The full list is reopened after the delete and the first item selected, which loads
			' its details through ListFood_SelectedIndexChanged.
			If SelectFoods() Then
				ShowListFood()
				ListFood.SelectedIndex = 0
			Else
				ListFood.Items.Clear()
				ListFood_1.Items.Clear()
				ClearFood()
				If rsPartyFood.State <> 0 Then ShowListFood()
			End If
		End If
	End Sub
	Private Sub ShowListFood()
		On Error Resume Next
		Dim sumCost As Double = 0
		ListFood.Items.Clear()
		ListFood_1.Items.Clear()
		With rsPartyFood
			.MoveFirst()
			Do While Not .EOF
				' fill the food list with the names
				ListFood.Items.Add((.Fields("FoodItem").Value))
				ListFood_1.Items.Add(CLng(.Fields("RecordID").Value))
				' A null FoodItemSumPrice raises an error here that is skipped, so that row adds
				' nothing to the sum.
				sumCost = sumCost + .Fields("FoodItemSumPrice").Value
				.MoveNext()
			Loop
		End With
		' Two decimals with grouping: a sum of 1234.5 shows as "1,234.50".
		txtFoodSumCost.Text = Format(sumCost, "###,##0.00")
		' The catering total is the food, beverage and drinks sums, so rebuilding one list does not
		' count it twice: food 50 with beverages 25.5 and no drinks shows "75.50". A sum box that
		' cannot be converted skips the line under On Error Resume Next.
		txtTotCatering.Text = Format(CDbl(txtFoodSumCost.Text) + CDbl(txtBeverageSumCost.Text) + CDbl(txtDrinksSumCost.Text), "###,##0.00")
	End Sub
	Private Sub cmdFoodNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFoodNew.Click
		UpdateFood()
		ClearFood()
		m_NewRecord = True
		txtFoodName.Focus()
	End Sub
	Private Sub txtFoodName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFoodName.LostFocus
		On Error Resume Next
		If m_NewRecord Then
			If Len(txtFoodName.Text) = 0 Then
				Beep()
				txtFoodName.Focus()
				Exit Sub
			End If
			If rsPartyFood.State = ADODB.ObjectStateEnum.adStateClosed Then
				' Open recordset
				strSql = "SELECT * FROM PartyFood"
				rsPartyFood.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			End If
			With rsPartyFood
				.AddNew()
				' The new food row is tied to the party whose ID is selected in List1_1.
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("FoodItem").Value = Trim(txtFoodName.Text)
				.Update()
				.MoveLast()
				ListFood.Items.Add(Trim(txtFoodName.Text))
				ListFood_1.Items.Add(CLng(.Fields("RecordID").Value))
				' Setting the index raises ListFood_SelectedIndexChanged, which loads the new row
				' through the ID added just before.
				ListFood.SelectedIndex = ListFood.Items.Count - 1
			End With
			m_NewRecord = False
		End If
	End Sub
	Private Sub cboRecipeType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRecipeType.SelectedIndexChanged
		ListRecipes.Items.Clear()
		ListRecipes_1.Items.Clear()
		txtIngredients.Text = ""
		' The type IDs were loaded in the same order as the combo, so the index maps a type name
		' to its TypeCounter.
		lstTypeID.SelectedIndex = cboRecipeType.SelectedIndex
		If SelectRecipes() Then LoadlstRecipes()
	End Sub
	Private Function SelectRecipe() As Boolean
		Try
			If rsRecipe.State Then rsRecipe.Close()
			strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
			' The query uses RecipeCounter, the ID stored in ListRecipes_1, and yields one recipe
			' row.
			strSql = strSql & """" & CLng(ListRecipes_1.SelectedItem) & """"
			rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			rsRecipe.MoveFirst()
			Return True
		Catch
			Err.Clear()
			Return False
		End Try
	End Function
	Private Function SelectRecipes() As Boolean
		Try
			If rsRecipe.State Then rsRecipe.Close()
			strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
			strSql = strSql & """" & CLng(lstTypeID.SelectedItem) & """"
			' Order Sequence
			strSql = strSql & " ORDER BY Name"
			rsRecipe.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			rsRecipe.MoveFirst()
			Return True
		Catch
			Err.Clear()
			Return False
		End Try
	End Function
	Private Sub LoadlstRecipes()
		On Error Resume Next
		ListRecipes.Items.Clear()
		ListRecipes_1.Items.Clear()
		With rsRecipe
			.MoveFirst()
			Do While Not .EOF
				' fill the recipe list with the names
				ListRecipes.Items.Add(.Fields("Name").Value & "")
				ListRecipes_1.Items.Add(.Fields("RecipeCounter").Value)
				.MoveNext()
			Loop
		End With
		' set the current recipe to the first entry
		ListRecipes.SelectedIndex = 0
	End Sub

	Private Sub ListRecipes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListRecipes.SelectedIndexChanged
		txtIngredients.Text = ""
		ListRecipes_1.SelectedIndex = ListRecipes.SelectedIndex
		' SelectRecipe closes and reopens rsRecipe with one row, so this relies on the recipe list
		' having been filled already.
		If SelectRecipe() Then
			' Update ingredients
			txtIngredients.Text = rsRecipe.Fields("Ingredients").Value & ""
		End If
	End Sub
	Private Sub ListFood_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListFood.SelectedIndexChanged
		' The food that was shown before is saved before the boxes are cleared for the new
		' selection.
		UpdateFood()
		ClearFood()
		ListFood_1.SelectedIndex = ListFood.SelectedIndex
		If SelectFood() Then ShowFood()
	End Sub
	Private Sub ShowFood()
		On Error Resume Next
		With rsPartyFood
			txtFoodName.Text = .Fields("FoodItem").Value
			txtFoodQuantity.Text = .Fields("FoodItemQuantity").Value
			txtFoodPrice.Text = Format(.Fields("FoodItemAPrice").Value, "###,##0.00")
			txtFoodSumPrice.Text = Format(.Fields("FoodItemSumPrice").Value, "###,##0.00")
			txtFoodNotes.Text = .Fields("FoodNotes").Value & ""
		End With
	End Sub
	Private Sub UpdateFood()
		On Error Resume Next
		' Nothing is written when the party is catered or when no food name is shown, so a cleared
		' form never overwrites a row.
		If rsPartyHeading.Fields("PartyCatering").Value Then Exit Sub
		If Len(txtFoodName.Text) = 0 Then Exit Sub
		With rsPartyFood
			.Fields("FoodItem").Value = txtFoodName.Text
			' The text box values are assigned straight to the fields; a value that cannot be
			' stored raises an error that is skipped, and the other fields are still written.
			.Fields("FoodItemQuantity").Value = txtFoodQuantity.Text
			.Fields("FoodItemAPrice").Value = txtFoodPrice.Text
			.Fields("FoodItemSumPrice").Value = txtFoodSumPrice.Text
			.Fields("FoodNotes").Value = txtFoodNotes.Text
			.Update()
		End With
	End Sub
	Private Sub ClearFood()
		txtFoodName.Text = ""
		' Zero is converted to the text "0", so the calculation button can still run CDbl on empty
		' entries.
		txtFoodQuantity.Text = 0
		txtFoodPrice.Text = 0
		txtFoodSumPrice.Text = 0
		txtFoodNotes.Text = ""
	End Sub
	Private Sub ListBeverage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBeverage.SelectedIndexChanged
		UpdateBeverage()
		ClearBeverage()
		' Keeps the hidden beverage ID list at the same index before the selected beverage is
		' opened.
		ListBeverage_1.SelectedIndex = ListBeverage.SelectedIndex
		If SelectBeverage() Then ShowBeverage()
	End Sub
	Private Sub ShowBeverage()
		On Error Resume Next
		With rsPartyBeverage
			txtBeverageName.Text = .Fields("BeverageItem").Value
			txtBeverageQuantity.Text = .Fields("BeverageQuantity").Value
			txtBeveragePrice.Text = Format(.Fields("BeverageItemAPrice").Value, "###,##0.00")
			txtBeverageSumPrice.Text = Format(.Fields("BeverageItemSumPrice").Value, "###,##0.00")
			txtBeverageNotes.Text = .Fields("BeverageNotes").Value & ""
		End With
	End Sub
	Private Sub cmdBeverageNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBeverageNew.Click
		UpdateBeverage()
		ClearBeverage()
		m_NewRecord = True
		txtBeverageName.Focus()
	End Sub
	Private Sub cmdBeverageDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBeverageDelete.Click
		On Error Resume Next
		Dim Common, Custom, Ans, Title
		Common = 292
		Title = "DELETE RECORD"        ' Set title.
		Custom = "Do you really want to delete this Beverage Item Record ?" ' Set prompt.
		Ans = MsgBox(Custom, Common, Title)
		If Ans = vbYes Then    ' User chose Yes.
			' Deletes the current row of rsPartyBeverage, then reopens the party's beverages and
			' selects the first one.
			rsPartyBeverage.Delete(ADODB.AffectEnum.adAffectCurrent)
			If SelectBeverages() Then
				ShowListBeverage()
				ListBeverage.SelectedIndex = 0
			Else
				ClearBeverage()
				If rsPartyBeverage.State <> 0 Then ShowListBeverage()
			End If
		End If
	End Sub
	Private Sub txtBeverageName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBeverageName.LostFocus
		On Error Resume Next
		If m_NewRecord Then
			If Len(txtBeverageName.Text) = 0 Then
				Beep()
				txtBeverageName.Focus()
				Exit Sub
			End If
			If rsPartyBeverage.State = ADODB.ObjectStateEnum.adStateClosed Then
				' Open recordset
				strSql = "SELECT * FROM PartyBeverage"
				rsPartyBeverage.Open(strSql, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			End If
			With rsPartyBeverage
				.AddNew()
				' The new beverage row gets the party ID selected in List1_1, the same key used
				' for food and locations.
				.Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
				.Fields("BeverageItem").Value = Trim(txtBeverageName.Text)
				.Update()
				.MoveLast()
				ListBeverage.Items.Add(Trim(txtBeverageName.Text))
				ListBeverage_1.Items.Add(CLng(.Fields("RecordID").Value))
				' Selecting the new last entry raises ListBeverage_SelectedIndexChanged, which
				' uses the RecordID added just before it.
				ListBeverage.SelectedIndex = ListBeverage.Items.Count - 1
			End With
			m_NewRecord = False
		End If
	End Sub
	Private Sub cmdCalcWine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalcWine.Click
		On Error Resume Next
		' Quantity and price both go through CDbl, so a beverage quantity of 2.5 × 4.00 gives
		' "10.00", just as the food calculation keeps the fraction.
		txtBeverageSumPrice.Text = Format(CDbl(txtBeveragePrice.Text) * CDbl(txtBeverageQuantity.Text), "###,##0.00")
	End Sub
End Class
