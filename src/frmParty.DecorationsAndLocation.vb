' Drives the decorations and rental-location sections of the party form by binding text boxes to
' rows of the PartyDecorations and PartyLocation ADODB recordsets. Each visible name list is
' paired with a hidden list that holds each row's RecordID at the same index. A selection is
' turned into a RecordID, the recordset is reopened on that single row, and its fields are copied
' into the text boxes. Before the form moves to another row or starts a new one, the boxes are
' written back into the row the recordset still points at. Date and time boxes swap with date
' pickers when clicked, and the picker value is formatted back into the box when the picker loses
' focus.
Imports ADODB
Imports VB = Microsoft.VisualBasic

Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the text box hides it and shows its picker in the same place; every date and time
    ''' box below uses this same swap.
    ''' </summary>
    Private Sub txtEntertainmentFromTime_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEntertainmentFromTime.MouseDown
        txtEntertainmentFromTime.Visible = False
        dpEntertainmentFromTime.Visible = True
    End Sub
    ''' <summary>
    ''' Reopens rsPartyDecorations with all decorations of the party selected in List1_1, sorted by
    ''' name. It returns False and clears the error if the open fails or if MoveFirst fails on an
    ''' empty result, so callers can tell an empty party from a loaded list.
    ''' </summary>
    Private Function SelectDecorations() As Boolean
        Try
            ' A nonzero State means the recordset is open, and it must be closed before the same
            ' object can be opened with a new query.
            If rsPartyDecorations.State Then rsPartyDecorations.Close()

            strSql = "SELECT * FROM PartyDecorations WHERE CLng(PartyCounter) ="
            ' The party number is wrapped in double quotes, so a selected counter of 12 gives
            ' WHERE CLng(PartyCounter) ="12" ORDER BY DecorationName.
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            strSql = strSql & " ORDER BY DecorationName"
            ' A static cursor with pessimistic locking lets the loaded row be edited and saved
            ' later through Update.
            rsPartyDecorations.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyDecorations.MoveFirst()
            Return True

        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads only the one decoration whose RecordID sits in ListDecorations_1 at the selected
    ''' index. Afterwards the recordset holds that single row, so SelectDecorations has to run again
    ''' before the full list can be rebuilt.
    ''' </summary>
    Private Function SelectDecoration() As Boolean
        Try
            If rsPartyDecorations.State Then rsPartyDecorations.Close()
            strSql = "SELECT * FROM PartyDecorations WHERE CLng(RecordID) ="
            strSql = strSql & Chr(34) & CLng(ListDecorations_1.SelectedItem) & Chr(34)
            rsPartyDecorations.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyDecorations.MoveFirst()
            Return True

        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the current row into the text boxes, and appending "" turns a Null field into an
    ''' empty string. Under On Error Resume Next, a field that fails to convert is skipped and its
    ''' box keeps its earlier text.
    ''' </summary>
    Private Sub ShowDecorations()
        On Error Resume Next
        With rsPartyDecorations
            txtDecorationName.Text = .Fields("DecorationName").Value & ""
            ' There is no & "" here, so a Null quantity raises an error that is skipped, and the
            ' box keeps the 0 left by ClearDecorations.
            txtDecorationQuantity.Text = .Fields("DecorationQuantity").Value
            ' The "###,##0.00" format gives two decimals with group separators, so 1234.5 becomes
            ' "1,234.50".
            txtDecorationPrice.Text = Format(.Fields("DecorationPrice").Value, "###,##0.00")
            txtDecorationSumPrice.Text = Format(.Fields("DecorationSumPrice").Value, "###,##0.00")
            txtDecorationSupplier.Text = .Fields("DecorationSupplier").Value & ""
            txtDecorationSupplierMail.Text = .Fields("DecorationSupplierMail").Value & ""
            txtDecorationSupplierPhone.Text = .Fields("DecorationSupplierPhone").Value & ""
            txtDecorationContact.Text = .Fields("DecorationSupplierContact").Value & ""
            txtDecorationDate.Text = .Fields("DecorationArrivalDate").Value & ""
            txtDecorationTime.Text = .Fields("DecorationArrivalTime").Value & ""
            txtDecorationNotes.Text = .Fields("DecorationNote").Value & ""
        End With
    End Sub
    ''' <summary>
    ''' Writes the text boxes into the row the recordset currently points at and saves it. An empty
    ''' name writes nothing, and that is the state right after ClearDecorations, so calling this on
    ''' a cleared form has no effect.
    ''' </summary>
    Private Sub UpdateDecorations()
        On Error Resume Next
        If Len(txtDecorationName.Text) = 0 Then Exit Sub
        With rsPartyDecorations
            .Fields("DecorationName").Value = txtDecorationName.Text
            .Fields("DecorationQuantity").Value = txtDecorationQuantity.Text
            .Fields("DecorationPrice").Value = txtDecorationPrice.Text
            ' The sum is stored exactly as typed; it is recalculated only when
            ' cmdCalcDecorationPrice is clicked.
            .Fields("DecorationSumPrice").Value = txtDecorationSumPrice.Text
            .Fields("DecorationSupplier").Value = txtDecorationSupplier.Text
            .Fields("DecorationSupplierMail").Value = txtDecorationSupplierMail.Text
            .Fields("DecorationSupplierPhone").Value = txtDecorationSupplierPhone.Text
            .Fields("DecorationSupplierContact").Value = txtDecorationContact.Text
            ' A date or time is written only when it parses, so a blank or invalid box leaves the
            ' stored value unchanged.
            If IsDate(txtDecorationDate.Text) Then .Fields("DecorationArrivalDate").Value = txtDecorationDate.Text
            If IsDate(txtDecorationTime.Text) Then .Fields("DecorationArrivalTime").Value = txtDecorationTime.Text
            .Fields("DecorationNote").Value = txtDecorationNotes.Text

            .Update()
        End With
    End Sub
    ''' <summary>
    ''' The numeric boxes are reset to 0 rather than left blank, and the Integer shows as "0".
    ''' </summary>
    Private Sub ClearDecorations()
        txtDecorationName.Text = ""
        txtDecorationQuantity.Text = 0
        txtDecorationPrice.Text = 0
        txtDecorationSumPrice.Text = 0
        txtDecorationSupplier.Text = ""
        txtDecorationSupplierMail.Text = ""
        txtDecorationSupplierPhone.Text = ""
        txtDecorationContact.Text = ""
        txtDecorationDate.Text = ""
        txtDecorationTime.Text = ""
        txtDecorationNotes.Text = ""
    End Sub
    ''' <summary>
    ''' The order matters. The previous row is saved while the recordset still points at it. Then
    ''' the boxes are cleared, the hidden ID list is moved to the same index, and the chosen row is
    ''' loaded. If the load fails, the boxes stay cleared.
    ''' </summary>
    Private Sub ListDecorations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDecorations.SelectedIndexChanged
        On Error Resume Next
        UpdateDecorations()
        ClearDecorations()
        ' Keeps the hidden RecordID list on the same index as the visible name list, because
        ' SelectDecoration reads its SelectedItem.
        ListDecorations_1.SelectedIndex = ListDecorations.SelectedIndex
        If SelectDecoration() Then ShowDecorations()

    End Sub

    ''' <summary>
    ''' Rebuilds both lists from every row of the open recordset and writes the sum of
    ''' DecorationSumPrice to both total boxes. For example, rows with sums 10 and 25.5 give
    ''' "35.50", and an empty recordset gives empty lists and "0.00".
    ''' </summary>
    Private Sub ShowListDecorations()
        Dim dblSum As Double
        On Error Resume Next
        dblSum = 0
        ListDecorations.Items.Clear()
        ListDecorations_1.Items.Clear()
        With rsPartyDecorations
            .MoveFirst()
            Do Until .EOF
                ListDecorations.Items.Add(.Fields("DecorationName").Value)
                ListDecorations_1.Items.Add(CLng(.Fields("RecordID").Value))
                ' A Null sum raises an error that is skipped, so that row adds nothing to the
                ' total.
                dblSum += .Fields("DecorationSumPrice").Value
                .MoveNext()
            Loop
        End With
        txtDecorationSumCost.Text = Format(dblSum, "###,##0.00")
        txtTotDecorations.Text = Format(dblSum, "###,##0.00")
    End Sub
    ''' <summary>
    ''' Saves the shown row, clears the form and sets the shared m_NewRecord flag. The row itself is
    ''' created later, when the name box loses focus with text in it.
    ''' </summary>
    Private Sub cmdDecorationNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDecorationNew.Click
        UpdateDecorations()
        ClearDecorations()
        mRecipe.m_NewRecord = True
        txtDecorationName.Focus()

    End Sub
    ''' <summary>
    ''' Acts only while m_NewRecord is set. An empty name beeps and puts focus back in the box.
    ''' Otherwise it appends a row linked to the selected party, adds the row to both lists and
    ''' selects it.
    ''' </summary>
    Private Sub txtDecorationName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDecorationName.LostFocus
        On Error Resume Next
        If mRecipe.m_NewRecord Then
            If Len(txtDecorationName.Text) = 0 Then
                Beep()
                txtDecorationName.Focus()
                Exit Sub
            End If

            ' A closed recordset (State 0) is opened on the whole table so that AddNew has
            ' something to add to.
            If rsPartyDecorations.State = 0 Then
                strSql = "SELECT * FROM PartyDecorations"
                rsPartyDecorations.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            End If
            With rsPartyDecorations
                .AddNew()
                .Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
                .Fields("DecorationName").Value = Trim(txtDecorationName.Text)
                .Update()
                ' The RecordID is read after MoveLast, so the new row is expected to be the last
                ' one in the recordset.
                .MoveLast()
                ListDecorations.Items.Add(Trim(txtDecorationName.Text))
                ListDecorations_1.Items.Add(CLng(.Fields("RecordID").Value))
                ' Selecting the new item fires ListDecorations_SelectedIndexChanged. That handler
                ' saves the boxes into this new row (name, zeros and blanks) and then reloads it
                ' by its RecordID.
                ListDecorations.SelectedIndex = ListDecorations.Items.Count - 1
            End With
            ' The flag is cleared so that later focus changes on the name box do not add more
            ' rows.
            mRecipe.m_NewRecord = False
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default button. After the delete, the party's
    ''' decorations are reloaded. If any remain, the list is rebuilt and the first item is selected,
    ''' which loads it. Otherwise the form is cleared and the list is rebuilt from the empty
    ''' recordset, so the totals drop to 0.00.
    ''' </summary>
    Private Sub cmdDecorationDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDecorationDelete.Click
        On Error Resume Next

        Dim Response As Object
        Dim Title As Object
        Dim Msg As Object
        Response = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Decoration Item Record ?"

        Response = MsgBox(Msg, Response, Title)
        If Response = vbYes Then
            ' Deletes the row the recordset currently points at, which after SelectDecoration is
            ' the decoration being shown.
            rsPartyDecorations.Delete(AffectEnum.adAffectCurrent)
            If SelectDecorations() Then
                ShowListDecorations()
                ListDecorations.SelectedIndex = 0
            Else
                ClearDecorations()
                If rsPartyDecorations.State <> 0 Then ShowListDecorations()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Multiplies the price text by the quantity text as numbers, so 2.50 and 4 give "10.00".
    ''' Non-numeric input raises an error that is skipped, and the sum box is left unchanged.
    ''' </summary>
    Private Sub cmdCalcDecorationPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalcDecorationPrice.Click
        On Error Resume Next
        txtDecorationSumPrice.Text = Format(txtDecorationPrice.Text * txtDecorationQuantity.Text, "###,##0.00")
    End Sub
    Private Sub txtDecorationDate_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDecorationDate.MouseDown
        txtDecorationDate.Visible = False
        dpDecorationDate.Visible = True
    End Sub
    ''' <summary>
    ''' Copies the picker value into the box, reformats it with the shared mRecipe.m_strDateFormat
    ''' and swaps the controls back. Unlike the rent-date handlers, it has no error skipping.
    ''' </summary>
    Private Sub dpDecorationDate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpDecorationDate.LostFocus
        txtDecorationDate.Text = dpDecorationDate.Value
        'Date is datevalue
        txtDecorationDate.Text = Format(CDate(txtDecorationDate.Text), mRecipe.m_strDateFormat)

        txtDecorationDate.Visible = True
        dpDecorationDate.Visible = False
    End Sub
    Private Sub txtDecorationTime_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDecorationTime.MouseDown
        txtDecorationTime.Visible = False
        dpDecorationTime.Visible = True
    End Sub
    ''' <summary>
    ''' The picker's value goes through CDate and is then formatted with the shared m_strTimeFormat
    ''' before the controls swap back.
    ''' </summary>
    Private Sub dpDecorationTime_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpDecorationTime.LostFocus
        txtDecorationTime.Text = dpDecorationTime.Value
        'Date is datevalue
        txtDecorationTime.Text = Format(CDate(txtDecorationTime.Text), mRecipe.m_strTimeFormat)
        txtDecorationTime.Visible = True
        dpDecorationTime.Visible = False
    End Sub
    ''' <summary>
    ''' Opens the email form with the supplier address filled in and does nothing when the box is
    ''' empty. This address is passed as typed, while the entertainment and attire handlers trim
    ''' theirs.
    ''' </summary>
    Private Sub cmdDecorationMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDecorationMail.Click
        If Len(txtDecorationSupplierMail.Text) = 0 Then Exit Sub
        With frmEmail
            .txtSendTo.Text = txtDecorationSupplierMail.Text
            .Show()
        End With

    End Sub
    Private Sub cmdEntertainmentMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntertainmentMail.Click
        If Len(txtEntertainmentBureauMail.Text) = 0 Then Exit Sub
        With frmEmail
            .txtSendTo.Text = Trim(txtEntertainmentBureauMail.Text)
            .Show()
        End With

    End Sub
    ''' <summary>
    ''' Attire date and time boxes use the same swap with their pickers.
    ''' </summary>
    Private Sub txtAttireDate_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAttireDate.MouseDown
        txtAttireDate.Visible = False
        dpAttireDate.Visible = True
    End Sub


    Private Sub txtAttireTime_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAttireTime.MouseDown
        txtAttireTime.Visible = False
        dpAttireTime.Visible = True


    End Sub
    ''' <summary>
    ''' Formats the picked attire date with the shared date format, then shows the box again.
    ''' </summary>
    Private Sub dpAttireDate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpAttireDate.LostFocus
        txtAttireDate.Text = dpAttireDate.Value
        'Date is datevalue
        txtAttireDate.Text = Format(CDate(txtAttireDate.Text), mRecipe.m_strDateFormat)

        txtAttireDate.Visible = True
        dpAttireDate.Visible = False
    End Sub
    ''' <summary>
    ''' Formats the picked attire time with the shared time format, then shows the box again.
    ''' </summary>
    Private Sub dpAttireTime_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpAttireTime.LostFocus
        txtAttireTime.Text = dpAttireTime.Value
        'Date is datevalue
        txtAttireTime.Text = Format(CDate(txtAttireTime.Text), mRecipe.m_strTimeFormat)

        txtAttireTime.Visible = True
        dpAttireTime.Visible = False
    End Sub
    Private Sub cmdAttireMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttireMail.Click
        If Len(txtAttireSupplierMail.Text) = 0 Then Exit Sub
        With frmEmail
            .txtSendTo.Text = Trim(txtAttireSupplierMail.Text)
            .Show()
        End With

    End Sub
    ''' <summary>
    ''' Works like ShowListDecorations for rsPartyLocation but totals LocationCost with the "0.00"
    ''' format, which has no group separators, so 1234.5 becomes "1234.50". The RecordID is added to
    ''' lstLocation_1 without CLng.
    ''' </summary>
    Private Sub LoadLocations()
        Dim dblSum As Double
        On Error Resume Next
        lstLocation.Items.Clear()
        lstLocation_1.Items.Clear()
        dblSum = 0
        With rsPartyLocation
            .MoveFirst()
            Do Until .EOF
                lstLocation.Items.Add(.Fields("LocationName").Value)
                lstLocation_1.Items.Add(.Fields("RecordID").Value)
                dblSum += .Fields("LocationCost").Value
                .MoveNext()
            Loop
        End With
        txtLocationCostSum.Text = Format(dblSum, "0.00")
        txtTotPremises.Text = Format(dblSum, "0.00")
    End Sub
    ''' <summary>
    ''' Reopens rsPartyLocation on the single row whose RecordID is selected in lstLocation_1. It
    ''' returns False when the open fails or no row matches.
    ''' </summary>
    Private Function SelectLocation() As Boolean
        Try
            If rsPartyLocation.State Then rsPartyLocation.Close()
            strSql = "SELECT * FROM PartyLocation WHERE CLng(RecordID) ="
            strSql = strSql & Chr(34) & CLng(lstLocation_1.SelectedItem) & Chr(34)
            rsPartyLocation.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyLocation.MoveFirst()
            Return True

        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The rent dates and times are shown only when the field holds a date, so a Null leaves
    ''' whatever text the box already held. They are formatted with the shared date and time
    ''' formats.
    ''' </summary>
    Private Sub ShowLocation()
        On Error Resume Next
        With rsPartyLocation
            txtLocationName.Text = .Fields("LocationName").Value & ""
            txtLocationAddress.Text = .Fields("LokationAddress").Value & ""
            txtLocationLessor.Text = .Fields("LocationLessor").Value & ""
            txtLocationLessorMail.Text = .Fields("LocationLessorMail").Value & ""
            txtLocationLessorPhone.Text = .Fields("LocationLessorPhone").Value & ""
            txtLocationLessorContact.Text = .Fields("LocationLessorContact").Value & ""
            If IsDate(.Fields("LokationRentDateFrom").Value) Then txtRentDateFrom.Text = Format(.Fields("LokationRentDateFrom").Value, mRecipe.m_strDateFormat)
            If IsDate(.Fields("LocationRentTimeFrom").Value) Then txtRentTimeFrom.Text = Format(.Fields("LocationRentTimeFrom").Value, mRecipe.m_strTimeFormat)
            If IsDate(.Fields("LocationRentDateTo").Value) Then txtRentDateTo.Text = Format(.Fields("LocationRentDateTo").Value, mRecipe.m_strDateFormat)
            If IsDate(.Fields("LocationRentTimeTo").Value) Then txtRentTimeTo.Text = Format(.Fields("LocationRentTimeTo").Value, mRecipe.m_strTimeFormat)
            txtLocationCost.Text = Format(.Fields("LocationCost").Value, "###,##0.00")
            txtLocationNote.Text = .Fields("LocationNote").Value & ""
        End With
    End Sub
    ''' <summary>
    ''' Saves the boxes into the current location row unless the name is empty. Rent dates and times
    ''' that parse are stored as strings in the shared formats, and ones that do not parse leave the
    ''' stored value as it was.
    ''' </summary>
    Private Sub UpdateLocation()
        On Error Resume Next
        If Len(txtLocationName.Text) = 0 Then Exit Sub
        With rsPartyLocation
            .Fields("LocationName").Value = txtLocationName.Text
            .Fields("LokationAddress").Value = txtLocationAddress.Text
            .Fields("LocationLessor").Value = txtLocationLessor.Text
            .Fields("LocationLessorMail").Value = txtLocationLessorMail.Text
            .Fields("LocationLessorPhone").Value = txtLocationLessorPhone.Text
            .Fields("LocationLessorContact").Value = txtLocationLessorContact.Text
            If IsDate(txtRentDateFrom.Text) Then .Fields("LokationRentDateFrom").Value = Format(CDate(txtRentDateFrom.Text), mRecipe.m_strDateFormat)
            If IsDate(txtRentTimeFrom.Text) Then .Fields("LocationRentTimeFrom").Value = Format(CDate(txtRentTimeFrom.Text), mRecipe.m_strTimeFormat)
            If IsDate(txtRentDateTo.Text) Then .Fields("LocationRentDateTo").Value = Format(CDate(txtRentDateTo.Text), mRecipe.m_strDateFormat)
            If IsDate(txtRentTimeTo.Text) Then .Fields("LocationRentTimeTo").Value = Format(CDate(txtRentTimeTo.Text), mRecipe.m_strTimeFormat)
            .Fields("LocationCost").Value = txtLocationCost.Text
            .Fields("LocationNote").Value = txtLocationNote.Text

            .Update()
        End With
    End Sub
    ''' <summary>
    ''' Blanks every location box except the cost, which is reset to 0.
    ''' </summary>
    Private Sub ClearLocation()
        txtLocationName.Text = ""
        txtLocationAddress.Text = ""
        txtLocationLessor.Text = ""
        txtLocationLessorMail.Text = ""
        txtLocationLessorPhone.Text = ""
        txtLocationLessorContact.Text = ""
        txtRentDateFrom.Text = ""
        txtRentTimeFrom.Text = ""
        txtRentDateTo.Text = ""
        txtRentTimeTo.Text = ""
        txtLocationCost.Text = 0
        txtLocationNote.Text = ""
    End Sub
    ''' <summary>
    ''' Each rent date and time box swaps with its own picker when clicked.
    ''' </summary>
    Private Sub txtRentDateFrom_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRentDateFrom.MouseDown
        txtRentDateFrom.Visible = False
        dpRentDateFrom.Visible = True
    End Sub


    Private Sub txtRentTimeFrom_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRentTimeFrom.MouseDown
        txtRentTimeFrom.Visible = False
        dpRentTimeFrom.Visible = True
    End Sub

    Private Sub txtRentDateTo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRentDateTo.MouseDown
        txtRentDateTo.Visible = False
        dpRentDateTo.Visible = True
    End Sub

    Private Sub txtRentTimeTo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRentTimeTo.MouseDown
        txtRentTimeTo.Visible = False
        dpRentTimeTo.Visible = True
    End Sub


    Private Sub dpEntertainmentFromTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpEntertainmentFromTime.ValueChanged

    End Sub

    ''' <summary>
    ''' Under On Error Resume Next, a failed reformat leaves the raw picker text in the box, and the
    ''' controls still swap back.
    ''' </summary>
    Private Sub dpRentDateFrom_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpRentDateFrom.LostFocus
        On Error Resume Next
        txtRentDateFrom.Text = dpRentDateFrom.Value
        'Date is datevalue
        txtRentDateFrom.Text = Format(CDate(txtRentDateFrom.Text), mRecipe.m_strDateFormat)

        txtRentDateFrom.Visible = True
        dpRentDateFrom.Visible = False
    End Sub

    Private Sub dpRentDateTo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpRentDateTo.LostFocus
        On Error Resume Next
        txtRentDateTo.Text = dpRentDateTo.Value
        'Date is datevalue
        txtRentDateTo.Text = Format(CDate(txtRentDateTo.Text), mRecipe.m_strDateFormat)

        txtRentDateTo.Visible = True
        dpRentDateTo.Visible = False
    End Sub

    ''' <summary>
    ''' Same as the rent-date handlers, but formatted with the shared time format.
    ''' </summary>
    Private Sub dpRentTimeFrom_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpRentTimeFrom.LostFocus
        On Error Resume Next
        txtRentTimeFrom.Text = dpRentTimeFrom.Value
        'Date is datevalue
        txtRentTimeFrom.Text = Format(CDate(txtRentTimeFrom.Text), mRecipe.m_strTimeFormat)

        txtRentTimeFrom.Visible = True
        dpRentTimeFrom.Visible = False
    End Sub

    Private Sub dpRentTimeTo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpRentTimeTo.LostFocus
        On Error Resume Next
        txtRentTimeTo.Text = dpRentTimeTo.Value
        'Date is datevalue
        txtRentTimeTo.Text = Format(CDate(txtRentTimeTo.Text), mRecipe.m_strTimeFormat)

        txtRentTimeTo.Visible = True
        dpRentTimeTo.Visible = False
    End Sub

End Class
