Imports System.IO 'used for input and output
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.Management
Imports System.Globalization
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each step saves the section's current values before its Clear empties the form, so the order
    ''' within each pair matters. On Error Resume Next lets a failing save skip that line and carry
    ''' on rather than stop the new page.
    ''' </summary>
    Private Sub cmdPartyNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPartyNew.Click
        'create a new party page
        On Error Resume Next
        'update and save party data
        UpdateParty()
        'clear party data from form
        ClearFields()
        'update party text
        UpdatePartyText()
        ClearPartyText()
        'update special food
        UpdateCatering()
        ClearCatering()
        'update food
        UpdateFood()
        ClearFood()
        'update beverage
        UpdateBeverage()
        ClearBeverage()
        'update drinks
        UpdateDrinks()
        'clear drinks from form
        ClearDrinks()
        ' Closed so that no save writes the new party into the party shown before; the date
        ' picker opens it again to add the new party.
        rsPartyHeading.Close()
        'set field focus
        m_NewRecord = True
        ' With m_NewRecord set, leaving the name box moves focus to the date, and closing or leaving
        ' the date picker then adds the new party rows.
        txtPartyName.Focus()
    End Sub

    ''' <summary>
    ''' Writes the form into the current row of rsPartyHeading. Nothing is saved when the party name
    ''' is empty.
    ''' </summary>
    Private Sub UpdateParty()
        'update a recordset from data input
        On Error Resume Next
        'check validity of data input
        If Len(txtPartyName.Text) = 0 Then Exit Sub
        With rsPartyHeading
            .Fields("PartyName").Value = txtPartyName.Text
            ' The date text is written as it stands; dpPartyDate_CloseUp is what puts a regionally
            ' formatted date here.
            .Fields("PartyDate").Value = txtPartyDate.Text
            ' The time is written only when it parses, so an invalid entry keeps the stored time.
            If IsDate(txtPartyTime.Text) Then
                .Fields("PartyTime").Value = txtPartyTime.Text
            End If
            .Fields("PartyAddress").Value = txtPartyAddress.Text
            .Fields("PartyNote").Value = txtPartyWhat.Text
            ' CInt rounds half to even: "2.5" gives 2 and "3.5" gives 4. Text that is not a number
            ' raises an error, the line is skipped under Resume Next, and the field keeps its old
            ' value.
            .Fields("PartyNoAdults").Value = CInt(txtNumberAdults.Text)
            .Fields("PartyChildren").Value = CInt(txtNumberChildren.Text)
            .Fields("PartyMenu").Value = txtPartyMenu.Text
            .Fields("PartyOrganizingOfficer").Value = txtPartyOrganizer.Text
            If chkCatering.Checked Then
                .Fields("PartyCatering").Value = True
            Else
                .Fields("PartyCatering").Value = False
            End If
            If chkCancel.Checked Then
                .Fields("PartyInvitationCancel").Value = True
            Else
                .Fields("PartyInvitationCancel").Value = False
            End If
            If chkSend.Checked Then
                .Fields("PartyInvitationSend").Value = True
            Else
                .Fields("PartyInvitationSend").Value = False
            End If
            .Fields("PartyDressCode").Value = txtDressCode.Text
            'check validity of data input
            If IsDate(txtAnswerBack.Text) Then
                ' The answer-back date is stored in the regional short date pattern, such as
                ' M/d/yyyy under en-US.
                .Fields("PartyAnswerBack").Value = Format(CDate(Me.txtAnswerBack.Text), m_strDateFormat)
            End If
            .Update()
        End With
    End Sub

    Private Sub ClearFields()
        'clear field values
        txtPartyName.Text = ""
        txtPartyDate.Text = ""
        txtPartyTime.Text = ""
        txtPartyAddress.Text = ""
        txtPartyWhat.Text = ""
        txtPartyMenu.Text = ""
        txtPartyOrganizer.Text = ""
        ' Counts reset to 0, not empty, so the CInt calls in UpdateParty get a number.
        txtNumberAdults.Text = 0
        txtNumberChildren.Text = 0
        chkCancel.Checked = False
        chkSend.Checked = False
        txtDressCode.Text = ""
        txtAnswerBack.Text = ""
    End Sub

    Private Sub txtPartyName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.LostFocus
        'convert data to proper case
        On Error Resume Next
        ' Capitalises the first letter of each word, so "summer garden party" becomes "Summer
        ' Garden Party".
        txtPartyName.Text = StrConv(txtPartyName.Text, VbStrConv.ProperCase)
        'move focus
        If m_NewRecord Then
            txtPartyDate.Focus()
        End If
    End Sub

    Private Sub txtPartyDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPartyDate.MouseDown
        'make date picker visible
        txtPartyDate.Visible = False
        dpPartyDate.Visible = True
    End Sub

    Private Sub dpPartyDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dpPartyDate.CloseUp, dpPartyDate.LostFocus
        'make date picker invisible
        'and transfer date value to textbox
        On Error Resume Next
        ' Assigning the Date to Text converts it with the current culture; the next line
        ' re-formats it to m_strDateFormat.
        txtPartyDate.Text = dpPartyDate.Value
        'check validity of data input
        txtPartyDate.Text = Format(CDate(txtPartyDate.Text), m_strDateFormat)
        dpPartyDate.Visible = False
        txtPartyDate.Visible = True
        ' For an existing party only the date text changes here, and UpdateParty saves it later.
        If m_NewRecord = False Then Exit Sub
        ' A party row needs a name, so no rows are added until one is typed.
        If Len(txtPartyName.Text) = 0 Then
            Beep()
            txtPartyName.Focus()
            Exit Sub
        End If
        With rsPartyHeading
            ' The recordset is opened on first use, with a static cursor and pessimistic locking.
            If .State = ADODB.ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM PartyHeading"
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End If
            Err.Clear()
            .AddNew()
            .Fields("PartyName").Value = Me.txtPartyName.Text
            .Fields("PartyDate").Value = Me.txtPartyDate.Text
            .Update()
            ' The cursor stays on the last row, and PartyCounter is read from it below to link the
            ' catering and text rows.
            .MoveLast()
        End With
        If Err.Number <> 0 Then
            rsPartyHeading.CancelUpdate()
            Exit Sub
        End If
        txtPartyOrganizer.Text = rsMyRec.Fields("FirstName").Value & " " & rsMyRec.Fields("LastName").Value & ""
        With rsPartyCatering
            If .State = ADODB.ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM PartyCatering"
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End If
            .AddNew()
            ' PartyCounter ties this catering row to the party heading just added.
            .Fields("PartyCounter").Value = CLng(rsPartyHeading.Fields("PartyCounter").Value)
            .Update()
        End With
        With rsPartyText
            If .State = ADODB.ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM PartyText"
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End If
            .AddNew()
            .Fields("PartyCounter").Value = CLng(rsPartyHeading.Fields("PartyCounter").Value)
            .Update()
        End With
        ' List1, List1_1 and List2 hold date, counter and name at matching indexes, so all three
        ' get their entries together. Selecting the last item selects the new party.
        List1.Items.Add(txtPartyDate.Text)
        List1_1.Items.Add(rsPartyHeading.Fields("PartyCounter").Value)
        List2.Items.Add(txtPartyName.Text)
        List1.SelectedIndex = List1.Items.Count - 1
        ' Cleared so a later date change does not add a second party.
        m_NewRecord = False
    End Sub

    ''' <summary>
    ''' The current culture's pattern, such as M/d/yyyy under en-US.
    ''' </summary>
    Public Function GetShortDateFormat() As String
        'get the regional short date format
        Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
    End Function

    ''' <summary>
    ''' For example h:mm tt under en-US.
    ''' </summary>
    Private Function GetShortTimeFormat() As String
        'get the regional short time format
        Return CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
    End Function

    Private Sub Me_Activate()
        m_FileExt = Trim(rsMyRec.Fields("LanguageScreen").Value)
        ReadText()
        ReadText2()
        LoadList()
        'get the regional short date format
        m_strDateFormat = GetShortDateFormat()
        m_strTimeFormat = GetShortTimeFormat()
        ReadText()
        ReadText2()
        LoadList()
    End Sub

    Private Sub frmParty_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '** to scan new regional settings
        '** in date time on system clock change in frmMain
        '** as well as in date time settings in Control Panel
        ' LoadList leaves rsPartyHeading past its last row, so the shown party is saved first and
        ' selected again after.
        Dim iParty As Integer = List1.SelectedIndex
        UpdateParty()
        m_FileExt = Trim(rsMyRec.Fields("LanguageScreen").Value)
        ReadText()
        ReadText2()
        LoadList()
        'get the regional short date format
        m_strDateFormat = GetShortDateFormat()
        m_strTimeFormat = GetShortTimeFormat()
        ReadText()
        ReadText2()
        LoadList()
        If iParty >= 0 And iParty < List1.Items.Count Then List1.SelectedIndex = iParty
    End Sub

    ''' <summary>
    ''' Every list is saved before any recordset is closed, because each Update writes through its
    ''' open recordset. On Error Resume Next keeps one failing save or close from stopping the rest
    ''' or cancelling the close.
    ''' </summary>
    Private Sub frmParty_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'update data sources
        On Error Resume Next
        'update party heading
        UpdateParty()
        'update party to do lists
        UpdatePartyToDo()
        'update catering
        UpdateCatering()
        'update attire
        UpdateAttire()
        'update bakery
        UpdateBakery()
        'update entertainment
        UpdateEntertainment()
        'update decorations
        UpdateDecorations()
        'update location
        UpdateLocation()
        'update audio visual
        UpdateAudioVisual()
        'update lodging
        UpdateLodging()
        'update security
        UpdateSecurity()

        'update transport
        UpdateTransport()

        'update photo
        UpdatePhoto()

        'update gifts
        UpdateGifts()

        'update promotional
        UpdatePromotion()

        'update cleaning
        UpdateCleaning()

        'update extra
        UpdateExtra()

        'update party text
        UpdatePartyText()

        'update participants
        UpdateParticipants()

        'update food
        UpdateFood()

        'update beverage
        UpdateBeverage()

        'update drinks
        UpdateDrinks()

        'close data sources
        rsPartyHeading.Close()
        ' Closing starts only after all the Update calls above have run.
        rsPartyToDo.Close()

        rsPartyAttire.Close()

        rsPartyCatering.Close()

        rsPartyBakery.Close()

        rsPartyEntertainment.Close()

        rsPartyDecorations.Close()

        rsPartyLocation.Close()

        rsPartyAudioVisual.Close()

        rsPartyLodging.Close()

        rsPartySecurity.Close()

        rsPartyTransport.Close()

        rsPartyPhoto.Close()

        rsPartyGifts.Close()

        rsPartyPromotional.Close()

        rsPartyCleaning.Close()

        rsPartyExtra.Close()

        rsPartyParticipants.Close()

        rsPartyText.Close()

        rsPartyFood.Close()
        rsPartyDrinks.Close()
        rsPartyBeverage.Close()
        rsRecipe.Close()
        rsRecipeTypeLanguage.Close()

        rsPartyBeverage.Close()

        rsWineType.Close()

        rsWineText.Close()

        rsDrinks.Close()
        rsDrinkGroup.Close()

        rsMyRec.Close()

        rsSupplier.Close()

        rsLanguage.Close()
        rsLanguage2.Close()
    End Sub

End Class
