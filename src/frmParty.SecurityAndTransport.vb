' Keeps the security, transport and lodging sections of a party form in step with the database.
' The security and transport sections each use one ADODB recordset, a visible list of names and a
' hidden list of RecordIDs filled in parallel, and copy values between the recordset's current
' record and text boxes. Picking a list entry saves the loaded record, clears the boxes, queries
' that RecordID again and shows it. A new entry takes two steps: the New button saves, clears and
' raises the shared mRecipe.m_NewRecord flag, and leaving the name box with text then adds and
' selects the row. Date and time boxes swap with pickers on mouse down and take the picker value
' back when the picker loses focus, and photo records use the same close-then-query pattern.
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    Private Sub cmdCalcLodging_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalcLodging.Click

        On Error Resume Next
        ' A nights value of 0 means the stay is not counted per night. For example, price 50 and
        ' number 2 give 100.00, and with 3 nights they give 300.00. If a box holds non-numeric
        ' text, CDbl fails, the statement is skipped and the total keeps its previous text.
        If txtLodgingNights.Text = 0 Then
            txtLodgingPriceTot.Text = Format(CDbl(txtLodgingPrice.Text) * CDbl(txtLodgingNumber.Text), "###,##0.00")
        Else
            txtLodgingPriceTot.Text = Format(CDbl(txtLodgingPrice.Text) * CDbl(txtLodgingNumber.Text) * CDbl(txtLodgingNights.Text), "###,##0.00")
        End If

    End Sub

    ''' <summary>
    ''' Loads every security row of the party whose counter is selected in List1_1, sorted by
    ''' company. It returns False when any step fails, including MoveFirst on an empty result, so
    ''' the recordset can still be open when the result is False.
    ''' </summary>
    Private Function SelectSecurities() As Boolean

        'select all Security - records
        Try
            ' State 0 is the closed state, so a recordset that is already open is closed first and
            ' can be reopened with the new query.
            If rsPartySecurity.State <> 0 Then rsPartySecurity.Close()
            strSql = "SELECT * FROM PartySecurity WHERE CLng(PartyCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
            strSql = strSql & " ORDER BY SecurityCompany"
            rsPartySecurity.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsPartySecurity.MoveFirst()
            SelectSecurities = True
        Catch
            Err.Clear()
            SelectSecurities = False
        End Try

    End Function

    ''' <summary>
    ''' Loads the one security row whose RecordID sits at the selected index of ListSecurity_1.
    ''' ListSecurity_SelectedIndexChanged sets that index to match ListSecurity before calling this.
    ''' </summary>
    Private Function SelectSecurity() As Boolean

        'select Security - record
        Try
            If rsPartySecurity.State <> 0 Then rsPartySecurity.Close()
            strSql = "SELECT * FROM PartySecurity WHERE CLng(RecordID) ="
            strSql = strSql & Chr(34) & CStr(CLng(ListSecurity_1.SelectedItem)) & Chr(34)
            rsPartySecurity.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsPartySecurity.MoveFirst()
            SelectSecurity = True
        Catch
            Err.Clear()
            SelectSecurity = False
        End Try

    End Function

    ''' <summary>
    ''' Fills the security boxes from the recordset's current row. Appending an empty string turns
    ''' Null fields into empty text. A date or time box is set only when the field holds a date, so
    ''' otherwise it keeps whatever ClearSecurity left in it.
    ''' </summary>
    Private Sub ShowSecurity()

        On Error Resume Next

        With rsPartySecurity
            txtSecurityCompany.Text = .Fields("SecurityCompany").Value
            txtSecurityAddress.Text = CStr(.Fields("SecurityAddress").Value & "")
            txtSecurityMail.Text = CStr(.Fields("SecurityMail").Value & "")
            txtSecurityPhone.Text = CStr(.Fields("SecurityPhone").Value & "")
            txtSecurityContact.Text = CStr(.Fields("SecurityContact").Value & "")
            If IsDate(.Fields("SecurityFromDate").Value) Then txtSecurityFromDate.Text = Format(.Fields("SecurityFromDate").Value, mRecipe.m_strDateFormat)
            If IsDate(.Fields("SecurityFromTime").Value) Then txtSecurityFromTime.Text = Format(.Fields("SecurityFromTime").Value, mRecipe.m_strTimeFormat)
            If IsDate(.Fields("SecurityToDate").Value) Then txtSecurityToDate.Text = Format(.Fields("SecurityToDate").Value, mRecipe.m_strDateFormat)
            If IsDate(.Fields("SecurityToTime").Value) Then txtSecurityToTime.Text = Format(.Fields("SecurityToTime").Value, mRecipe.m_strTimeFormat)
            ' The cost pattern puts thousands separators and two decimals, so 1234.5 shows as
            ' "1,234.50".
            txtSecurityPrice.Text = Format(.Fields("SecurityCost").Value, "###,##0.00")
            txtSecurityNotes.Text = CStr(.Fields("SecurityNote").Value & "")
        End With

    End Sub

    ''' <summary>
    ''' Writes the boxes into the row the recordset is currently positioned on, which SelectSecurity
    ''' or the AddNew in txtSecurityCompany_LostFocus put there. Any failing assignment is skipped
    ''' because of Resume Next, and the message at the end reports it.
    ''' </summary>
    Private Sub UpdateSecurity()

        'update Security - record
        On Error Resume Next

        ' An empty company box means the boxes were just cleared or nothing is loaded, so nothing
        ' is written.
        If Len(txtSecurityCompany.Text) = 0 Then Exit Sub
        With rsPartySecurity
            .Fields("SecurityCompany").Value = txtSecurityCompany.Text
            .Fields("SecurityAddress").Value = txtSecurityAddress.Text
            .Fields("SecurityMail").Value = txtSecurityMail.Text
            .Fields("SecurityPhone").Value = txtSecurityPhone.Text
            .Fields("SecurityContact").Value = txtSecurityContact.Text
            ' Dates and times are stored as text in the configured format, and only when the box
            ' parses as a date, so an unreadable entry leaves the stored value as it was.
            If IsDate(txtSecurityFromDate.Text) Then .Fields("SecurityFromDate").Value = Format(CDate(txtSecurityFromDate.Text), mRecipe.m_strDateFormat)
            If IsDate(txtSecurityFromTime.Text) Then .Fields("SecurityFromTime").Value = Format(CDate(txtSecurityFromTime.Text), mRecipe.m_strTimeFormat)
            If IsDate(txtSecurityToDate.Text) Then .Fields("SecurityToDate").Value = Format(CDate(txtSecurityToDate.Text), mRecipe.m_strDateFormat)
            If IsDate(txtSecurityToTime.Text) Then .Fields("SecurityToTime").Value = Format(CDate(txtSecurityToTime.Text), mRecipe.m_strTimeFormat)
            .Fields("SecurityCost").Value = txtSecurityPrice.Text
            .Fields("SecurityNote").Value = txtSecurityNotes.Text
            .Update()
        End With
        ' Err still holds the last error skipped during the field writes or Update, so one message
        ' covers the whole save.
        If Err.Number <> 0 Then MsgBox("The Security Item Record could not be saved completely: " & Err.Description, MsgBoxStyle.Exclamation, "SAVE RECORD")

    End Sub

    Private Sub ClearSecurity()

        txtSecurityCompany.Text = ""
        txtSecurityAddress.Text = ""
        txtSecurityMail.Text = ""
        txtSecurityPhone.Text = ""
        txtSecurityContact.Text = ""
        txtSecurityFromDate.Text = ""
        txtSecurityFromTime.Text = ""
        txtSecurityToDate.Text = ""
        txtSecurityToTime.Text = ""
        ' The cost box is reset to 0 rather than emptied, so it still reads as a number.
        txtSecurityPrice.Text = 0
        txtSecurityNotes.Text = ""

    End Sub

    ''' <summary>
    ''' Rebuilds both security lists from the first to the last row of the open recordset, so index
    ''' i in ListSecurity and index i in ListSecurity_1 describe the same row, and adds up the
    ''' costs. On an empty recordset MoveFirst fails and is skipped, EOF is true, and the lists stay
    ''' empty with a total of 0.00.
    ''' </summary>
    Private Sub ShowListSecurity()

        On Error Resume Next

        Dim Sum As Double

        Sum = 0
        ListSecurity.Items.Clear()
        ListSecurity_1.Items.Clear()

        'fill Securitys
        With rsPartySecurity
            .MoveFirst()
            Do While Not .EOF
                ListSecurity.Items.Add(.Fields("SecurityCompany").Value)
                ListSecurity_1.Items.Add(CLng(.Fields("RecordID").Value))
                ' If a cost is Null the addition fails and is skipped, so that row adds nothing to
                ' the sum.
                Sum = Sum + .Fields("SecurityCost").Value
                .MoveNext()
            Loop
        End With

        'calculate sum
        txtSecuritySumCost.Text = Format(Sum, "###,##0.00")
        ' The same sum also goes into the form's overall security total box.
        txtTotSecurity.Text = Format(Sum, "###,##0.00")

    End Sub

    ''' <summary>
    ''' Saves the loaded record before clearing, because after ClearSecurity the company box is
    ''' empty and UpdateSecurity would write nothing. The raised flag makes the next LostFocus of
    ''' the company box create the row.
    ''' </summary>
    Private Sub cmdSecurityNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSecurityNew.Click

        'new Security
        UpdateSecurity()
        ClearSecurity()
        mRecipe.m_NewRecord = True
        txtSecurityCompany.Focus()

    End Sub

    ''' <summary>
    ''' Creates the new security row only while mRecipe.m_NewRecord is set. The same flag is raised
    ''' by the transport New button, so this field and txtTransportName share it.
    ''' </summary>
    Private Sub txtSecurityCompany_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSecurityCompany.LostFocus

        On Error Resume Next

        'if no newrecord - exit sub
        If mRecipe.m_NewRecord = False Then Exit Sub

        'check if we must use AddNew
        If Len(txtSecurityCompany.Text) = 0 Then
            ' An empty name keeps focus in the box until a company is typed, because the row
            ' cannot be added without it.
            Beep()
            txtSecurityCompany.Focus()
            Exit Sub
        Else
            ' After a failed selection the recordset may be closed, so an unfiltered one is opened
            ' just to have something to call AddNew on.
            If rsPartySecurity.State = 0 Then
                strSql = "SELECT * FROM PartySecurity"
                rsPartySecurity.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            End If
            With rsPartySecurity
                .AddNew()
                .Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
                .Fields("SecurityCompany").Value = Trim(txtSecurityCompany.Text)
                .Update()
                ' MoveLast moves to the last row of the static cursor, and its RecordID is taken
                ' for the hidden list.
                .MoveLast()
                'add company to list
                ListSecurity.Items.Add(Trim(txtSecurityCompany.Text))
                ' The id must be in ListSecurity_1 before the next line selects the entry. Setting
                ' SelectedIndex raises ListSecurity_SelectedIndexChanged, which copies that index
                ' into ListSecurity_1 and queries the row again by its RecordID.
                ListSecurity_1.Items.Add(CLng(.Fields("RecordID").Value))
                ListSecurity.SelectedIndex = ListSecurity.Items.Count - 1
            End With
            'set modul level flag
            mRecipe.m_NewRecord = False
        End If

    End Sub

    Private Sub cmdSecurityDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSecurityDelete.Click

        On Error Resume Next

        ' 292 is 4 (Yes/No buttons) + 32 (question icon) + 256 (second button as default), so No
        ' is preselected.
        Dim lngStyle As Integer = 292
        Dim lngResponse As Object
        Dim strTitle As Object
        Dim prompt As Object
        strTitle = "DELETE RECORD"
        prompt = "Do you really want to delete this Security Item Record ?"
        lngResponse = MsgBox(prompt, lngStyle, strTitle)
        If lngResponse = MsgBoxResult.Yes Then
            ' 1 is adAffectCurrent, so only the current row is deleted.
            rsPartySecurity.Delete(1)
            ' Clearing first means the UpdateSecurity call made when the selection changes finds
            ' an empty company box and does not write the old values back.
            ClearSecurity()
            'refresh form
            If SelectSecurities() = True Then
                ShowListSecurity()
                ListSecurity.SelectedIndex = 0
            Else
                ' When no rows are left, MoveFirst fails but the query has still opened the
                ' recordset. ShowListSecurity then empties both lists and sets the totals to 0.00.
                If rsPartySecurity.State <> 0 Then ShowListSecurity()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The text box and its picker share one spot. A click hides the box and shows the picker, and
    ''' the picker's LostFocus handler swaps them back.
    ''' </summary>
    Private Sub txtSecurityFromDate_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtSecurityFromDate.MouseDown

        txtSecurityFromDate.Visible = False
        dpSecurityFromDate.Visible = True

    End Sub

    Private Sub txtSecurityFromTime_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtSecurityFromTime.MouseDown

        txtSecurityFromTime.Visible = False
        dpSecurityFromTime.Visible = True

    End Sub

    Private Sub txtSecurityToDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSecurityToDate.LostFocus

        ' This only reformats a typed date. The picker's value is copied back by
        ' dpSecurityToDate_LostFocus.
        If Not IsDate(txtSecurityToDate.Text) Then Exit Sub
        txtSecurityToDate.Text = Format(CDate(txtSecurityToDate.Text), mRecipe.m_strDateFormat)

    End Sub

    Private Sub txtSecurityToDate_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtSecurityToDate.MouseDown

        txtSecurityToDate.Visible = False
        dpSecurityToDate.Visible = True

    End Sub

    Private Sub txtSecurityToTime_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtSecurityToTime.MouseDown

        txtSecurityToTime.Visible = False
        dpSecurityToTime.Visible = True

    End Sub

    Private Sub dpSecurityFromDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpSecurityFromDate.LostFocus

        ' The picker value is first assigned as text and then parsed again with CDate, so the box
        ' ends up in the configured date format.
        txtSecurityFromDate.Text = dpSecurityFromDate.Value
        txtSecurityFromDate.Text = Format(CDate(txtSecurityFromDate.Text), mRecipe.m_strDateFormat)
        txtSecurityFromDate.Visible = True
        dpSecurityFromDate.Visible = False

    End Sub

    Private Sub dpSecurityFromTime_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpSecurityFromTime.LostFocus

        txtSecurityFromTime.Text = dpSecurityFromTime.Value
        ' Same round trip as the date picker, but uses the time format.
        txtSecurityFromTime.Text = Format(CDate(txtSecurityFromTime.Text), mRecipe.m_strTimeFormat)
        txtSecurityFromTime.Visible = True
        dpSecurityFromTime.Visible = False

    End Sub

    Private Sub dpSecurityToTime_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpSecurityToTime.LostFocus

        txtSecurityToTime.Text = dpSecurityToTime.Value
        txtSecurityToTime.Text = Format(CDate(txtSecurityToTime.Text), mRecipe.m_strTimeFormat)
        txtSecurityToTime.Visible = True
        dpSecurityToTime.Visible = False

    End Sub

    Private Sub cmdSecurityMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSecurityMail.Click

        ' With no address there is nobody to write to, so the mail form is not opened.
        If Len(txtSecurityMail.Text) = 0 Then Exit Sub
        ' The shared frmEmail form is opened with the address trimmed into its recipient box.
        With frmEmail
            .txtSendTo.Text = Trim(txtSecurityMail.Text)
            .Show()
        End With

    End Sub

    Private Sub dpSecurityToDate_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dpSecurityToDate.LostFocus

        txtSecurityToDate.Text = dpSecurityToDate.Value
        txtSecurityToDate.Text = Format(CDate(txtSecurityToDate.Text), mRecipe.m_strDateFormat)
        txtSecurityToDate.Visible = True
        dpSecurityToDate.Visible = False

    End Sub

    ''' <summary>
    ''' The order matters. UpdateSecurity must run while the recordset is still on the previously
    ''' loaded row, because SelectSecurity closes it and opens the new one.
    ''' </summary>
    Private Sub ListSecurity_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListSecurity.SelectedIndexChanged

        UpdateSecurity()
        ClearSecurity()
        ListSecurity_1.SelectedIndex = ListSecurity.SelectedIndex
        If SelectSecurity() Then ShowSecurity()

    End Sub

    ''' <summary>
    ''' Transport counterpart of SelectSecurities. It queries by the party counter selected in
    ''' List1_1, sorts by TransportName, and returns False on any failure or on an empty result.
    ''' </summary>
    Private Function SelectTransportations() As Boolean

        'select all Transportation - records
        Try
            If rsPartyTransport.State <> 0 Then rsPartyTransport.Close()
            strSql = "SELECT * FROM PartyTransport WHERE CLng(PartyCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
            strSql = strSql & " ORDER BY TransportName"
            rsPartyTransport.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsPartyTransport.MoveFirst()
            SelectTransportations = True
        Catch
            Err.Clear()
            SelectTransportations = False
        End Try

    End Function

    ''' <summary>
    ''' Loads the transport row whose RecordID sits at the selected index of ListTransport_1.
    ''' </summary>
    Private Function SelectTransportation() As Boolean

        'select Transportation - record
        Try
            If rsPartyTransport.State <> 0 Then rsPartyTransport.Close()
            strSql = "SELECT * FROM PartyTransport WHERE CLng(RecordID) ="
            strSql = strSql & Chr(34) & CStr(CLng(ListTransport_1.SelectedItem)) & Chr(34)
            rsPartyTransport.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsPartyTransport.MoveFirst()
            SelectTransportation = True
        Catch
            Err.Clear()
            SelectTransportation = False
        End Try

    End Function

    ''' <summary>
    ''' Fills the transport boxes from the current row. Null text fields become empty strings, and
    ''' the cost uses the same two-decimal pattern as the security section.
    ''' </summary>
    Private Sub ShowTransport()

        On Error Resume Next

        With rsPartyTransport
            txtTransportName.Text = .Fields("TransportName").Value
            txtTransportWho.Text = CStr(.Fields("TransportWhom").Value & "")
            txtTransportFromTo.Text = CStr(.Fields("TransportFromTo").Value & "")
            txtTransportCost.Text = Format(.Fields("TransportCost").Value, "###,##0.00")
            txtTransportNote.Text = CStr(.Fields("TransportNote").Value & "")
        End With

    End Sub

    ''' <summary>
    ''' Writes the transport boxes into the current row. It skips the save when the name is empty,
    ''' and any failing step is passed over by Resume Next without a message.
    ''' </summary>
    Private Sub UpdateTransport()

        'update Transportation - record
        On Error Resume Next

        If Len(txtTransportName.Text) = 0 Then Exit Sub
        With rsPartyTransport
            .Fields("TransportName").Value = txtTransportName.Text
            .Fields("TransportWhom").Value = txtTransportWho.Text
            .Fields("TransportFromTo").Value = txtTransportFromTo.Text
            .Fields("TransportCost").Value = txtTransportCost.Text
            .Fields("TransportNote").Value = txtTransportNote.Text
            .Update()
        End With

    End Sub

    ''' <summary>
    ''' The cost box is reset to 0 and all the other transport boxes to empty text.
    ''' </summary>
    Private Sub ClearTransport()

        txtTransportName.Text = ""
        txtTransportWho.Text = ""
        txtTransportFromTo.Text = ""
        txtTransportCost.Text = 0
        txtTransportNote.Text = ""

    End Sub

    ''' <summary>
    ''' Rebuilds the transport name list and its parallel RecordID list and sums TransportCost. The
    ''' sum also goes into the overall transport total, and an empty recordset leaves both lists
    ''' empty with a total of 0.00.
    ''' </summary>
    Private Sub ShowListTransport()

        On Error Resume Next

        Dim Sum As Double

        Sum = 0
        ListTransport.Items.Clear()
        ListTransport_1.Items.Clear()

        'fill Transports
        With rsPartyTransport
            .MoveFirst()
            Do While Not .EOF
                ListTransport.Items.Add(.Fields("TransportName").Value)
                ListTransport_1.Items.Add(CLng(.Fields("RecordID").Value))
                Sum = Sum + .Fields("TransportCost").Value
                .MoveNext()
            Loop
        End With

        'calculate sum
        txtTransportationSumCost.Text = Format(Sum, "###,##0.00")
        txtTotTransport.Text = Format(Sum, "###,##0.00")

    End Sub

    ''' <summary>
    ''' Adds the new transport row once a name is entered after cmdTransportNew_Click. It uses the
    ''' same shared flag and the same steps as txtSecurityCompany_LostFocus.
    ''' </summary>
    Private Sub txtTransportName_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTransportName.LostFocus

        On Error Resume Next

        'if no newrecord - exit sub
        If mRecipe.m_NewRecord = False Then Exit Sub

        'check if we must use AddNew
        If Len(txtTransportName.Text) = 0 Then
            Beep()
            txtTransportName.Focus()
            Exit Sub
        Else
            If rsPartyTransport.State = 0 Then
                strSql = "SELECT * FROM PartyTransport"
                rsPartyTransport.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            End If
            With rsPartyTransport
                .AddNew()
                .Fields("PartyCounter").Value = CLng(List1_1.SelectedItem)
                .Fields("TransportName").Value = Trim(txtTransportName.Text)
                .Update()
                .MoveLast()
                'add transport to list
                ListTransport.Items.Add(Trim(txtTransportName.Text))
                ' The id is added before the selection so that ListTransport_SelectedIndexChanged
                ' can find the RecordID at the same index.
                ListTransport_1.Items.Add(CLng(.Fields("RecordID").Value))
                ListTransport.SelectedIndex = ListTransport.Items.Count - 1
            End With
            'set modul level flag
            mRecipe.m_NewRecord = False
        End If

    End Sub

    ''' <summary>
    ''' Saves the loaded transport before clearing and arms the shared flag, so leaving the name box
    ''' creates the row.
    ''' </summary>
    Private Sub cmdTransportNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTransportNew.Click

        'new Transport
        UpdateTransport()
        ClearTransport()
        mRecipe.m_NewRecord = True
        txtTransportName.Focus()

    End Sub

    Private Sub cmdTransportDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTransportDelete.Click

        On Error Resume Next

        ' Same Yes/No and question-icon style as the security delete, with No as the default.
        Dim lngStyle As Integer = 292
        Dim lngResponse As Object
        Dim strTitle As Object
        Dim prompt As Object
        strTitle = "DELETE RECORD"
        prompt = "Do you really want to delete this Transport Item Record ?"
        lngResponse = MsgBox(prompt, lngStyle, strTitle)
        If lngResponse = MsgBoxResult.Yes Then
            rsPartyTransport.Delete(1)
            'refresh form
            If SelectTransportations() = True Then
                ShowListTransport()
                ListTransport.SelectedIndex = 0
            Else
                ' With no transport rows left, the boxes are cleared here. If the recordset
                ' opened, the lists and totals are rebuilt as empty.
                ClearTransport()
                If rsPartyTransport.State <> 0 Then ShowListTransport()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the row still loaded, clears the boxes, lines up the hidden id list and loads the
    ''' newly chosen transport.
    ''' </summary>
    Private Sub ListTransport_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListTransport.SelectedIndexChanged

        UpdateTransport()
        ClearTransport()
        ListTransport_1.SelectedIndex = ListTransport.SelectedIndex
        If SelectTransportation() Then ShowTransport()

    End Sub

    ''' <summary>
    ''' Loads all photo rows of the party selected in List1_1, sorted by PhotoName. It returns False
    ''' on any failure or when the result is empty.
    ''' </summary>
    Private Function SelectPhotos() As Boolean

        'select all Photo - records
        Try
            If rsPartyPhoto.State <> 0 Then rsPartyPhoto.Close()
            strSql = "SELECT * FROM PartyPhoto WHERE CLng(PartyCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
            strSql = strSql & " ORDER BY PhotoName"
            rsPartyPhoto.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsPartyPhoto.MoveFirst()
            SelectPhotos = True
        Catch
            Err.Clear()
            SelectPhotos = False
        End Try

    End Function

    ''' <summary>
    ''' Loads the single photo row whose RecordID sits at the selected index of ListPhoto_1.
    ''' </summary>
    Private Function SelectPhoto() As Boolean

        'select Photo - record
        Try
            If rsPartyPhoto.State <> 0 Then rsPartyPhoto.Close()
            strSql = "SELECT * FROM PartyPhoto WHERE CLng(RecordID) ="
            strSql = strSql & Chr(34) & CStr(CLng(ListPhoto_1.SelectedItem)) & Chr(34)
            rsPartyPhoto.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsPartyPhoto.MoveFirst()
            SelectPhoto = True
        Catch
            Err.Clear()
            SelectPhoto = False
        End Try

    End Function

End Class
