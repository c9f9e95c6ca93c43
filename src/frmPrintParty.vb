Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can bind their events. Of
    ''' them, only RadioButton3, 4, 5, 7, 8 and 23 are configured in this code, during the first
    ''' activation.
    ''' </summary>
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' This box and the two participant-count boxes are declared here, but this code neither reads
    ''' nor writes them.
    ''' </summary>
    Friend WithEvents txtPartyID As System.Windows.Forms.TextBox
    Friend WithEvents cmdStartPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkInternet As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcel As System.Windows.Forms.CheckBox
    Friend WithEvents chkWord As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents txtParticipantsAdult As System.Windows.Forms.TextBox
    Friend WithEvents txtParticipantsChild As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The PrintDocument is created together with the form and lives as long as it does. WithEvents
    ''' lets its print events be bound with Handles.
    ''' </summary>
    Private WithEvents mPD As New PrintDocument
    Dim strSql As String
    ''' <summary>
    ''' This is a one-shot flag. Load sets it True only after every recordset has opened, and
    ''' Activated clears it after the initial control setup. A form whose Load failed before that
    ''' point keeps the default False, so its activation skips the setup.
    ''' </summary>
    Dim boolFirst As Boolean

    ''' <summary>
    ''' Activated fires every time the form regains focus, not just once. The flag keeps the
    ''' enabling and the default selection below from being reapplied, which would overwrite
    ''' whatever the user had chosen since.
    ''' </summary>
    Private Sub frmPrintParty_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If boolFirst = False Then
            Exit Sub

        Else


            ' Exactly one side of this test applies. When the checkbox is unchecked, four options
            ' are disabled and RadioButton7 stays enabled. When it is checked, only RadioButton7
            ' is disabled.
            If chkSelectFoods.Checked = False Then

                RadioButton3.Enabled = False
                RadioButton4.Enabled = False
                RadioButton5.Enabled = False
                RadioButton23.Enabled = False

            Else

                RadioButton7.Enabled = False

            End If

            ' RadioButton8 is chosen as the starting option on each first activation, and no
            ' branch above disables it.
            RadioButton8.Checked = True

            ' Clearing the flag here is what makes later activations exit at the top.
            boolFirst = False


        End If


    End Sub

    ''' <summary>
    ''' This closes every recordset opened by Load, including the two language tables.
    ''' </summary>
    Private Sub frmPrintParty_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' With Resume Next, each Close is attempted even if an earlier one fails. A failure can
        ' happen because a recordset is Nothing or was never opened after Load stopped partway, or
        ' because it is already closed. Without this, the first error would skip all the remaining
        ' closes.
        On Error Resume Next

        rsPartyHeading.Close()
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
        rsPartyBeverage.Close()
        rsPartyDrinks.Close()
        rsLanguage.Close()
        rsLanguage2.Close()


    End Sub


    ''' <summary>
    ''' Load opens each Party table by name on m_ConParty, using a dynamic cursor and optimistic
    ''' locking. It then opens two language tables on m_ConLanguage and calls ReadText last. The
    ''' shared recordset variables are reassigned here each time the form loads, and FormClosing
    ''' releases them.
    ''' </summary>
    Private Sub frmPrintParty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try


            ' The string passed to Open is the table name. Each recordset is new, so a recordset
            ' left from a previous showing of the form is replaced rather than reopened.
            rsPartyHeading = New ADODB.Recordset
            rsPartyHeading.Open("PartyHeading", m_ConParty, CursorTypeEnum.adOpenDynamic, _
                LockTypeEnum.adLockOptimistic)

            rsPartyParticipants = New ADODB.Recordset
            rsPartyParticipants.Open("PartyParticipants", m_ConParty, CursorTypeEnum.adOpenDynamic, _
                LockTypeEnum.adLockOptimistic)
            rsPartyToDo = New ADODB.Recordset
            rsPartyToDo.Open("PartyToDo", m_ConParty, CursorTypeEnum.adOpenDynamic, _
               LockTypeEnum.adLockOptimistic)
            rsPartyAttire = New ADODB.Recordset
            rsPartyAttire.Open("PartyAttire", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyCatering = New ADODB.Recordset
            rsPartyCatering.Open("PartyCatering", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyBakery = New ADODB.Recordset
            rsPartyBakery.Open("PartyBakery", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyEntertainment = New ADODB.Recordset
            rsPartyEntertainment.Open("PartyEntertainment", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyDecorations = New ADODB.Recordset
            rsPartyDecorations.Open("PartyDecorations", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyLocation = New ADODB.Recordset
            rsPartyLocation.Open("PartyLocation", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyAudioVisual = New ADODB.Recordset
            rsPartyAudioVisual.Open("PartyAudioVisual", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyLodging = New ADODB.Recordset
            rsPartyLodging.Open("PartyLodging", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartySecurity = New ADODB.Recordset
            rsPartySecurity.Open("PartySecurity", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyTransport = New ADODB.Recordset
            rsPartyTransport.Open("PartyTransport", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyPhoto = New ADODB.Recordset
            rsPartyPhoto.Open("PartyPhoto", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyGifts = New ADODB.Recordset
            rsPartyGifts.Open("PartyGifts", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyPromotional = New ADODB.Recordset
            rsPartyPromotional.Open("PartyPromotional", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyCleaning = New ADODB.Recordset
            rsPartyCleaning.Open("PartyCleaning", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyExtra = New ADODB.Recordset
            rsPartyExtra.Open("PartyExtra", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyFood = New ADODB.Recordset
            rsPartyFood.Open("PartyFood", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyBeverage = New ADODB.Recordset
            rsPartyBeverage.Open("PartyBeverage", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyDrinks = New ADODB.Recordset
            rsPartyDrinks.Open("PartyDrinks", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsPartyText = New ADODB.Recordset
            rsPartyText.Open("PartyText", m_ConParty, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)

            ' The language tables are named after forms. This one matches this form, and
            ' rsLanguage2 uses the frmParty table, so both sets of text can be read.
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmPrintParty", m_ConLanguage, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)
            rsLanguage2 = New ADODB.Recordset
            rsLanguage2.Open("frmParty", m_ConLanguage, CursorTypeEnum.adOpenDynamic, _
            LockTypeEnum.adLockOptimistic)



            ' The flag is raised before ReadText. If ReadText throws, the form is closed through
            ' the Catch block, so Activated's setup is not relied on in that case.
            boolFirst = True
            ' ReadText runs only after every recordset above opened without error. Any failure
            ' earlier in the Try jumps straight to the Catch block instead.
            ReadText()


        Catch

            ' Any failure shows the error text in a message box. Me.Close then raises FormClosing,
            ' which closes whichever recordsets did open, while the rest are ignored through
            ' Resume Next.
            MsgBox(Err.Description, MsgBoxStyle.Information, "")
            ' Err.Clear resets the Err object, so the error just reported does not linger for
            ' later code that checks Err.
            Err.Clear()
            ' Closing inside Load stops the user from working with a form whose data tables are
            ' only partly open.
            Me.Close()

        End Try


    End Sub

End Class
