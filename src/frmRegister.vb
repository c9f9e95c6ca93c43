Imports ADODB
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Environment
Imports System.Management




''' <summary>
''' Runs the licence screen: on load it opens the owner, supplier and caption recordsets, localizes
''' the captions, counts the days since the stored DateRegister and derives a 16-character software
''' code from the C: volume serial. A typed key is accepted when it equals the first 16 characters
''' of the hash of that software code plus a fixed suffix, so disk serial, software code and key
''' form one chain. Success stores the key and serial in the owner record and unlocks the main
''' window's toolbar and menu. Failure or an ended trial sets m_ProgramInvalid, which makes the
''' closing handler end the application, and each outcome is mailed to the supplier's address.
''' </summary>
Public Class frmRegister

    ''' <summary>
    ''' Picks the routine that Hash calls; only htSHA1AA1 is ever selected in the shown code.
    ''' </summary>
    Enum THastType
        htSHA1AA1 = 0
        htSHA1AA2 = 1
        htMD5AA1 = 2
        htMD5AA2 = 3
        htMD5AB1 = 4
        htMD5AB2 = 5
    End Enum

    ''' <summary>
    ''' Caption rows for this form, one row per language, read by ReadText and by the two message
    ''' boxes in cmdRegister_Click.
    ''' </summary>
    Private rsLanguage As Recordset
    ''' <summary>
    ''' Owner record; supplies the name fields and DateRegister, and receives the registration data
    ''' on success.
    ''' </summary>
    Private rsMyrecord As Recordset
    ''' <summary>
    ''' Supplier row that provides the SMTP host and the single address used as both sender and
    ''' recipient in SendSilentMail.
    ''' </summary>
    Private rsSupplier As Recordset
    ''' <summary>
    ''' Day count computed in Me_Activate and quoted in the mail sent after a failed registration.
    ''' </summary>
    Private intDays As Integer
    ''' <summary>
    ''' Shared buffer for mail bodies; each caller overwrites it completely before sending.
    ''' </summary>
    Private strText As String
    Private boolFirst As Boolean
    Private boolSendMail As Boolean

    Private Sub cmdSendAplication_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSendAplication.Click
        ' Fills the default frmRegistration instance with the machine data first, so those fields
        ' are set even when no owner name is stored.
        With frmRegistration
            .txtOS.Text = FindWindows()
            .txtSerial.Text = GetHDSerial()
            .txtCode.Text = txtSoftwareCode.Text
            .txtDate.Text = Format(Now, "dd.MM.yyyy")
            .Show()
            ' Owner fields are copied only when FirstName holds a value; otherwise the
            ' registration form keeps whatever it already shows.
            If Not IsDBNull(rsMyrecord.Fields("FirstName").Value) Then
                .txtFirstName.Text = rsMyrecord.Fields("FirstName").Value
                .txtLastName.Text = Format$(rsMyrecord.Fields("LastName").Value, "")
                .txtAddress1.Text = Format$(rsMyrecord.Fields("Adress1").Value, "")
                .txtAddress2.Text = Format$(rsMyrecord.Fields("Adress2").Value, "")
                .txtZip.Text = Format$(rsMyrecord.Fields("Zip").Value, "")
                .txtTown.Text = Format$(rsMyrecord.Fields("Town").Value, "")
                .txtCounty.Text = Format$(rsMyrecord.Fields("County").Value, "")
                .cboCountry.Text = Format$(rsMyrecord.Fields("Country").Value, "")
                .txtMail.Text = Format$(rsMyrecord.Fields("E-MailAdress").Value, "")
            End If
        End With
    End Sub

    Private Function GetHDSerial(Optional ByVal strDrive As String = "C:\") As String
        ' Queries WMI for the logical disk C: and reads its volume serial, which is the root of
        ' both the software code and the expected key.
        Dim disk As ManagementObject = New ManagementObject("Win32_LogicalDisk.DeviceID=""" & "C:" & """")
        Dim remotePar As PropertyData
        remotePar = disk.Properties("VolumeSerialNumber")
        GetHDSerial = remotePar.Value.ToString()
    End Function

    Private Function FindWindows() As String
        Dim majorVers As Integer = Environment.OSVersion.Version.Major
        Dim minorVers As Integer = Environment.OSVersion.Version.Minor

        ' Maps OSVersion major.minor to a name; for example 5.1 gives the XP string, while 10.0
        ' matches no branch and falls through to "Unknown System".
        If majorVers = 4 And minorVers = 0 Then
            Return "Microsoft Windows NT"
        ElseIf majorVers = 5 And minorVers = 0 Then
            Return "Microsoft Windows 2000"
        ElseIf majorVers = 5 And minorVers = 1 Then
            Return "Microsoft Windows XP"
        ElseIf majorVers = 5 And minorVers = 2 Then
            Return "Microsoft Server 2003"
        ElseIf majorVers = 6 Then
            Return "Microsoft Windows Vista"
        ElseIf majorVers = 7 Then
            Return "Microsoft Windows 7"
        End If
        Return "Unknown System"
    End Function

    Private Sub cmdRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Try
            ' A failed match sets m_ProgramInvalid but leaves the form open, so the user can
            ' retry; closing it then ends the application through frmRegister_FormClosing.
            If MatchRegistration() = False Then
                MsgBox(rsLanguage.Fields("Msg1").Value, Buttons:=MsgBoxStyle.OkOnly, Title:=Nothing)
                strText = rsMyrecord.Fields("FirstName").Value & "" & " " & rsMyrecord.Fields("LastName").Value & "" & "(" & mRecipe.GetUserName & ")"
                strText = strText & vbCrLf & "Disk Serial No.: " & GetHDSerial()
                strText = strText & vbCrLf & "Software Code: " & txtSoftwareCode.Text
                strText = strText & vbCrLf & "Liberation Key used: " & txtLiberationKey.Text
                strText = strText & vbCrLf & "User have now used the GoodLife_Net program " & intDays & " days" & vbCrLf & " - failed to register!"
                SendSilentMail(strText)
                boolSendMail = False
                m_ProgramInvalid = True
            Else
                MsgBox(rsLanguage.Fields("Msg2").Value, Buttons:=MsgBoxStyle.OkOnly, Title:=Nothing)
                With rsMyrecord
                    ' Overwriting DateRegister restarts the day count that Me_Activate derives on
                    ' the next load.
                    .Fields("DateRegister").Value = Format(Now, m_strDateFormat)
                    .Fields("RegistrationID").Value = txtSoftwareCode.Text
                    .Fields("RegistrationKey").Value = Trim(txtLiberationKey.Text)
                    .Fields("HardDiskSerial").Value = GetHDSerial()
                    ' Writes the changes back through the pessimistically locked recordset opened
                    ' in frmRegister_Load.
                    .Update()
                End With
                m_ProgramInvalid = False
                boolSendMail = False
                strText = "This User have now activated the GoodLife_Net program" & vbCrLf & "Owner: " & rsMyrecord.Fields("FirstName").Value & "" & " " & rsMyrecord.Fields("LastName").Value & vbCrLf & "Language: " & Me.GetLanguage(GetUserDefaultLangID) & vbCrLf & "Disk Serial No.: " & GetHDSerial() & vbCrLf & "Liberation key used: " & txtLiberationKey.Text & vbCrLf & "Software Code: " & txtSoftwareCode.Text
                SendSilentMail(strText)
                ' Re-enables the main window's toolbar and menu before this form closes with
                ' m_ProgramInvalid already False, so closing does not end the application.
                MDIRecipe.ToolStrip.Enabled = True
                MDIRecipe.MenuStrip.Enabled = True
                Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Close()
        End Try
    End Sub

    Private Sub SendSilentMail(ByVal strText As String)
        Try
            Dim objMessage As New MailMessage
            Dim objMail As SmtpClient
            ' Host, sender and recipient all come from the first Supplier row; the SmtpClient
            ' created from the host alone uses the default SMTP port.
            Dim strHost As String = rsSupplier.Fields("SupplierSMTPServer").Value
            objMessage.From = New MailAddress(rsSupplier.Fields("SupplierEmailSysResponse").Value)
            objMessage.To.Add(New MailAddress(rsSupplier.Fields("SupplierEmailSysResponse").Value))
            objMessage.Subject = "TheGoodLife_Net Registration"
            objMessage.Body = strText
            objMessage.IsBodyHtml = False
            objMessage.Priority = MailPriority.Normal
            objMail = New SmtpClient(strHost)
            objMail.Send(objMessage)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
        End Try
    End Sub

    Private Function MatchRegistration() As Boolean
        Dim strKey As String = ""
        ' Recomputes the expected key from the displayed software code; Left(…, 16) keeps at most
        ' the first 16 characters of the hash text.
        strKey = Strings.Left(Hash(txtSoftwareCode.Text & "TheGoodLife_Net"), 16)
        If Trim(strKey) = Trim(txtLiberationKey.Text) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Must run after frmRegister_Load has opened rsMyrecord and rsLanguage, since it reads both.
    ''' </summary>
    Private Sub Me_Activate()
        ReadText()
        Dim intDay As Integer = 0
        ' Whole calendar days from DateRegister to now; a DateRegister ten days earlier gives 10,
        ' and a null or non-date value makes CDate throw out of this method before the Try block.
        intDay = DateDiff(DateInterval.Day, CDate(rsMyrecord.Fields("DateRegister").Value), Now)
        txtProgramUsed.Text = intDay
        intDays = intDay
        ' Same hashing pattern as MatchRegistration but seeded with the disk serial, giving the
        ' code the user sends in to obtain a key.
        txtSoftwareCode.Text = Strings.Left(Hash(GetHDSerial() & "TheGoodLife_Net"), 16)

        Try
            ' When m_TrialEnd is set, the trial button is disabled, so closing the form is left as
            ' the only exit and it ends the application.
            If m_TrialEnd = True Then
                m_ProgramInvalid = True
                cmdTrial.Enabled = False
                strText = "Owner: " & System.Windows.Forms.SystemInformation.UserName.ToString & vbCrLf & "Hard Disk No.: " & GetHDSerial() & vbCrLf & " have used the GoodLife program for more than 21 days!"
                SendSilentMail(strText)
                m_ProgramInvalid = True
            Else
                m_ProgramInvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
        End Try
    End Sub

    ''' <summary>
    ''' The Select tests a constant, so the first case always runs and SHA1AA1Hash supplies the
    ''' result; the other cases are not reached.
    ''' </summary>
    Private Function Hash(ByRef strHashThis As String) As String
        'To make this declaration easier, use the enumerated type.
        Select Case THastType.htSHA1AA1
            Case THastType.htSHA1AA1
                Return SHA1AA1Hash(strHashThis)
            Case THastType.htSHA1AA2
                Return SHA1AA2Hash(strHashThis)
            Case THastType.htMD5AA1
                Return MD5AA1Hash(strHashThis)
            Case THastType.htMD5AA2
                Return MD5AA2Hash(strHashThis)
            Case THastType.htMD5AB1
                Return MD5AB1Hash(strHashThis)
            Case THastType.htMD5AB2
                Return MD5AB2Hash(strHashThis)
            Case Else
                Return SHA1AA1Hash(strHashThis)
        End Select


    End Function

    Private Sub frmRegister_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resume Next lets the remaining Close calls and the End check run even when a recordset
        ' was never opened or is already closed.
        On Error Resume Next
        rsMyrecord.Close()
        rsSupplier.Close()
        rsLanguage.Close()
        ' End terminates the whole application, not just this form.
        If m_ProgramInvalid = True Then End
    End Sub

    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsMyrecord = New Recordset
            ' Opened before Me_Activate because it reads these recordsets; a failure jumps to the
            ' Catch, which closes the form.
            rsMyrecord.Open("MyRec", m_conMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic, -1)

            rsSupplier = New Recordset
            rsSupplier.Open("Supplier", m_conMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic, -1)

            rsLanguage = New Recordset
            rsLanguage.Open("frmRegister", m_conLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic, -1)

            ' Places the form's top-left corner 516 pixels left of and 332 pixels above the
            ' bottom-right corner of the screen's working area.
            Me.SetDesktopLocation(My.Computer.Screen.WorkingArea.Width - 516, My.Computer.Screen.WorkingArea.Height - 332)
            Me_Activate()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Me.Close()
        End Try
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click, cmdTrial.Click
        Me.Close()
    End Sub


    Private Sub ReadText()
        With rsLanguage
            ' Scans from the first row for the one whose Language equals m_FileExt and applies its
            ' captions, then leaves at once.
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("label1").Value
                    Label2.Text = .Fields("label2").Value
                    Label3.Text = .Fields("label3").Value
                    Label4.Text = .Fields("label4").Value
                    Label5.Text = .Fields("label5").Value
                    Label6.Text = .Fields("label6").Value
                    cmdSendAplication.Text = .Fields("cmdSendAplication").Value
                    cmdRegister.Text = .Fields("cmdRegister").Value
                    cmdTrial.Text = .Fields("cmdTrial").Value
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when no row matches; the designer captions stay in place and
        ' MakeNewRecordset is called with "English" and m_FileExt.
        Call MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    ''' <summary>
    ''' Maps a Windows language ID to a name; the first matching Case wins, so 1033 gives "English",
    ''' 3082 gives "Spanish", and 2049, listed twice, resolves to the earlier Arabic case.
    ''' </summary>
    Function GetLanguage(ByRef iLang_ID As Integer) As String
        ' An ID not listed in any Case leaves the return value unassigned, so the caller gets
        ' Nothing.
        On Error Resume Next
        Select Case iLang_ID

            Case 0
                GetLanguage = "Language_Neutral"
            Case 1024
                GetLanguage = "Default Language"

            Case 1025, 2049, 3073, 4097, 5121, 6145, 7169, 8193, 9217, 10241, 11265, 12289, 13313, 14337, 15361, 16385
                GetLanguage = "Araabic"
            Case 1026
                GetLanguage = "Bulgarian"
            Case 1027
                GetLanguage = "Catalan"
            Case 1028, 2052, 3076, 4100
                GetLanguage = "Chinese"
            Case 1029
                GetLanguage = "Czech"
            Case 1030
                GetLanguage = "Danish"
            Case 1031, 2055, 3079, 4103, 5127
                GetLanguage = "German"
            Case 1032
                GetLanguage = "Greek"
            Case 1033, 2057, 3081, 4105, 5129, 6153, 7177, 8201, 9225, 10249, 11273
                GetLanguage = "English"
            Case 1034, 2058, 3082, 4106, 5130, 6154, 7178, 8202, 9226, 10250, 11274, 12298, 13322, 14346, 15370, 16394, 17418, 18442, 19466, 2049
                GetLanguage = "Spanish"
            Case 1035
                GetLanguage = "Finnish"
            Case 1036, 2060, 3084, 4108, 5132
                GetLanguage = "French"
            Case 1037
                GetLanguage = "Hebrew"
            Case 1038
                GetLanguage = "Hungarian"
            Case 1039
                GetLanguage = "Icelandic"
            Case 1040, 2064
                GetLanguage = "Italian"
            Case 1041
                GetLanguage = "Japanese"
            Case 1042, 2066
                GetLanguage = "Korean"
            Case 1043, 2067
                GetLanguage = "Dutch"
            Case 1044, 2068
                GetLanguage = "Norwegian"
            Case 1045
                GetLanguage = "Polish"
            Case 1046, 2070
                GetLanguage = "Portuguese"
            Case 1048
                GetLanguage = "Romanian"
            Case 1049
                GetLanguage = "Russian"
            Case 1050
                GetLanguage = "Croatian"
            Case 2074, 3098
                GetLanguage = "Serbian"
            Case 1051
                GetLanguage = "Slovak"
            Case 1052
                GetLanguage = "Albanian"
            Case 1053, 2077
                GetLanguage = "Swedish"
            Case 1054
                GetLanguage = "Thai"
            Case 1055
                GetLanguage = "Turkish"
            Case 1057
                GetLanguage = "Indonesian"
            Case 1058
                GetLanguage = "Ukrainian"
            Case 1059
                GetLanguage = "Belarusian"
            Case 1060
                GetLanguage = "Slovenian"
            Case 1061
                GetLanguage = "Estonian"
            Case 1062
                GetLanguage = "Latvian"
            Case 1063
                GetLanguage = "Lithuanian"
            Case 1065
                GetLanguage = "Farsi"
            Case 1066
                GetLanguage = "Vietnamese"
            Case 1069
                GetLanguage = "Basque"
            Case 1078
                GetLanguage = "Afrikaans"
            Case 1080
                GetLanguage = "Faeroese"
        End Select
    End Function

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try
            Using p As New System.Diagnostics.Process
                ' Starting a bare file name opens it with the program the system associates with
                ' HTML files.
                p.StartInfo.FileName = My.Application.Info.DirectoryPath & "\TheGoodLife_Program.html"
                p.Start()
            End Using
            ' Runs only after the launch succeeded; Using disposes the Process object, not the
            ' launched viewer.
            Me.Close()
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
End Class
