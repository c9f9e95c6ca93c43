' Loads, shows and saves one party's records through ADODB recordsets held at form level:
' rsPartyHeading for the party itself, rsPartyCatering, rsPartyBeverage and rsPartyDrinks, plus
' others opened elsewhere in the class. Choosing a party in List1 drives everything: the handler
' writes pending edits back to the open recordsets and clears the inputs, then aligns the hidden
' List1_1, whose selected item holds the party counter. It then reopens each recordset filtered by
' that counter and fills the visible lists. Each Select function returns False instead of raising,
' so callers only fill a list when rows came back. Visible lists are paired with hidden "_1" lists
' of RecordIDs at matching indexes. The picture buttons store image bytes in the PartyPicture
' field of the current heading row.
Imports ADODB
Imports System.IO
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens the shared rsPartyCatering on the rows for the party counter in List1_1. State is
    ''' nonzero when the recordset is open, so it is closed first and can be reopened. The result is
    ''' True only if the open and the MoveFirst both succeed. On an empty result ADO raises on
    ''' MoveFirst, so the handler returns False and the caller skips ShowCatering.
    ''' </summary>
    Private Function SelectCatering() As Boolean
        'Selects all filters in the CateringSchedule table for the selected recipe
        On Error GoTo ErrorHandler
        SelectCatering = True
        If rsPartyCatering.State Then rsPartyCatering.Close()
        strSql = "SELECT * FROM PartyCatering WHERE CLng(PartyCounter) ="
        ' CLng then CStr normalises the selected counter, so a selected item of 42 gives the text
        ' = "42" at the end of the query. A value CLng cannot convert raises and lands in
        ' ErrorHandler.
        strSql = strSql & """" & CStr(CLng(List1_1.SelectedItem)) & """"
        rsPartyCatering.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsPartyCatering.MoveFirst()
        Exit Function

ErrorHandler:
        ' The error is cleared so it does not linger in Err for later On Error Resume Next code;
        ' failure is reported only through the False result.
        Err.Clear()
        SelectCatering = False
    End Function
    Private Function SelectThisParty() As Boolean
        'This is just a safety measure
        'If no record is selected, it will indicate the user

        On Error GoTo ErrorHandler
        ' Follows the same open-then-MoveFirst scheme as SelectCatering. In the List1 handler, a
        ' True result gates ShowParty and the picture load.
        SelectThisParty = True
        If rsPartyHeading.State Then rsPartyHeading.Close()
        strSql = "SELECT * FROM PartyHeading WHERE CLng(PartyCounter) ="
        strSql = strSql & """" & CStr(CLng(List1_1.SelectedItem)) & """"
        strSql = strSql & " ORDER BY PartyDate"
        rsPartyHeading.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsPartyHeading.MoveFirst()
        Exit Function

ErrorHandler:
        Err.Clear()
        SelectThisParty = False
    End Function
    Private Sub ShowParty()
        ' Copies the current rsPartyHeading row into the form's inputs, so SelectThisParty must
        ' have positioned it first.
        With rsPartyHeading
            txtPartyName.Text = .Fields("PartyName").Value

            ' Date and time boxes are written only when the field holds a date, so a Null value
            ' leaves whatever text the box already had.
            If IsDate(.Fields("PartyDate").Value) Then
                txtPartyDate.Text = Format(.Fields("PartyDate").Value, m_strDateFormat)
            End If

            If IsDate(.Fields("PartyTime").Value) Then
                txtPartyTime.Text = Format(.Fields("PartyTime").Value, m_strTimeFormat)
            End If

            ' Concatenating with an empty string turns a Null field into empty text. The adult and
            ' children counts below are assigned without it.
            txtPartyAddress.Text = .Fields("PartyAddress").Value & ""
            txtPartyWhat.Text = .Fields("PartyNote").Value & ""

            txtNumberAdults.Text = .Fields("PartyNoAdults").Value
            txtNumberChildren.Text = .Fields("PartyChildren").Value

            txtPartyMenu.Text = .Fields("PartyMenu").Value & ""

            txtPartyOrganizer.Text = .Fields("PartyOrganizingOfficer").Value & ""

            'Contact person and Invitation has been changed to check boxes
            If .Fields("PartyCatering").Value Then
                chkCatering.Checked = True
                chkCook.Checked = False
                TabControl3.Visible = False
            Else
                chkCatering.Checked = False
                chkCook.Checked = True
                TabControl3.Visible = True
            End If
            ' These boxes are only ever set to checked here; a false field leaves the box as it
            ' was.
            If .Fields("PartyInvitationCancel").Value Then
                chkCancel.Checked = True
            End If
            If .Fields("PartyInvitationSend").Value Then
                chkSend.Checked = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills three parallel lists from rsPartyToDo, so index i in ListToDo, ListToDo_1 and
    ''' ListToDo2 describes the same row. It reads from the current position without MoveFirst, so
    ''' it relies on SelectPartyToDos leaving the cursor on the first row.
    ''' </summary>
    Private Sub LoadListToDo()
        Dim rs As Recordset
        ListToDo.Items.Clear()
        ListToDo_1.Items.Clear()
        ListToDo2.Items.Clear()

        rs = rsPartyToDo
        While Not rs.EOF
            ListToDo.Items.Add(rs.Fields("DateToDo").Value)
            ListToDo_1.Items.Add(CLng(rs.Fields("RecordID").Value))
            ListToDo2.Items.Add(rs.Fields("ToName").Value)
            rs.MoveNext()
        End While
        ' Only the local reference is dropped; rsPartyToDo itself stays open for later use.
        rs = Nothing
    End Sub

#Region "BEVERAGE"
    ''' <summary>
    ''' Opens every beverage row of the selected party, sorted by item name, into the shared
    ''' rsPartyBeverage that ShowListBeverage walks.
    ''' </summary>
    Private Function SelectBeverages() As Boolean
        On Error GoTo ErrorHandler
        SelectBeverages = True
        If rsPartyBeverage.State Then rsPartyBeverage.Close()
        strSql = "SELECT * FROM PartyBeverage WHERE CLng(PartyCounter) ="
        strSql = strSql & """" & CStr(CLng(List1_1.SelectedItem)) & """"
        strSql = strSql & " ORDER BY BeverageItem"
        rsPartyBeverage.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsPartyBeverage.MoveFirst()
        Exit Function
ErrorHandler:
        Err.Clear()
        SelectBeverages = False
    End Function
    ''' <summary>
    ''' Reuses rsPartyBeverage for a single row chosen by the RecordID in ListBeverage_1. This
    ''' replaces the whole-party result, so UpdateBeverage then writes to that row, and
    ''' SelectBeverages must run again before the list can be rebuilt.
    ''' </summary>
    Private Function SelectBeverage() As Boolean
        On Error GoTo ErrorHandler
        SelectBeverage = True
        If rsPartyBeverage.State Then rsPartyBeverage.Close()
        strSql = "SELECT * FROM PartyBeverage WHERE CLng(RecordID) ="
        strSql = strSql & """" & CStr(CLng(ListBeverage_1.SelectedItem)) & """"
        rsPartyBeverage.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsPartyBeverage.MoveFirst()
        Exit Function
ErrorHandler:
        Err.Clear()
        SelectBeverage = False
    End Function
    Private Sub ClearBeverage()
        txtBeverageName.Text = ""
        ' Numeric boxes are reset to 0 rather than left empty, so later CDbl reads of them get a
        ' number.
        txtBeverageQuantity.Text = 0
        txtBeveragePrice.Text = 0
        txtBeverageSumPrice.Text = 0
        txtBeverageNotes.Text = ""
    End Sub
    Private Sub ShowListBeverage()
        On Error Resume Next
        Dim dblSumBeverage As Double
        Dim rs As Recordset

        ListBeverage.Items.Clear()
        ListBeverage_1.Items.Clear()
        rs = rsPartyBeverage
        ' MoveFirst rewinds the cursor, since SelectBeverages may have left it anywhere. Under On
        ' Error Resume Next, a failing step is skipped and the loop goes on.
        rs.MoveFirst()
        While Not rs.EOF
            ListBeverage.Items.Add(rs.Fields("BeverageItem").Value)
            ListBeverage_1.Items.Add(CLng(rs.Fields("RecordID").Value))
            ' The running total adds each row's stored line sum; it does not recompute quantity
            ' times price. Rows of 10 and 15.5 give 25.5.
            dblSumBeverage += rs.Fields("BeverageItemSumPrice").Value
            rs.MoveNext()
        End While
        rs = Nothing
        txtBeverageSumCost.Text = Format(dblSumBeverage, "###,##0.00")
        ' The catering total is set from the food, beverage and drinks sums, not added to, so a
        ' rebuilt list is not counted twice. Example: food 100.00 and beverages of 25.5 give
        ' "125.50". A sum of 1234.5 shows as "1,234.50".
        txtTotCatering.Text = Format(CDbl(txtFoodSumCost.Text) + CDbl(txtBeverageSumCost.Text) + CDbl(txtDrinksSumCost.Text), "###,##0.00")
    End Sub

    ''' <summary>
    ''' Writes the beverage inputs into the current rsPartyBeverage row and saves it with Update.
    ''' Because of On Error Resume Next, a field that cannot take its text is skipped and the rest
    ''' are still written.
    ''' </summary>
    Private Sub UpdateBeverage()
        On Error Resume Next
        Dim rs As Recordset

        ' This reads rsPartyHeading, so in the List1 handler it must run before SelectThisParty
        ' reopens the heading on the new party. A catered party has no beverage rows to write.
        If CBool(rsPartyHeading.Fields("PartyCatering").Value) = True Then Exit Sub
        'check if there are any records-this frame is in use
        If Len(txtBeverageName.Text) = 0 Then Exit Sub

        rs = rsPartyBeverage
        rs.Fields("BeverageItem").Value = txtBeverageName.Text
        rs.Fields("BeverageQuantity").Value = txtBeverageQuantity.Text
        rs.Fields("BeverageItemAPrice").Value = txtBeveragePrice.Text
        rs.Fields("BeverageItemSumPrice").Value = txtBeverageSumPrice.Text
        rs.Fields("BeverageNotes").Value = txtBeverageNotes.Text

        rs.Update()
        rs = Nothing

    End Sub

#End Region

#Region "DRINKS"
    ''' <summary>
    ''' Does for PartyDrinks what SelectBeverages does for beverages. The rows are sorted by
    ''' DrinksItem, and the result lands in the shared rsPartyDrinks.
    ''' </summary>
    Private Function SelectDrinks() As Boolean
        On Error GoTo ErrorHandler
        SelectDrinks = True
        If rsPartyDrinks.State Then rsPartyDrinks.Close()
        strSql = "SELECT * FROM PartyDrinks WHERE CLng(PartyCounter) ="
        strSql = strSql & """" & CStr(CLng(List1_1.SelectedItem)) & """"
        strSql = strSql & " ORDER BY DrinksItem"
        rsPartyDrinks.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsPartyDrinks.MoveFirst()
        Exit Function
ErrorHandler:
        Err.Clear()
        SelectDrinks = False
    End Function
    ''' <summary>
    ''' Narrows rsPartyDrinks to the single row whose RecordID sits in ListDrinks_1. UpdateDrinks
    ''' then writes to that row.
    ''' </summary>
    Private Function SelectDrink() As Boolean
        On Error GoTo ErrorHandler
        SelectDrink = True
        If rsPartyDrinks.State Then rsPartyDrinks.Close()
        strSql = "SELECT * FROM PartyDrinks WHERE CLng(RecordID) ="
        strSql = strSql & """" & CStr(CLng(ListDrinks_1.SelectedItem)) & """"
        rsPartyDrinks.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsPartyDrinks.MoveFirst()
        Exit Function
ErrorHandler:
        Err.Clear()
        SelectDrink = False
    End Function
    Private Sub ClearDrinks()
        txtDrinksName.Text = ""
        ' As in ClearBeverage, the numeric inputs become 0 so that later numeric conversions
        ' succeed.
        txtDrinksQuantity.Text = 0
        txtDrinksPrice.Text = 0
        txtDrinksSumPrice.Text = 0
        txtDrinksNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Same scheme as ShowListBeverage. txtTotCatering is set to the food, beverage and drinks
    ''' sums.
    ''' </summary>
    Private Sub ShowListDrinks()
        On Error Resume Next
        Dim dblSumDrink As Double
        Dim rs As Recordset
        ListDrinks.Items.Clear()
        ListDrinks_1.Items.Clear()
        rs = rsPartyDrinks
        rs.MoveFirst()
        While Not rs.EOF
            ListDrinks.Items.Add(rs.Fields("DrinksItem").Value)
            ListDrinks_1.Items.Add(CLng(rs.Fields("RecordID").Value))
            ' Each row's DrinksItemSumPrice is summed as stored. For example, 12 and 8.25 give
            ' 20.25, shown as "20.25".
            dblSumDrink += rs.Fields("DrinksItemSumPrice").Value
            rs.MoveNext()
        End While
        rs = Nothing

        txtDrinksSumCost.Text = Format(dblSumDrink, "###,##0.00")
        txtTotCatering.Text = Format(CDbl(txtFoodSumCost.Text) + CDbl(txtBeverageSumCost.Text) + CDbl(txtDrinksSumCost.Text), "###,##0.00")
    End Sub

    Private Sub UpdateDrinks()
        On Error Resume Next
        Dim rs As Recordset

        ' Like UpdateBeverage, this skips catered parties and reads the heading row that is still
        ' open, before the party switch reopens it.
        If CBool(rsPartyHeading.Fields("PartyCatering").Value) = True Then Exit Sub
        'check if there are any records-this frame is in use
        If Len(txtDrinksName.Text) = 0 Then Exit Sub

        rs = rsPartyDrinks
        rs.Fields("DrinksItem").Value = Me.txtDrinksName.Text
        rs.Fields("DrinksQuantity").Value = txtDrinksQuantity.Text
        rs.Fields("DrinksItemAPrice").Value = txtDrinksPrice.Text
        rs.Fields("DrinksItemSumPrice").Value = txtDrinksSumPrice.Text
        rs.Fields("DrinksNotes").Value = txtDrinksNotes.Text

        rs.Update()
        rs = Nothing
    End Sub

#End Region

    Private Sub List1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged


        On Error Resume Next
        ' The flag stays True while the previous party's edits are saved and the inputs cleared,
        ' and it is reset once the pass is done.
        boolListShift = True
        ' Each Update runs before its Clear, because the Update reads the text boxes. Clearing
        ' first would write empty values or skip the save.
        Call UpdateParty()
        Call UpdateParticipants()
        Call ClearParticipants()

        Call UpdatePartyToDo()
        Call ClearPartyToDo()

        Call ClearFields()

        Call UpdateCatering()
        Call ClearCatering()
        Call UpdateAttire()
        Call ClearAttire()
        Call UpdateBakery()
        Call ClearBakery()
        Call UpdateEntertainment()
        Call ClearEntertainment()
        Call UpdateDecorations()
        Call ClearDecorations()
        Call UpdateLocation()
        Call ClearLocation()
        Call UpdateAudioVisual()
        Call ClearAudioVisual()
        Call UpdateLodging()
        Call ClearLodging()
        Call UpdateSecurity()
        Call ClearSecurity()
        Call UpdateTransport()
        Call ClearTransport()

        Call UpdatePhoto()
        Call ClearPhoto()

        Call UpdatePartyText()
        Call ClearPartyText()

        Call UpdateGifts()
        Call ClearGifts()

        Call UpdatePromotion()
        Call ClearPromotion()

        Call UpdateCleaning()
        Call ClearCleaning()

        Call UpdateExtra()
        Call ClearExtra()

        Call UpdateFood()
        Call ClearFood()
        Call UpdateBeverage()
        Call ClearBeverage()
        Call UpdateDrinks()
        Call ClearDrinks()

        Call ClearSumTotal()

        boolListShift = False

        ' List1_1 and List2 are kept at the same index as List1. Every Select function reads the
        ' counter from List1_1.SelectedItem, so this must happen before any of them runs.
        List1_1.SelectedIndex = List1.SelectedIndex
        List2.SelectedIndex = List1.SelectedIndex

        If SelectThisParty() = True Then
            ShowParty()
            ' A Null picture field means no picture, and the preview is emptied.
            If Not IsDBNull(rsPartyHeading.Fields("PartyPicture").Value) Then
                abBytes = rsPartyHeading.Fields("PartyPicture").Value
                memStream = New MemoryStream(abBytes)
                ' The decoded image is copied into a new Bitmap, because an Image from FromStream
                ' needs its stream kept open. The copy allows the stream to be disposed right
                ' after.
                Using srcImage As Image = Image.FromStream(memStream)
                    curPicture = New Bitmap(srcImage)
                End Using
                memStream.Dispose()
                Me.Picture1.Image = curPicture

                Call StretchSourcePictureFromPicture(curPicture, Picture1)
                curPicture = Nothing

            Else
                Me.Picture1.Image = Nothing
            End If
        End If

        ' Lists and sum boxes are emptied before reloading. Sections that are skipped or return no
        ' rows then show empty lists and 0, and the CDbl reads in ShowListBeverage and
        ' ShowListDrinks find numbers.
        ListFood.Items.Clear()
        ListFood_1.Items.Clear()
        txtFoodSumCost.Text = 0
        ListBeverage.Items.Clear()
        ListBeverage_1.Items.Clear()
        txtBeverageSumCost.Text = 0
        ListDrinks.Items.Clear()
        ListDrinks_1.Items.Clear()
        txtDrinksSumCost.Text = 0

        ' This decides which lists load. A catered party gets only the catering row. Otherwise
        ' food, beverages and drinks load, and txtTotCatering shows their sums.
        If rsPartyHeading.Fields("PartyCatering").Value Then
            If SelectCatering() = True Then
                ShowCatering()
            End If
        Else 'only food-beverages-drinks
            If SelectFoods() = True Then
                ShowListFood()
                ' Index 0 is selected only after a True Select, which means MoveFirst found at
                ' least one row, so the list is not empty.
                ListFood.SelectedIndex = 0
            End If
            If SelectBeverages() Then
                ShowListBeverage()
                ListBeverage.SelectedIndex = 0
            End If
            If SelectDrinks() Then
                ShowListDrinks()
                ListDrinks.SelectedIndex = 0
            End If
        End If

        ' The sections below follow the same pattern: clear the list pair and its sum, then load
        ' and select the first row only if the query returned rows.
        ListParticipants.Items.Clear()
        ListParticipants_1.Items.Clear()
        If SelectParticipants() Then
            LoadListParticipants()
            ListParticipants.SelectedIndex = 0
        End If


        ListAttire.Items.Clear()
        ListAttire_1.Items.Clear()
        txtAttireSumCost.Text = 0

        If SelectAttires() Then
            ShowListAttire()
            ListAttire.SelectedIndex = 0
        End If

        listBakery.Items.Clear()
        ListBakery_1.Items.Clear()
        txtBakerySumCost.Text = 0

        If SelectBakeries() Then
            ShowlistBakery()
            listBakery.SelectedIndex = 0
        End If

        ListEntertainment.Items.Clear()
        ListEntertainment_1.Items.Clear()
        txtEntertainmentSumCost.Text = 0

        If SelectEntertainments() Then
            ShowListEntertainment()
            ListEntertainment.SelectedIndex = 0
        End If

        ListDecorations.Items.Clear()
        ListDecorations_1.Items.Clear()
        txtDecorationSumCost.Text = 0

        If SelectDecorations() Then
            ShowListDecorations()
            ListDecorations.SelectedIndex = 0
        End If

        lstLocation.Items.Clear()
        lstLocation_1.Items.Clear()
        txtLocationCostSum.Text = 0

        If SelectLocations() = True Then
            LoadLocations()
            lstLocation.SelectedIndex = 0
        End If


        ListAudioVisual.Items.Clear()
        ListAudioVisual_1.Items.Clear()
        txtAudioVisualSumCost.Text = 0

        If SelectAudioVisuals() Then
            ShowListAudioVisual()
            ListAudioVisual.SelectedIndex = 0
        End If


        ListLodging.Items.Clear()
        ListLodging_1.Items.Clear()
        txtLodgingSumCost.Text = 0

        If SelectLodgings() Then
            ShowListLodging()
            ListLodging.SelectedIndex = 0
        End If

        ListSecurity.Items.Clear()
        ListSecurity_1.Items.Clear()
        txtSecuritySumCost.Text = 0

        If SelectSecurities() Then
            ShowListSecurity()
            ListSecurity.SelectedIndex = 0
        End If

        ListTransport.Items.Clear()
        ListTransport_1.Items.Clear()
        txtTransportationSumCost.Text = 0

        If SelectTransportations() Then
            ShowListTransport()
            ListTransport.SelectedIndex = 0
        End If

        ListPhoto.Items.Clear()
        ListPhoto_1.Items.Clear()
        txtPhotoSumCost.Text = 0

        If SelectPhotos() Then
            ShowListPhoto()
            ListPhoto.SelectedIndex = 0
        End If

        ListGifts.Items.Clear()
        ListGifts_1.Items.Clear()
        txtGiftSumCost.Text = 0

        If SelectGifts() Then
            ShowListGifts()
            ListGifts.SelectedIndex = 0
        End If

        ' Party text has no list and no sum, so it is only shown when its row exists.
        If SelectPartyText() Then
            ShowPartyText()
        End If

        ListPromotional.Items.Clear()
        ListPromotional_1.Items.Clear()
        txtPromotionalSumCost.Text = 0

        If SelectPromotions() Then
            ShowListPromotion()
            ListPromotional.SelectedIndex = 0
        End If

        ListCleaning.Items.Clear()
        ListCleaning_1.Items.Clear()
        txtCleaningSumCost.Text = 0

        If SelectCleanings() Then
            ShowListCleaning()
            ListCleaning.SelectedIndex = 0
        End If


        ListExtra.Items.Clear()
        ListExtra_1.Items.Clear()
        txtExtraSumCost.Text = 0

        If SelectExtras() Then
            ShowListExtra()
            ListExtra.SelectedIndex = 0
        End If

        ListToDo.Items.Clear()
        ListToDo_1.Items.Clear()

        If SelectPartyToDos() Then
            LoadListToDo()
            ListToDo.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdNewPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewPic.Click
        ' With On Error Resume Next, a file that cannot be read as an image does not stop the
        ' handler; the following steps still run.
        On Error Resume Next
        With Cmd1
            .FileName = ""
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"

            .FilterIndex = 1
            .ShowDialog()

            ' An empty file name after the dialog means nothing was chosen, so the heading row is
            ' left untouched.
            If Len(.FileName) = 0 Then Exit Sub

            curPicture = New Bitmap(.FileName)
            Me.Picture1.Image = curPicture

            Call StretchSourcePictureFromPicture(curPicture, Picture1)

            ' The file's raw bytes are read through a binary ADODB.Stream and saved to
            ' PartyPicture at once, so the stored picture keeps the file's own encoding.
            m_myStm = New ADODB.Stream
            m_myStm.Type = StreamTypeEnum.adTypeBinary
            m_myStm.Open()
            m_myStm.LoadFromFile(.FileName)

            With rsPartyHeading
                .Fields("PartyPicture").Value = m_myStm.Read
                .Update()
            End With

            m_myStm.Close()
            curPicture = Nothing
        End With
    End Sub

    Private Sub cmdDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletePic.Click
        On Error Resume Next
        Dim ProjMsg
        Dim Title, Msg, Style
        Style = vbYesNo + vbQuestion + vbDefaultButton2    ' Define buttons.
        Title = ("DELETE RECORD")    ' Define title.
        Msg = ("Do you really want to delete this Party Picture ?")
        ProjMsg = MsgBox(Msg, Style, Title)
        ' vbDefaultButton2 makes No the default answer, so pressing Enter keeps the picture; the
        ' row changes only on Yes.
        If ProjMsg = vbYes Then
            With rsPartyHeading
                ' The picture is set to Null, which ShowParty and the preview take as no picture.
                .Fields("PartyPicture").Value = DBNull.Value
                ' The format field is emptied together with the picture.
                .Fields("PartyPictureFormat").Value = ""
                .Update()
                Me.Picture1.Image = Nothing
            End With
        End If

    End Sub

    Private Sub cmdCopyPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyPic.Click
        'This copies the image from the Image control to the clipboard
        My.Computer.Clipboard.Clear()
        ' The clipboard is cleared first, so with no picture shown it ends up empty.
        If Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Picture1.Image)
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        Dim ImageStream As New System.IO.MemoryStream()
        On Error Resume Next

        ' GetImage returns Nothing when the clipboard holds no image, and that case goes to the
        ' message instead.
        If Not My.Computer.Clipboard.GetImage() Is Nothing Then
            Picture1.Image = My.Computer.Clipboard.GetImage
            'Display it if the clipboard contains a valid image
            Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
            curPicture = New Bitmap(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))

            curPicture.Save(ImageStream, curPicture.RawFormat)
            abBytes = ImageStream.ToArray

            With rsPartyHeading
                ' AppendChunk adds the bytes to PartyPicture, and Update saves the heading row
                ' straight away.
                .Fields("PartyPicture").AppendChunk(abBytes)
                .Update()
            End With

            Call StretchSourcePictureFromPicture(curPicture, Picture1)

        Else
            MsgBox("The Clipbord does not contain any valid image!")
        End If

        curPicture = Nothing
        ' The clipboard is cleared after a paste, in both branches.
        My.Computer.Clipboard.Clear()

    End Sub

End Class
