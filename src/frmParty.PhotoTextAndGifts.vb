' Edits the photo, gift and promotional records and the invitation text of the party selected in
' List1_1, each held in its own ADODB recordset that the form shares across its routines. Each
' section follows one pattern: a Select function reopens its recordset with a filtered query and
' reports success, a Show routine copies the current row into text boxes, an Update routine writes
' the boxes back, and a Clear routine blanks them. Paired lists hold names for display and
' RecordIDs at the same index, so picking a name first saves the boxes to the row still current
' and then loads the chosen one. New photo and gift rows are created when the name box loses focus
' while the shared m_NewRecord flag is set.
Imports ADODB

Partial Public Class frmParty
    Inherits System.Windows.Forms.Form
#Region "Photo"

    ''' <summary>
    ''' Copies the current rsPartyPhoto row into the boxes. PhotoName gets no &amp; "" so a Null is
    ''' not turned into an empty string, and the price is shown with two decimals and thousands
    ''' separators, e.g. 1234.5 shows as 1,234.50.
    ''' </summary>
    Private Sub ShowPhoto()
        With rsPartyPhoto
            txtPhotoName.Text = .Fields("PhotoName").Value
            txtPhotoAddress.Text = .Fields("PhotoAddress").Value & ""
            txtPhotoMail.Text = .Fields("PhotoMail").Value & ""
            txtPhotoPhone.Text = .Fields("PhotoPhone").Value & ""
            txtPhotoContact.Text = .Fields("PhotoContact").Value & ""
            txtPhotoWhat.Text = .Fields("PhotoWhat").Value & ""
            txtPhotoPrice.Text = Format(.Fields("PhotoPrice").Value, "###,##0.00")
            txtPhotoNote.Text = .Fields("PhotoNote").Value & ""
        End With
    End Sub
    ''' <summary>
    ''' Writes the boxes to whatever row rsPartyPhoto points at and saves it. An empty name writes
    ''' nothing, which covers the state left by ClearPhoto. A failing assignment is skipped and the
    ''' rest still runs.
    ''' </summary>
    Private Sub UpdatePhoto()
        On Error Resume Next
        If Len(txtPhotoName.Text) = 0 Then Exit Sub
        With rsPartyPhoto
            .Fields("PhotoName").Value = txtPhotoName.Text
            .Fields("PhotoAddress").Value = txtPhotoAddress.Text
            .Fields("PhotoMail").Value = txtPhotoMail.Text
            .Fields("PhotoPhone").Value = txtPhotoPhone.Text
            .Fields("PhotoContact").Value = txtPhotoContact.Text
            .Fields("PhotoWhat").Value = txtPhotoWhat.Text
            .Fields("PhotoPrice").Value = txtPhotoPrice.Text
            .Fields("PhotoNote").Value = txtPhotoNote.Text
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' The empty name makes a following UpdatePhoto a no-op.
    ''' </summary>
    Private Sub ClearPhoto()
        txtPhotoName.Text = ""
        txtPhotoAddress.Text = ""
        txtPhotoMail.Text = ""
        txtPhotoPhone.Text = ""
        txtPhotoContact.Text = ""
        txtPhotoWhat.Text = ""
        txtPhotoPrice.Text = 0
        txtPhotoNote.Text = ""
    End Sub
    ''' <summary>
    ''' Rebuilds both lists from the start of rsPartyPhoto, keeping name and RecordID at the same
    ''' index, and sums PhotoPrice into both total boxes, e.g. prices 100 and 250.5 give 350.50. If
    ''' MoveFirst fails on an empty recordset, EOF stops the loop at once and the total shows 0.00.
    ''' </summary>
    Private Sub ShowListPhoto()
        On Error Resume Next
        Dim SumCost As Double = 0
        ListPhoto.Items.Clear()
        ListPhoto_1.Items.Clear()
        With rsPartyPhoto
            .MoveFirst()
            Do While Not .EOF
                ListPhoto.Items.Add(.Fields("PhotoName").Value)
                ListPhoto_1.Items.Add(CLng(.Fields("RecordID").Value))
                SumCost = SumCost + .Fields("PhotoPrice").Value
                .MoveNext()
            Loop
        End With
        txtPhotoSumCost.Text = Format(SumCost, "###,##0.00")
        txtTotVideo.Text = Format(SumCost, "###,##0.00")
    End Sub
    ''' <summary>
    ''' Saving must come before the reload, since afterwards rsPartyPhoto no longer points at the
    ''' row that was being edited. The hidden RecordID list is moved to the same index as the
    ''' clicked name.
    ''' </summary>
    Private Sub ListPhoto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListPhoto.SelectedIndexChanged
        Call UpdatePhoto()
        Call ClearPhoto()
        ListPhoto_1.SelectedIndex = ListPhoto.SelectedIndex
        If SelectPhoto() Then
            Call ShowPhoto()
        End If
    End Sub
    ''' <summary>
    ''' Acts only after cmdPhotoNew has set m_NewRecord. An empty name beeps and keeps focus in the
    ''' box, leaving the flag set so the next exit tries again.
    ''' </summary>
    Private Sub txtPhotoName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhotoName.LostFocus
        On Error Resume Next
        If m_NewRecord = True Then
            If Len(txtPhotoName.Text) = 0 Then
                Beep()
                txtPhotoName.Focus()
                Exit Sub
            End If
            ' A closed recordset is opened on the whole table so AddNew has something to add to.
            If rsPartyPhoto.State = ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM PartyPhoto"
                rsPartyPhoto.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            End If
            With rsPartyPhoto
                .AddNew()
                ' The new row belongs to the party whose counter is selected in List1_1.
                .Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
                .Fields("PhotoName").Value = Trim(txtPhotoName.Text)
                .Update()
                ' RecordID is read from the row MoveLast lands on, which is taken to be the row
                ' just saved.
                .MoveLast()
                ListPhoto.Items.Add(Trim(txtPhotoName.Text))
                ListPhoto_1.Items.Add(CLng(.Fields("RecordID").Value))
                ' Selecting the new entry raises ListPhoto_SelectedIndexChanged, which saves the
                ' boxes and reloads the row.
                ListPhoto.SelectedIndex = ListPhoto.Items.Count - 1
            End With
            ' Reached even when a step above failed, because errors are skipped.
            m_NewRecord = False
        End If
    End Sub
    ''' <summary>
    ''' Saves current edits, blanks the boxes and arms m_NewRecord so leaving the name box creates
    ''' the row.
    ''' </summary>
    Private Sub cmdPhotoNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPhotoNew.Click
        Call UpdatePhoto()
        Call ClearPhoto()
        m_NewRecord = True
        txtPhotoName.Focus()
    End Sub
    ''' <summary>
    ''' Deletes the current rsPartyPhoto row after a Yes answer; No is the default button.
    ''' </summary>
    Private Sub cmdPhotoDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPhotoDelete.Click
        On Error Resume Next
        Dim Style, Msg, Title, Response
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Photo Item Record ?"
        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then
            rsPartyPhoto.Delete()
            ' When the party still has photos, the lists are rebuilt and the first entry is
            ' selected, which loads it. Otherwise the boxes are cleared and the lists are rebuilt
            ' only while the recordset is still open.
            If SelectPhotos() Then
                Call ShowListPhoto()
                ListPhoto.SelectedIndex = 0
            Else
                ClearPhoto()
                If rsPartyPhoto.State <> 0 Then ShowListPhoto()
            End If
        End If
    End Sub
#End Region

#Region "Party Text"
    ''' <summary>
    ''' Fills the invitation boxes from rsPartyText and the dress code and reply date from
    ''' rsPartyHeading. The font sizes get no &amp; "" and are assigned as they come.
    ''' </summary>
    Private Sub ShowPartyText()
        With rsPartyText
            txtDear.Text = .Fields("lblDear").Value & ""
            txtWeWouldLike.Text = .Fields("lblWeWouldLike").Value & ""
            txtAt.Text = .Fields("lblAt").Value & ""
            txtPlace.Text = .Fields("lblPlace").Value & ""
            txtWhat.Text = .Fields("lblWhat").Value & ""
            txtRegards.Text = .Fields("lblRegards").Value & ""
            txtCancel1.Text = .Fields("lblCancel1").Value & ""
            txtCancel2.Text = .Fields("lblCancel2").Value & ""
            txtInvite.Text = .Fields("txtInvite").Value & ""
            txtFontHead.Text = .Fields("InviteFont").Value & ""
            txtFontRest.Text = .Fields("NormalFont").Value & ""
            numHeadFont.Text = .Fields("InviteFontSize").Value
            numRestFont.Text = .Fields("NormalFontSize").Value
            txtDress.Text = .Fields("txtDressCode").Value & ""
            txtAnswer.Text = .Fields("txtRSPV").Value & ""
            txtThe.Text = .Fields("txtThe").Value & ""
            txttAt.Text = .Fields("txtAt").Value & ""
            txtDressCode.Text = rsPartyHeading.Fields("PartyDressCode").Value & ""
            ' A value that is not a date leaves txtAnswerBack with its previous text.
            If IsDate(rsPartyHeading.Fields("PartyAnswerBack").Value) Then txtAnswerBack.Text = Format(rsPartyHeading.Fields("PartyAnswerBack").Value, m_strDateFormat)
        End With
    End Sub
    ''' <summary>
    ''' txtDressCode and txtAnswerBack are left untouched, matching UpdatePartyText, which never
    ''' writes them.
    ''' </summary>
    Private Sub ClearPartyText()
        txtDear.Text = ""
        txtWeWouldLike.Text = ""
        txtAt.Text = ""
        txtPlace.Text = ""
        txtWhat.Text = ""
        txtRegards.Text = ""
        txtCancel1.Text = ""
        txtCancel2.Text = ""
        txtInvite.Text = ""
        txtFontHead.Text = ""
        txtFontRest.Text = ""
        numHeadFont.Text = 0
        numRestFont.Text = 0
        txtDress.Text = ""
        txtAnswer.Text = ""
        txtThe.Text = ""
        txttAt.Text = ""
    End Sub
    ''' <summary>
    ''' Saves only when the invite text is non-empty, so nothing is written after ClearPartyText.
    ''' </summary>
    Private Sub UpdatePartyText()
        On Error Resume Next
        If Len(txtInvite.Text) = 0 Then Exit Sub
        With rsPartyText
            .Fields("lblDear").Value = txtDear.Text
            .Fields("lblWeWouldLike").Value = txtWeWouldLike.Text
            .Fields("lblAt").Value = txtAt.Text
            .Fields("lblPlace").Value = txtPlace.Text
            .Fields("lblWhat").Value = txtWhat.Text
            .Fields("lblRegards").Value = txtRegards.Text
            .Fields("lblCancel1").Value = txtCancel1.Text
            .Fields("lblCancel2").Value = txtCancel2.Text
            .Fields("txtInvite").Value = txtInvite.Text
            .Fields("InviteFont").Value = txtFontHead.Text
            .Fields("NormalFont").Value = txtFontRest.Text
            .Fields("InviteFontSize").Value = numHeadFont.Text
            .Fields("NormalFontSize").Value = numRestFont.Text
            .Fields("txtDressCode").Value = txtDress.Text
            .Fields("txtRSPV").Value = txtAnswer.Text
            .Fields("txtThe").Value = txtThe.Text
            .Fields("txtAt").Value = txttAt.Text
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' Reopens rsPartyText on the selected party and moves to its first row. Closing first is
    ''' needed because an open recordset cannot be opened again. Any failure, including MoveFirst on
    ''' a party with no text row, returns False.
    ''' </summary>
    Private Function SelectPartyText() As Boolean
        Try
            If rsPartyText.State Then rsPartyText.Close()
            strSql = "SELECT * FROM PartyText WHERE CLng(PartyCounter) ="
            ' The counter is converted with CLng and placed inside quotes in the SQL text.
            strSql = strSql & """" & CLng(List1_1.SelectedItem()) & """"
            rsPartyText.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyText.MoveFirst()
            SelectPartyText = True
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function
#End Region

#Region "Gifts"
    ''' <summary>
    ''' Works like SelectPartyText for gifts, sorted by GiftName so ShowListGifts lists them
    ''' alphabetically. A party with no gifts returns False because MoveFirst fails on an empty
    ''' recordset.
    ''' </summary>
    Private Function SelectGifts() As Boolean
        Try
            If rsPartyGifts.State Then rsPartyGifts.Close()
            strSql = "SELECT * FROM PartyGifts WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(List1_1.SelectedItem()) & """"
            strSql = strSql & " ORDER BY GiftName"
            rsPartyGifts.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyGifts.MoveFirst()
            SelectGifts = True
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Narrows rsPartyGifts to the single row whose RecordID is selected in ListGifts_1. After this
    ''' call the recordset holds only that row, so SelectGifts must run again before ShowListGifts
    ''' can list every gift.
    ''' </summary>
    Private Function SelectGift() As Boolean
        Try
            If rsPartyGifts.State Then rsPartyGifts.Close()
            strSql = "SELECT * FROM PartyGifts WHERE CLng(RecordID) ="
            strSql = strSql & """" & CLng(ListGifts_1.SelectedItem()) & """"
            rsPartyGifts.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyGifts.MoveFirst()
            SelectGift = True
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Errors are skipped, so a Null GiftName leaves the name box as ClearGifts left it while the
    ''' other fields still load.
    ''' </summary>
    Private Sub ShowGifts()
        On Error Resume Next
        With rsPartyGifts
            txtGiftName.Text = .Fields("GiftName").Value
            txtGiftDescription.Text = .Fields("GiftDescription").Value & ""
            txtGiftSupplier.Text = .Fields("GiftSupplier").Value & ""
            txtGiftMail.Text = .Fields("GiftMail").Value & ""
            txtGiftPhone.Text = .Fields("GiftPhone").Value & ""
            txtGiftPrice.Text = Format(.Fields("GiftPrice").Value, "###,##0.00")
            txtGiftNotes.Text = .Fields("GiftNotes").Value & ""
        End With
    End Sub
    ''' <summary>
    ''' Writes the boxes to the current rsPartyGifts row. An empty name writes nothing, and failing
    ''' fields are skipped.
    ''' </summary>
    Private Sub UpdateGifts()
        On Error Resume Next
        If Len(txtGiftName.Text) = 0 Then Exit Sub
        With rsPartyGifts
            .Fields("GiftName").Value = txtGiftName.Text
            .Fields("GiftDescription").Value = txtGiftDescription.Text
            .Fields("GiftSupplier").Value = txtGiftSupplier.Text
            .Fields("GiftMail").Value = txtGiftMail.Text
            .Fields("GiftPhone").Value = txtGiftPhone.Text
            .Fields("GiftPrice").Value = txtGiftPrice.Text
            .Fields("GiftNotes").Value = txtGiftNotes.Text
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' The empty name makes a following UpdateGifts a no-op.
    ''' </summary>
    Private Sub ClearGifts()
        txtGiftName.Text = ""
        txtGiftDescription.Text = ""
        txtGiftSupplier.Text = ""
        txtGiftMail.Text = ""
        txtGiftPhone.Text = ""
        txtGiftPrice.Text = 0
        txtGiftNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Same as ShowListPhoto: parallel name and RecordID lists, with the GiftPrice sum shown in
    ''' both txtGiftSumCost and txtTotGifts.
    ''' </summary>
    Private Sub ShowListGifts()
        On Error Resume Next
        Dim SumCost As Double = 0
        ListGifts.Items.Clear()
        ListGifts_1.Items.Clear()
        With rsPartyGifts
            .MoveFirst()
            Do While Not .EOF
                ListGifts.Items.Add(.Fields("GiftName").Value)
                ListGifts_1.Items.Add(CLng(.Fields("RecordID").Value))
                SumCost = SumCost + .Fields("GiftPrice").Value
                .MoveNext()
            Loop
        End With
        txtGiftSumCost.Text = Format(SumCost, "###,##0.00")
        txtTotGifts.Text = Format(SumCost, "###,##0.00")
    End Sub
    ''' <summary>
    ''' Saves to the row still current, clears the boxes, aligns the RecordID list index, then loads
    ''' the picked gift only if SelectGift succeeds.
    ''' </summary>
    Private Sub ListGifts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListGifts.SelectedIndexChanged
        Call UpdateGifts()
        Call ClearGifts()
        ListGifts_1.SelectedIndex = ListGifts.SelectedIndex
        If SelectGift() Then
            Call ShowGifts()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the photo version: it needs m_NewRecord set, refuses an empty name, and selects
    ''' the new entry so the selection handler reloads it.
    ''' </summary>
    Private Sub txtGiftName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGiftName.LostFocus
        On Error Resume Next
        If m_NewRecord = True Then
            If Len(txtGiftName.Text) = 0 Then
                Beep()
                txtGiftName.Focus()
                Exit Sub
            End If
            If rsPartyGifts.State = ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM PartyGifts"
                rsPartyGifts.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            End If
            With rsPartyGifts
                .AddNew()
                .Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
                .Fields("GiftName").Value = Trim(txtGiftName.Text)
                .Update()
                .MoveLast()
                ListGifts.Items.Add(Trim(txtGiftName.Text))
                ListGifts_1.Items.Add(CLng(.Fields("RecordID").Value))
                ListGifts.SelectedIndex = ListGifts.Items.Count - 1
            End With
            m_NewRecord = False
        End If
    End Sub
    ''' <summary>
    ''' Arms m_NewRecord after saving and clearing, so the new gift row is created when focus leaves
    ''' txtGiftName.
    ''' </summary>
    Private Sub cmdGiftNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiftNew.Click
        Call UpdateGifts()
        Call ClearGifts()
        m_NewRecord = True
        txtGiftName.Focus()
    End Sub
    ''' <summary>
    ''' After deletion the gift list is requeried; an empty result clears the boxes instead of
    ''' selecting index 0.
    ''' </summary>
    Private Sub cmdGiftDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiftDelete.Click
        On Error Resume Next
        Dim Style, Msg, Title, Response
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Gift Item Record ?"
        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then
            rsPartyGifts.Delete()
            If SelectGifts() Then
                Call ShowListGifts()
                ListGifts.SelectedIndex = 0
            Else
                ClearGifts()
                If rsPartyGifts.State <> 0 Then ShowListGifts()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens frmEmail addressed to the trimmed supplier mail; an empty box does nothing.
    ''' </summary>
    Private Sub cmdGiftsMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiftsMail.Click
        If Len(txtGiftMail.Text) = 0 Then Exit Sub
        With frmEmail
            .txtSendTo.Text = Trim(txtGiftMail.Text)
            .Show()
        End With
    End Sub
#End Region

#Region "Promotional"
    ''' <summary>
    ''' Loads the selected party's promotional rows sorted by PromotionalName, returning False on
    ''' any failure, including a party with none.
    ''' </summary>
    Private Function SelectPromotions() As Boolean
        Try
            If rsPartyPromotional.State Then rsPartyPromotional.Close()
            strSql = "SELECT * FROM PartyPromotional WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(List1_1.SelectedItem()) & """"
            strSql = strSql & " ORDER BY PromotionalName"
            rsPartyPromotional.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyPromotional.MoveFirst()
            SelectPromotions = True
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Narrows rsPartyPromotional to the single row whose RecordID is selected in
    ''' ListPromotional_1, replacing any list loaded by SelectPromotions.
    ''' </summary>
    Private Function SelectPromotion() As Boolean
        Try
            If rsPartyPromotional.State Then rsPartyPromotional.Close()
            strSql = "SELECT * FROM PartyPromotional WHERE CLng(RecordID) ="
            strSql = strSql & """" & CLng(ListPromotional_1.SelectedItem()) & """"
            rsPartyPromotional.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyPromotional.MoveFirst()
            SelectPromotion = True
        Catch
            Err.Clear()
            Return (False)
        End Try
    End Function
#End Region

End Class
