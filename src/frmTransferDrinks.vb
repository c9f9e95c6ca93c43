' Copies drink records between Access databases chosen from the Drinks*.accdb files beside the
' application, one filter at a time. Load opens the shared recordsets and sets boolFirst, and the
' first Activated fills the database and country lists. Picking a source or target database
' reconnects rsDrinksFrom to FromCon or rsDrinksTo to ToCon and refills the pick lists. Each
' source-side filter combo runs a parameterized query into rsDrinksFrom, shows the match count in
' txtTransfer and enables its own start button. The start buttons then step through rsDrinksFrom
' and call WriteDrinks, which reads whichever row the shared cursor is on and appends it to
' rsDrinksTo.
Option Strict Off
Option Explicit On
Public Class frmTransferDrinks
    Inherits System.Windows.Forms.Form

    Private strNameFrom As String
    Private strNameTo As String
    ''' <summary>
    ''' Scratch SQL text reused by every Load and Select method; each one overwrites it before
    ''' opening a recordset.
    ''' </summary>
    Private strSql As String
    ''' <summary>
    ''' Set only at the end of a successful Load and cleared by the first Activated, so the one-time
    ''' list filling runs once per form instance.
    ''' </summary>
    Private boolFirst As Boolean
    ''' <summary>
    ''' abBytes, memStream and curPicture hold the picture of the row WriteDrinks is copying; each
    ''' call replaces them.
    ''' </summary>
    Private abBytes() As Byte
    Private memStream As System.IO.MemoryStream
    Private curPicture As Bitmap

    ''' <summary>
    ''' FromCon and ToCon are created anew each time a source or target database is picked; the
    ''' earlier connection object is simply replaced.
    ''' </summary>
    Private FromCon As ADODB.Connection
    Private ToCon As ADODB.Connection
    ''' <summary>
    ''' rsDrinksFrom is the source row set that every Select method replaces with its filtered query
    ''' and that all copy loops walk; rsDrinksTo is the table new rows are appended to.
    ''' </summary>
    Private rsDrinksGroupFrom As ADODB.Recordset
    Private rsDrinksGroupTo As ADODB.Recordset
    ''' <summary>
    ''' Holds the MyRec row whose PaswordDatabase field supplies the password for both database
    ''' connections.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    Private rsDrinksFrom As ADODB.Recordset
    Private rsDrinksTo As ADODB.Recordset
    Private rsDrinksType As ADODB.Recordset
    Private rsDrinksGroup As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset
    Private rsTempType As ADODB.Recordset



    ''' <summary>
    ''' Finds the rsLanguage row whose Language matches m_FileExt and copies its captions onto the
    ''' form; if no row matches, MakeNewRecordset is called with rsLanguage, "English" and
    ''' m_FileExt.
    ''' </summary>
    Private Sub ShowText()
        ' A caption field that is missing or null raises an error on its assignment, which is
        ' skipped here, so that control keeps its designer text and the rest still load.
        On Error Resume Next


        With rsLanguage
            .MoveFirst()
            Do While (.EOF = False)
                If (.Fields("Language").Value = m_FileExt) Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Label9.Text = .Fields("Label9").Value
                    Label10.Text = .Fields("Label10").Value
                    Label11.Text = .Fields("Label11").Value
                    Label12.Text = .Fields("Label12").Value
                    Label13.Text = .Fields("Label13").Value
                    lblDone.Text = .Fields("lblDone").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    ' Exit Sub stops at the first matching row, so a second row for the same
                    ' language is never read.
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub


    ''' <summary>
    ''' Fills both country combos in country order, then both language combos with each distinct
    ''' non-empty CountryLanguage value.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next
        Dim strCountry As String

        Me.cboCountry0.Items.Clear()
        Me.cboCountry1.Items.Clear()
        ' No connection is passed, so the reopen relies on the connection rsCountry was given when
        ' Load opened it on m_ConMain.
        If (rsCountry.State <> 0) Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , 3, 2)
        rsCountry.MoveFirst()

        With rsCountry
            .MoveFirst()
            Do While (.EOF = False)
                Me.cboCountry0.Items.Add(.Fields("Country").Value)
                Me.cboCountry1.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With

        Me.cboLanguage0.Items.Clear()
        Me.cboLanguage1.Items.Clear()
        If (rsCountry.State <> 0) Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , 3, 2)
        rsCountry.MoveFirst()

        ' Because rows are now sorted by CountryLanguage, equal values are adjacent and comparing
        ' against the last added value drops repeats; for example Danish, Danish, English adds
        ' Danish and English once each, and empty values are skipped entirely.
        strCountry = ""
        With rsCountry
            Do While (.EOF = False)
                If Not (rsCountry.Fields("CountryLanguage").Value = "") Then
                    If strCountry <> rsCountry.Fields("CountryLanguage").Value Then
                        Me.cboLanguage0.Items.Add(.Fields("CountryLanguage").Value)
                        Me.cboLanguage1.Items.Add(.Fields("CountryLanguage").Value)
                        strCountry = rsCountry.Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With


    End Sub

    ''' <summary>
    ''' Only file names are stored; the database handlers join the chosen name to m_Path when
    ''' building the connection string.
    ''' </summary>
    Private Sub LoadDatabase()
        On Error Resume Next

        Me.cboDatabase0.Items.Clear()
        Me.cboDatabase1.Items.Clear()
        For Each strFile As String In IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "Drinks*.accdb")
            Me.cboDatabase0.Items.Add(IO.Path.GetFileName(strFile))
            Me.cboDatabase1.Items.Add(IO.Path.GetFileName(strFile))
        Next

    End Sub

    ''' <summary>
    ''' Builds two parallel lists from the source database: cboDrinks0 shows each DrinkName and
    ''' lstDrinks0 holds that row's LineCounter at the same index, which
    ''' cboRecipe0_SelectedIndexChanged relies on to map a name to its key.
    ''' </summary>
    Private Sub LoadDrinksFrom()
        cboDrinks0.Items.Clear()
        lstDrinks0.Items.Clear()

        If (rsDrinksFrom.State <> 0) Then
            rsDrinksFrom.Close()
        End If

        strSql = "SELECT * FROM Drinks ORDER BY DrinkName"
        rsDrinksFrom.Open(strSql, , 3, 2)
        ' There is no error trap here, so an empty Drinks table makes MoveFirst raise, and the
        ' error reaches the Try in cboDatabase0_SelectedIndexChanged.
        rsDrinksFrom.MoveFirst()
        With rsDrinksFrom
            .MoveFirst()
            Do While (.EOF = False)
                cboDrinks0.Items.Add(.Fields("DrinkName").Value)
                lstDrinks0.Items.Add(CLng(.Fields("LineCounter").Value))
                .MoveNext()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Mirror of LoadDrinksFrom for the target database, keeping cboDrinks1 and lstDrinks1
    ''' index-aligned.
    ''' </summary>
    Private Sub LoadDrinksTo()
        cboDrinks1.Items.Clear()
        lstDrinks1.Items.Clear()
        If (rsDrinksTo.State <> 0) Then
            rsDrinksTo.Close()
        End If
        strSql = "SELECT * FROM Drinks ORDER BY DrinkName"
        rsDrinksTo.Open(strSql, , 3, 2)
        rsDrinksTo.MoveFirst()
        With rsDrinksTo
            .MoveFirst()
            Do While (.EOF = False)
                cboDrinks1.Items.Add(.Fields("DrinkName").Value)
                lstDrinks1.Items.Add(CLng(.Fields("LineCounter").Value))
                .MoveNext()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Fills both group combos from one query, so the two sides get the same rows in
    ''' DrinkGroupYourText order; cboGroup0 shows the DrinkGroup text that SelectGroup filters on,
    ''' while cboGroup1 shows DrinkGroupYourText, and both list boxes hold DrinkGroupNo at the
    ''' matching index.
    ''' </summary>
    Private Sub LoadGroup()
        On Error Resume Next

        Me.cboGroup0.Items.Clear()
        Me.lstGroup0.Items.Clear()
        Me.cboGroup1.Items.Clear()
        Me.lstGroup1.Items.Clear()
        ' Reopens on the connection rsDrinksGroup got in Load, so the group lists come from that
        ' connection rather than from FromCon or ToCon.
        If (rsDrinksGroup.State <> 0) Then rsDrinksGroup.Close()
        strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroupYourText"
        rsDrinksGroup.Open(strSql, , 3, 2)
        rsDrinksGroup.MoveFirst()

        With rsDrinksGroup
            Do While (.EOF = False)
                Me.cboGroup0.Items.Add(.Fields("DrinkGroup").Value)
                Me.lstGroup0.Items.Add(CLng(.Fields("DrinkGroupNo").Value))
                Me.cboGroup1.Items.Add(.Fields("DrinkGroupYourText").Value)
                Me.lstGroup1.Items.Add(CLng(.Fields("DrinkGroupNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Fills both type combos with DrinkType names and both list boxes with the matching TypeID at
    ''' the same index, reopening rsDrinksType on the connection it got in Load.
    ''' </summary>
    Private Sub LoadType()
        On Error Resume Next

        Me.cboType0.Items.Clear()
        Me.lstType0.Items.Clear()
        Me.cboType1.Items.Clear()
        Me.lstType1.Items.Clear()
        If (rsDrinksType.State <> 0) Then
            rsDrinksType.Close()
        End If
        strSql = "SELECT * FROM DrinkType ORDER BY DrinkType"
        rsDrinksType.Open(strSql, , 3, 2)
        rsDrinksType.MoveFirst()

        With rsDrinksType
            Do While (.EOF = False)
                Me.cboType0.Items.Add(.Fields("DrinkType").Value)
                Me.lstType0.Items.Add(CLng(.Fields("TypeID").Value))
                Me.cboType1.Items.Add(.Fields("DrinkType").Value)
                Me.lstType1.Items.Add(CLng(.Fields("TypeID").Value))
                .MoveNext()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Reads DrinkGroup in DrinkGroupYourText order into a fresh rsDrinksGroupTo, putting
    ''' DrinkGroupNo into lstGroup1 at each row's index; any error is skipped by On Error Resume
    ''' Next.
    ''' </summary>
    Private Sub LoadGroupTo()
        On Error Resume Next

        rsDrinksGroupTo = New ADODB.Recordset
        rsDrinksGroupTo.Open("DrinkGroup", "", 3, 2)

        cboGroup1.Items.Clear()
        lstGroup1.Items.Clear()
        If (rsDrinksGroupTo.State <> 0) Then rsDrinksGroupTo.Close()
        strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroupYourText"
        rsDrinksGroupTo.Open(strSql, "", 3, 2)
        rsDrinksGroupTo.MoveFirst()

        With rsDrinksGroupTo
            Do While Not .EOF
                Me.cboType1.Items.Add(.Fields("DrinkGroupYourText").Value)
                Me.lstGroup1.Items.Add(CLng(.Fields("DrinkGroupNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Replaces rsDrinksFrom with the single drink whose LineCounter equals the key lstDrinks0
    ''' holds for the chosen name, and shows the match count.
    ''' </summary>
    Private Sub SelectDrinks()

        Try
            With rsDrinksFrom
                If (.State <> 0) Then .Close()
                ' CLng on the column and an adInteger parameter make both sides of the comparison
                ' the same numeric type; the value goes in as a parameter, so characters in it
                ' cannot alter the SQL.
                strSql = "SELECT * FROM Drinks WHERE CLng(LineCounter) = ?"
                Dim cmdSelect As New ADODB.Command
                ' The closed recordset keeps its connection, so the command runs against the
                ' source database picked in cboDatabase0, or the connection from Load before any
                ' pick.
                cmdSelect.ActiveConnection = .ActiveConnection
                cmdSelect.CommandText = strSql
                cmdSelect.Parameters.Append(cmdSelect.CreateParameter("Value", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(lstDrinks0.SelectedItem)))
                .Open(cmdSelect, , 3, 2)
                ' Going to the last row and back lets RecordCount count every match and leaves the
                ' cursor on the first, which btnStart4 copies; with no match MoveLast raises, the
                ' Catch shows the message and txtTransfer keeps its old count.
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = CStr(.RecordCount)
            End With

        Catch
            ' In a Catch block the Err object carries the caught exception, so Err.Description is
            ' that exception's message.
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Selects source drinks by country; trimming both the column and the combo text lets a value
    ''' such as "Spain " match "Spain".
    ''' </summary>
    Private Sub SelectCountry()

        Try
            With rsDrinksFrom
                If (.State <> 0) Then .Close()
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkCountry) = ?"
                Dim cmdSelect As New ADODB.Command
                cmdSelect.ActiveConnection = .ActiveConnection
                cmdSelect.CommandText = strSql
                cmdSelect.Parameters.Append(cmdSelect.CreateParameter("Value", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(cboCountry0.Text)))
                .Open(cmdSelect, , 3, 2)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = CStr(.RecordCount)
            End With

        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as SelectCountry but on DrinkLanguage, using the text of cboLanguage0.
    ''' </summary>
    Private Sub SelectLanguage()

        Try
            With rsDrinksFrom
                If (.State <> 0) Then .Close()
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkLanguage) = ?"
                Dim cmdSelect As New ADODB.Command
                cmdSelect.ActiveConnection = .ActiveConnection
                cmdSelect.CommandText = strSql
                cmdSelect.Parameters.Append(cmdSelect.CreateParameter("Value", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(cboLanguage0.Text)))
                .Open(cmdSelect, , 3, 2)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = CStr(.RecordCount)
            End With

        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Filters on the exact DrinkType text; appending "" turns a missing selection into an empty
    ''' string, which then matches only rows whose DrinkType is empty.
    ''' </summary>
    Private Sub SelectType()

        Try
            With rsDrinksFrom
                If (.State <> 0) Then .Close()
                strSql = "SELECT * FROM Drinks WHERE DrinkType = ?"
                Dim cmdSelect As New ADODB.Command
                cmdSelect.ActiveConnection = .ActiveConnection
                cmdSelect.CommandText = strSql
                cmdSelect.Parameters.Append(cmdSelect.CreateParameter("Value", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, cboType0.SelectedItem & ""))
                .Open(cmdSelect, , 3, 2)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = CStr(.RecordCount)
            End With

        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Filters on the DrinkGroup text shown in cboGroup0; like SelectType, no selection becomes an
    ''' empty-string match.
    ''' </summary>
    Private Sub SelectGroup()

        Try
            With rsDrinksFrom
                If (.State <> 0) Then .Close()
                strSql = "SELECT * FROM Drinks WHERE DrinkGroup = ?"
                Dim cmdSelect As New ADODB.Command
                cmdSelect.ActiveConnection = .ActiveConnection
                cmdSelect.CommandText = strSql
                cmdSelect.Parameters.Append(cmdSelect.CreateParameter("Value", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, cboGroup0.SelectedItem & ""))
                .Open(cmdSelect, , 3, 2)
                .MoveLast()
                .MoveFirst()
                Me.txtTransfer.Text = CStr(.RecordCount)
            End With

        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' Requeries rsDrinksFrom for the chosen country before copying, so the copy uses the current
    ''' combo text even if the preview count is stale.
    ''' </summary>
    Private Sub WriteCountry()
        On Error Resume Next
        Call SelectCountry()

        With rsDrinksFrom
            .MoveFirst()
            Do While (.EOF = False)
                ' AbsolutePosition is 1 for the first row, so the bar shows how many rows have
                ' been reached; any error here or in a copy is skipped and the loop moves on.
                ProgressBar1.Value = CInt(.AbsolutePosition)
                Call WriteDrinks()
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub WriteDatabaseType(ByVal sType As String)
        On Error Resume Next
    End Sub

    Private Sub WriteLanguage()
        On Error Resume Next

        ' Case Else is the only branch, so SelectLanguage runs on every call and refreshes
        ' rsDrinksFrom before the copy loop.
        Select Case True
        Case Else
                Call SelectLanguage()

        End Select

        With rsDrinksFrom
            .MoveFirst()
            Do While (.EOF = False)
                ProgressBar1.Value = CInt(.AbsolutePosition)
                Call WriteDrinks()
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Appends one new row to rsDrinksTo built from the row rsDrinksFrom is currently on; callers
    ''' position the source cursor and advance it.
    ''' </summary>
    Private Sub WriteDrinks()
        ' Each failing assignment is skipped on its own, so a bad field leaves that column at its
        ' default while the row is still saved by Update.
        On Error Resume Next

        With rsDrinksTo
            .AddNew()

            ' Appending "" turns a null text column into an empty string, so the target gets ""
            ' rather than null; DrinksServes is copied as is, keeping a null.
            .Fields("DrinkLanguage").Value = rsDrinksFrom.Fields("DrinkLanguage").Value & ""
            .Fields("DrinkCountry").Value = rsDrinksFrom.Fields("DrinkCountry").Value & ""
            .Fields("DrinkGroup").Value = rsDrinksFrom.Fields("DrinkGroup").Value & ""
            .Fields("DrinkType").Value = rsDrinksFrom.Fields("DrinkType").Value & ""
            .Fields("DrinkName").Value = rsDrinksFrom.Fields("DrinkName").Value & ""
            .Fields("DrinkAuthor").Value = rsDrinksFrom.Fields("DrinkAuthor").Value & ""
            .Fields("DrinkRecipe").Value = rsDrinksFrom.Fields("DrinkRecipe").Value & ""
            .Fields("DrinkInstruction").Value = rsDrinksFrom.Fields("DrinkInstruction").Value & ""
            .Fields("DrinksServes").Value = rsDrinksFrom.Fields("DrinksServes").Value
            .Fields("DrinkNotes").Value = rsDrinksFrom.Fields("DrinkNotes").Value & ""
            ' CBool on a null value raises, and that assignment is then skipped, leaving
            ' DrinkFavorite at the column default.
            .Fields("DrinkFavorite").Value = CBool(rsDrinksFrom.Fields("DrinkFavorite").Value)

            If (IsDBNull(rsDrinksFrom.Fields("DrinkPicture").Value)) = False Then

                ' The picture bytes are decoded into a Bitmap, shown in ImageFrom and saved under
                ' m_Path as TempPicture.bmp, then read back through a binary ADODB stream into the
                ' new row, so the stored bytes come from the saved file rather than the original
                ' bytes.
                abBytes = rsDrinksFrom.Fields("DrinkPicture").Value
                memStream = New System.IO.MemoryStream(abBytes)
                curPicture = New Bitmap(Image.FromStream(memStream))
                Me.ImageFrom.Image = curPicture
                curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))

                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(m_Path & "\TempPicture.bmp")

                rsDrinksTo.Fields("DrinkPicture").Value = m_myStm.Read()

            End If


            ' Update commits the new row; MoveLast leaves rsDrinksTo on the last row afterwards.
            .Update()
            .MoveLast()

        End With

    End Sub
    ''' <summary>
    ''' Copies every drink of the chosen source type, but only when both the source and target type
    ''' combos have text; otherwise it beeps and focuses the empty one, source first.
    ''' </summary>
    Private Sub WriteType()
        On Error Resume Next
        If (Len(cboType0.Text) <> 0) And (Len(cboType1.Text) <> 0) Then
            Call SelectType()
            With rsDrinksFrom
                .MoveFirst()
                Do While (.EOF = False)
                    ProgressBar1.Value = CInt(.AbsolutePosition)
                    Call WriteDrinks()
                    .MoveNext()
                Loop
            End With
        Else
            Beep()
            If (Len(cboType0.Text) = 0) Then
                cboType0.Focus()
            Else
                cboType1.Focus()
            End If
            Exit Sub
        End If

        Call WriteDatabaseType(cboType1.Text)

    End Sub

    ''' <summary>
    ''' Language copy: requires a source database name, shows the progress bar only while
    ''' WriteLanguage runs, then shows lblDone.
    ''' </summary>
    Private Sub btnStart1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart1.Click

        lblDone.Visible = False

        If (Len(cboDatabase0.Text) = 0) Then
            cboDatabase0.Focus()
            Exit Sub
        End If

        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        Call WriteLanguage()

        ProgressBar1.Visible = False
        lblDone.Visible = True

    End Sub

    ''' <summary>
    ''' Country copy, guarded and reported the same way as btnStart1.
    ''' </summary>
    Private Sub btnStart2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart2.Click
        lblDone.Visible = False
        If (Len(cboDatabase0.Text) = 0) Then
            cboDatabase0.Focus()
            Exit Sub
        End If


        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        Call WriteCountry()

        ProgressBar1.Visible = False
        lblDone.Visible = True

    End Sub

    ''' <summary>
    ''' Type copy; if WriteType returns early because a type combo is empty, lblDone is still shown.
    ''' </summary>
    Private Sub btnStart3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart3.Click

        lblDone.Visible = False
        If (Len(cboDatabase0.Text) = 0) Then
            cboDatabase0.Focus()
            Exit Sub
        End If


        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        Call WriteType()

        ProgressBar1.Visible = False
        lblDone.Visible = True


    End Sub
    ''' <summary>
    ''' Copies one row only, the one rsDrinksFrom is on, which after SelectDrinks is the chosen
    ''' drink; the bar is shown but not advanced.
    ''' </summary>
    Private Sub btnStart4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart4.Click

        lblDone.Visible = False
        If (Len(cboDatabase0.Text) = 0) Then
            cboDatabase0.Focus()
            Exit Sub
        End If

        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        Call WriteDrinks()

        ProgressBar1.Visible = False
        lblDone.Visible = True


    End Sub

    ''' <summary>
    ''' Enables only the country copy button, mirrors the choice into cboCountry1 and previews the
    ''' match count.
    ''' </summary>
    Private Sub cboCountry0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCountry0.SelectedIndexChanged

        lblDone.Visible = False
        If (Len(cboCountry0.Text) = 0) Then
            Exit Sub
        End If

        btnStart1.Enabled = False
        btnStart2.Enabled = True
        btnStart3.Enabled = False
        btnStart4.Enabled = False

        cboCountry1.Text = cboCountry0.Text
        Call SelectCountry()

    End Sub


    ''' <summary>
    ''' Opens the chosen source database with the password from rsMyRec, points rsDrinksFrom at it
    ''' and refreshes the source drink list and both type and group lists.
    ''' </summary>
    Private Sub cboDatabase0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDatabase0.SelectedIndexChanged
        Dim strConnect As String

        lblDone.Visible = False
        Try

            FromCon = New ADODB.Connection

            strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                          "Data Source=" & m_Path & "\" & Me.cboDatabase0.Text & ";" & _
                          "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            FromCon.ConnectionString = strConnect

            FromCon.Open()
            rsDrinksFrom = New ADODB.Recordset
            rsDrinksFrom.Open("Drinks", FromCon, 3, 2)

            Call LoadDrinksFrom()
            Call LoadType()
            Call LoadGroup()

        Catch
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Target-side twin of the source handler: copies go into ToCon from here on, whereas before
    ''' this runs rsDrinksTo is still the recordset Load opened on m_ConDrinks.
    ''' </summary>
    Private Sub cboDatabase1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDatabase1.SelectedIndexChanged
        Dim strConnect As String

        lblDone.Visible = False
        Try
            ToCon = New ADODB.Connection

            strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                        "Data Source=" & m_Path & "\" & Me.cboDatabase1.Text & ";" & _
                        "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

            ToCon.ConnectionString = strConnect
            ToCon.Open()

            rsDrinksTo = New ADODB.Recordset
            rsDrinksTo.Open("Drinks", ToCon, 3, 2)

            Call LoadDrinksTo()
            Call LoadType()
            Call LoadGroup()

        Catch
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Enables only the language copy button, mirrors the choice into cboLanguage1 and previews the
    ''' match count.
    ''' </summary>
    Private Sub cboLanguage0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLanguage0.SelectedIndexChanged

        lblDone.Visible = False
        If (Len(cboLanguage0.Text) = 0) Then
            Exit Sub
        End If
        btnStart1.Enabled = True
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        btnStart5.Enabled = False

        cboLanguage1.Text = cboLanguage0.Text
        Call SelectLanguage()

    End Sub


    ''' <summary>
    ''' Handles cboDrinks0; syncing lstDrinks0 to the same index before SelectDrinks means, for
    ''' example, choosing the name at index 3 selects the LineCounter stored at index 3.
    ''' </summary>
    Private Sub cboRecipe0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDrinks0.SelectedIndexChanged

        lblDone.Visible = False
        If (Len(cboDrinks0.Text) = 0) Then
            Exit Sub
        End If

        lstDrinks0.SelectedIndex = cboDrinks0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = True
        btnStart5.Enabled = False

        cboDrinks1.Text = cboDrinks0.Text
        Call SelectDrinks()

    End Sub


    ''' <summary>
    ''' Enables only the type copy button; lstType0 is synced by index, while SelectType filters on
    ''' the combo's text.
    ''' </summary>
    Private Sub cboType0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType0.SelectedIndexChanged
        lblDone.Visible = False
        If (Len(cboType0.Text) = 0) Then
            Exit Sub
        End If

        lstType0.SelectedIndex = cboType0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = True
        btnStart4.Enabled = False
        btnStart5.Enabled = False

        cboType1.Text = cboType0.Text

        Call SelectType()


    End Sub

    Private Sub frmTransferRecipe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        ' boolFirst is set only after every recordset in Load has opened, so the database and
        ' country lists are never filled after a failed load. It is cleared once they are filled,
        ' so a later activation keeps the databases and selections chosen.
        If Not boolFirst Then Exit Sub

        Call LoadDatabase()
        Call LoadCountry()
        boolFirst = False

        lblDone.Visible = False
    End Sub


    ''' <summary>
    ''' Each Close is attempted even if an earlier one fails, such as on a recordset that is not
    ''' open.
    ''' </summary>
    Private Sub frmTransferRecipe_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        On Error Resume Next

        rsDrinksFrom.Close()
        rsDrinksTo.Close()
        rsDrinksGroup.Close()
        rsDrinksType.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsTempType.Close()
        rsLanguage.Close()

    End Sub

    ''' <summary>
    ''' Opens every recordset the form uses on the shared connections m_ConDrinks, m_ConMain and
    ''' m_ConLanguage, then applies the captions; rsLanguage opens the table named after this form.
    ''' </summary>
    Private Sub frmTransferDrinks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            rsDrinksFrom = New ADODB.Recordset
            rsDrinksFrom.Open("Drinks", m_ConDrinks, 3, 2)

            rsDrinksTo = New ADODB.Recordset
            rsDrinksTo.Open("Drinks", m_ConDrinks, 3, 2)

            rsDrinksType = New ADODB.Recordset
            rsDrinksType.Open("DrinkType", m_ConDrinks, 3, 2)

            rsDrinksGroup = New ADODB.Recordset
            rsDrinksGroup.Open("DrinkGroup", m_ConDrinks, 3, 2)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, 3, 2)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, 3, 2)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmTransferDrinks", m_ConLanguage, 3, 2)
            ShowText()

            ' Set last, so it is only true when every open above succeeded.
            boolFirst = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Enables only the group copy button, mirrors the choice into cboGroup1 and loads the matching
    ''' rows into rsDrinksFrom.
    ''' </summary>
    Private Sub cboGroup0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGroup0.SelectedIndexChanged
        lblDone.Visible = False
        If (Len(cboGroup0.Text) = 0) Then
            Exit Sub
        End If

        lstGroup0.SelectedIndex = cboGroup0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        btnStart5.Enabled = True

        cboGroup1.Text = cboGroup0.Text

        Call SelectGroup()


    End Sub
    ''' <summary>
    ''' Group copy: unlike the other copy buttons it does not requery, so it walks rsDrinksFrom as
    ''' the last Select method left it, and the progress bar is not advanced.
    ''' </summary>
    Private Sub btnStart5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart5.Click

        lblDone.Visible = False
        If (Len(cboDatabase0.Text) = 0) Then
            cboDatabase0.Focus()
            Exit Sub
        End If

        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        With rsDrinksFrom
            .MoveFirst()
            Do While (.EOF = False)
                Call WriteDrinks()
                .MoveNext()
            Loop
        End With

        ProgressBar1.Visible = False
        lblDone.Visible = True


    End Sub

End Class
