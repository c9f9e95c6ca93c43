' Copies cigar records from one Access database file in the program folder to another, either a
' single cigar or every cigar matching a chosen language, country, type, group or brand. Choosing
' the source and target files opens FromCon and ToCon and rebinds rsCigarFrom and rsCigarTo to
' them. Each source filter combo then reruns a query into rsCigarFrom, shows its row count in
' txtTransfer and enables just one start button. The start buttons walk rsCigarFrom and call
' WriteDrinks for each row, which appends a copy to rsCigarTo. Load must succeed first, because it
' opens every recordset that ShowText and the fill methods later reuse, and Activated fills the
' pick lists only after that.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.IO
Public Class frmTransferCigars
    Inherits System.Windows.Forms.Form

    Dim strNameFrom As String
    Dim strNameTo As String

    ''' <summary>
    ''' Scratch SQL text shared by every Load and Select method; each one builds it just before its
    ''' own Open, so its value never carries over between calls.
    ''' </summary>
    Dim strSql As String
    Dim boolFirst As Boolean
    ''' <summary>
    ''' abBytes, memStream and curPicture hold the label picture of the row WriteDrinks is copying;
    ''' each copied picture replaces the previous one.
    ''' </summary>
    Dim abBytes() As Byte
    Dim memStream As MemoryStream
    Dim curPicture As Bitmap
    ''' <summary>
    ''' Connections to the chosen source and target files; each is replaced by a new connection
    ''' every time its database combo changes.
    ''' </summary>
    Dim FromCon As ADODB.Connection
    Dim ToCon As ADODB.Connection

    Dim rsCigarGroupFrom As ADODB.Recordset
    Dim rsCigarGroupTo As ADODB.Recordset
    ''' <summary>
    ''' Read only for its PaswordDatabase field, which supplies the password for both chosen files.
    ''' </summary>
    Dim rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' rsCigarFrom holds the rows to copy and is refilled by every Select method; rsCigarTo is the
    ''' table the copies are appended to.
    ''' </summary>
    Dim rsCigarFrom As ADODB.Recordset
    Dim rsCigarTo As ADODB.Recordset
    Dim rsCigarType As ADODB.Recordset
    Dim rsCigarBrand As ADODB.Recordset
    Dim rsCigarGroup As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Finds the rsLanguage row whose Language matches m_FileExt and copies its texts onto the
    ''' form's captions, one column per control. On Error Resume Next lets a missing or Null column
    ''' skip just that control. When no row matches, the loop runs out and mRecipe.MakeNewRecordset
    ''' is called with the table, "English" and m_FileExt.
    ''' </summary>
    Private Sub ShowText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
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
                    Label14.Text = .Fields("Label14").Value
                    Label15.Text = .Fields("Label15").Value
                    lblDone.Text = .Fields("lblDone").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With

        mRecipe.MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    ''' <summary>
    ''' Fills both country combos, then both language combos, from the Country table, reusing
    ''' rsCountry for two queries in turn. Both sides get the same entries, so the target combo can
    ''' mirror the source combo's text.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next
        cboCountry0.Items.Clear()
        cboCountry1.Items.Clear()
        If CBool(rsCountry.State) Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        ' No connection is passed, so the query runs on the ActiveConnection rsCountry got when
        ' Load opened it against m_ConMain.
        rsCountry.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCountry.MoveFirst()
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry0.Items.Add((.Fields("Country").Value))
                cboCountry1.Items.Add((.Fields("Country").Value))
                .MoveNext()
            Loop
        End With

        cboLanguage0.Items.Clear()
        cboLanguage1.Items.Clear()
        If CBool(rsCountry.State) Then rsCountry.Close()
        ' Sorting by CountryLanguage puts equal languages next to each other, so comparing each
        ' value with the last one added keeps one entry per language. For example, English,
        ' English, French yields English and French, and empty values are skipped.
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCountry.MoveFirst()
        Dim saveValue As String
        saveValue = ""
        With rsCountry
            Do While Not .EOF
                If Not ((.Fields("CountryLanguage").Value = "")) Then
                    If saveValue <> (.Fields("CountryLanguage").Value) Then
                        cboLanguage0.Items.Add((.Fields("CountryLanguage").Value))
                        cboLanguage1.Items.Add((.Fields("CountryLanguage").Value))
                        saveValue = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Lists the file names, without folders, of every Cigars*.accdb file in the application's
    ''' folder, the same names on both sides. The database combo handlers later join the chosen name
    ''' to m_Path to build the Data Source.
    ''' </summary>
    Private Sub LoadDatabase()
        On Error Resume Next
        cboDatabase0.Items.Clear()
        cboDatabase1.Items.Clear()
        For Each strFile As String In IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "Cigars*.accdb")
            cboDatabase0.Items.Add(IO.Path.GetFileName(strFile))
            cboDatabase1.Items.Add(IO.Path.GetFileName(strFile))
        Next
    End Sub
    ''' <summary>
    ''' Fills cboDrinks0 with cigar names and lstDrinks0 with the matching CigarCounter values in
    ''' the same order, so an index in one points at the same row in the other. There is no error
    ''' handler here, so an empty Cigars table makes MoveFirst raise, and the Try in cboDatabase0's
    ''' handler clears that error.
    ''' </summary>
    Private Sub LoadCigarFrom()
        cboDrinks0.Items.Clear()
        lstDrinks0.Items.Clear()
        If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
        strSql = "SELECT * FROM Cigars ORDER BY CigarName"
        rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCigarFrom.MoveFirst()
        With rsCigarFrom
            .MoveFirst()
            Do While Not .EOF
                cboDrinks0.Items.Add((.Fields("CigarName").Value))
                lstDrinks0.Items.Add(CLng(.Fields("CigarCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Same as LoadCigarFrom for the target side, filling cboDrinks1 and lstDrinks1 from rsCigarTo.
    ''' </summary>
    Private Sub LoadCigarTo()
        cboDrinks1.Items.Clear()
        lstDrinks1.Items.Clear()
        If CBool(rsCigarTo.State) Then rsCigarTo.Close()
        strSql = "SELECT * FROM Cigars ORDER BY CigarName"
        rsCigarTo.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCigarTo.MoveFirst()
        With rsCigarTo
            .MoveFirst()
            Do While Not .EOF
                cboDrinks1.Items.Add((.Fields("CigarName").Value))
                lstDrinks1.Items.Add(CLng(.Fields("CigarCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Fills both group combos with names and both group lists with RecordNo values, index for
    ''' index. rsCigarGroup keeps the connection Load gave it, m_ConCigars, so both sides show that
    ''' database's groups whichever files are chosen.
    ''' </summary>
    Private Sub LoadGroup()
        On Error Resume Next
        cboGroup0.Items.Clear()
        lstGroup0.Items.Clear()
        cboGroup1.Items.Clear()
        lstGroup1.Items.Clear()
        If CBool(rsCigarGroup.State) Then rsCigarGroup.Close()
        strSql = "SELECT * FROM CigarGroup ORDER BY CigarGroup"
        rsCigarGroup.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCigarGroup.MoveFirst()
        With rsCigarGroup
            Do While Not .EOF
                cboGroup0.Items.Add((.Fields("CigarGroup").Value))
                lstGroup0.Items.Add(CLng(.Fields("RecordNo").Value))

                cboGroup1.Items.Add((.Fields("CigarGroup").Value))
                lstGroup1.Items.Add(CLng(.Fields("RecordNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as LoadGroup for the CigarType table; lstType0 supplies the ID that SelectType
    ''' filters on.
    ''' </summary>
    Private Sub LoadType()
        On Error Resume Next
        cboType0.Items.Clear()
        lstType0.Items.Clear()
        cboType1.Items.Clear()
        lstType1.Items.Clear()
        If CBool(rsCigarType.State) Then rsCigarType.Close()
        strSql = "SELECT * FROM CigarType ORDER BY CigarType"
        rsCigarType.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCigarType.MoveFirst()
        With rsCigarType
            Do While Not .EOF
                cboType0.Items.Add((.Fields("CigarType").Value))
                lstType0.Items.Add(CLng(.Fields("RecordNo").Value))

                cboType1.Items.Add((.Fields("CigarType").Value))
                lstType1.Items.Add(CLng(.Fields("RecordNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub LoadGroupTo()
        On Error Resume Next
        rsCigarGroupTo = New ADODB.Recordset
        rsCigarGroupTo.Open("CigarGroup", ToCon, 3, 2)
        cboGroup1.Items.Clear()
        lstGroup1.Items.Clear()
        If rsCigarGroupTo.State Then rsCigarGroupTo.Close()
        strSql = "SELECT * FROM CigarGroup ORDER BY CigarGroup"
        rsCigarGroupTo.Open(strSql, "", 3, 2)
        rsCigarGroupTo.MoveFirst()
        With rsCigarGroupTo
            Do While Not .EOF
                cboType1.Items.Add(.Fields("CigarGroup").Value)
                lstGroup1.Items.Add(CLng(.Fields("RecordNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Reloads rsCigarFrom with the cigar whose CigarCounter equals the ID beside the chosen name.
    ''' The value is wrapped in double quotes, a string literal in Access SQL, so counter 42 gives
    ''' WHERE CLng(CigarCounter) ="42". With nothing selected, CLng(Nothing) is 0.
    ''' </summary>
    Private Sub SelectDrinks()
        Try
            With rsCigarFrom
                If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
                strSql = "SELECT * FROM Cigars WHERE CLng(CigarCounter) ="
                strSql = strSql & """" & CLng(lstDrinks0.SelectedItem) & """"
                rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                ' MoveLast then MoveFirst reads to the end so RecordCount is final, then leaves
                ' the cursor on the first row, where WriteDrinks and the Write loops start. On an
                ' empty result MoveLast raises, the Catch shows the message, and txtTransfer keeps
                ' its old count.
                rsCigarFrom.MoveLast()
                rsCigarFrom.MoveFirst()
                txtTransfer.Text = rsCigarFrom.RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    Private Sub SelectCountry()
        Try
            With rsCigarFrom
                If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
                strSql = "SELECT * FROM Cigars WHERE Trim(CigarCountry) ="
                ' Embedded double quotes are doubled so the name stays inside the literal: a
                ' country typed as A"B becomes "A""B". Both sides are trimmed, so stray spaces in
                ' stored or typed names still match.
                strSql = strSql & """" & Replace(Trim(cboCountry0.Text), """", """""") & """"
                rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                rsCigarFrom.MoveLast()
                rsCigarFrom.MoveFirst()
                txtTransfer.Text = rsCigarFrom.RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same as SelectCountry, matching the trimmed CigarLanguage against cboLanguage0's text.
    ''' </summary>
    Private Sub SelectLanguage()
        Try
            With rsCigarFrom
                If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
                strSql = "SELECT * FROM Cigars WHERE Trim(CigarLanguage) ="
                strSql = strSql & """" & Replace(Trim(cboLanguage0.Text), """", """""") & """"
                rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                rsCigarFrom.MoveLast()
                rsCigarFrom.MoveFirst()
                txtTransfer.Text = rsCigarFrom.RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Filters on the type ID in lstType0 at the index cboType0's handler synced it to, not on the
    ''' type name.
    ''' </summary>
    Private Sub SelectType()
        Try
            With rsCigarFrom
                If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
                strSql = "SELECT * FROM Cigars WHERE CLng(CigarTypeID) ="
                strSql = strSql & """" & CLng(lstType0.SelectedItem) & """"
                rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                rsCigarFrom.MoveLast()
                rsCigarFrom.MoveFirst()
                txtTransfer.Text = rsCigarFrom.RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same as SelectType, using the group RecordNo from lstGroup0 against CigarGroupID.
    ''' </summary>
    Private Sub SelectGroup()
        Try
            With rsCigarFrom
                If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
                strSql = "SELECT * FROM Cigars WHERE CLng(CigarGroupID) ="
                strSql = strSql & """" & CLng(lstGroup0.SelectedItem) & """"
                rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                rsCigarFrom.MoveLast()
                rsCigarFrom.MoveFirst()
                txtTransfer.Text = rsCigarFrom.RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Requeries the chosen country, then copies each row in turn. AbsolutePosition is 1-based and
    ''' drives the progress bar; a value above the bar's Maximum raises, and On Error Resume Next
    ''' skips just that assignment and keeps copying.
    ''' </summary>
    Private Sub WriteCountry()
        On Error Resume Next
        SelectCountry()
        With rsCigarFrom
            .MoveFirst()
            Do While Not .EOF
                ProgressBar1.Value = .AbsolutePosition
                ' The result of WriteDrinks is ignored here, so a failing row is reported by its
                ' own message box and the loop moves on.
                WriteDrinks()
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub WriteDatabaseType(ByVal sType As String)
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Same loop as WriteCountry over the rows of the chosen language.
    ''' </summary>
    Private Sub WriteLanguage()
        On Error Resume Next
        SelectLanguage()
        With rsCigarFrom
            .MoveFirst()
            Do While Not .EOF
                ProgressBar1.Value = .AbsolutePosition
                WriteDrinks()
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Copies the record at rsCigarFrom's current position into rsCigarTo as a new row. The Catch
    ''' returns False, so btnStart4 then shows no lblDone.
    ''' </summary>
    Private Function WriteDrinks() As Boolean
        Try
            With rsCigarTo
                ' AddNew starts a pending row that stays open until Update at the end or
                ' CancelUpdate in the Catch.
                .AddNew()

                ' Appending "" turns a Null text value into an empty string, so the text columns
                ' never receive Null from this copy. ID and numeric columns are copied without it,
                ' so Null passes through.
                .Fields("CigarLanguage").Value = rsCigarFrom.Fields("CigarLanguage").Value & ""
                .Fields("CigarCountry").Value = rsCigarFrom.Fields("CigarCountry").Value & ""
                .Fields("CigarGroup").Value = rsCigarFrom.Fields("CigarGroup").Value & ""
                .Fields("CigarGroupID").Value = rsCigarFrom.Fields("CigarGroupID").Value
                .Fields("CigarBrand").Value = rsCigarFrom.Fields("CigarBrand").Value & ""
                ' CLng raises on a Null brand or type ID, which sends the row to the Catch and
                ' cancels it.
                .Fields("CigarBrandID").Value = CLng(rsCigarFrom.Fields("CigarBrandID").Value)
                .Fields("CigarType").Value = rsCigarFrom.Fields("CigarType").Value & ""
                .Fields("CigarTypeID").Value = CLng(rsCigarFrom.Fields("CigarTypeID").Value)
                .Fields("CigarName").Value = rsCigarFrom.Fields("CigarName").Value & ""
                .Fields("CigarRating").Value = rsCigarFrom.Fields("CigarRating").Value & ""
                .Fields("CigarRingSize").Value = rsCigarFrom.Fields("CigarRingSize").Value
                .Fields("CigarRingSizeDim").Value = rsCigarFrom.Fields("CigarRingSizeDim").Value & ""
                .Fields("CigarSize").Value = rsCigarFrom.Fields("CigarSize").Value & ""
                .Fields("CigarSizeDim").Value = rsCigarFrom.Fields("CigarSizeDim").Value & ""
                .Fields("CigarColor").Value = rsCigarFrom.Fields("CigarColor").Value & ""
                .Fields("CigarFlavor").Value = rsCigarFrom.Fields("CigarFlavor").Value & ""
                .Fields("CigarCrafted").Value = rsCigarFrom.Fields("CigarCrafted").Value & ""
                .Fields("CigarStore").Value = rsCigarFrom.Fields("CigarStore").Value & ""
                .Fields("CigarStoreID").Value = rsCigarFrom.Fields("CigarStoreID").Value
                .Fields("CigarPurchasePrice").Value = rsCigarFrom.Fields("CigarPurchasePrice").Value
                .Fields("CigarPurchasePriceDim").Value = rsCigarFrom.Fields("CigarPurchasePriceDim").Value & ""
                .Fields("CigarStoreComments").Value = rsCigarFrom.Fields("CigarStoreComments").Value & ""
                ' A date is copied only when it parses, and it is formatted with m_strDateFormat;
                ' otherwise the new row's column is left unset.
                If IsDate(rsCigarFrom.Fields("CigarLastSmoked").Value) Then
                    .Fields("CigarLastSmoked").Value = Format(rsCigarFrom.Fields("CigarLastSmoked").Value, m_strDateFormat)
                End If
                .Fields("CigarComments").Value = rsCigarFrom.Fields("CigarComments").Value & ""
                .Fields("CigarHistory").Value = rsCigarFrom.Fields("CigarHistory").Value & ""
                .Fields("CigarHistoryAuthor").Value = rsCigarFrom.Fields("CigarHistoryAuthor").Value & ""
                .Fields("CigarsInStock").Value = rsCigarFrom.Fields("CigarsInStock").Value
                If IsDate(rsCigarFrom.Fields("CigarDateInDatabase").Value) Then
                    .Fields("CigarDateInDatabase").Value = Format(rsCigarFrom.Fields("CigarDateInDatabase").Value, m_strDateFormat)
                End If

                ' The picture makes a round trip. The stored bytes are decoded into a Bitmap,
                ' shown in ImageFrom, saved to TempPicture.bmp under m_Path and read back through
                ' a binary ADODB.Stream, so the target gets the bytes of the saved file rather
                ' than the source bytes.
                If Not IsDBNull(rsCigarFrom.Fields("CigarLabelPicture").Value) Then
                    'HANDLES PICTURES
                    abBytes = rsCigarFrom.Fields("CigarLabelPicture").Value
                    memStream = New MemoryStream(abBytes)
                    curPicture = New Bitmap(Bitmap.FromStream(memStream))
                    ImageFrom.Image = curPicture
                    curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
                    m_myStm = New ADODB.Stream
                    m_myStm.Type = 1 'Binary
                    m_myStm.Open()
                    'This is your filename and path
                    m_myStm.LoadFromFile(m_Path & "\TempPicture.bmp")
                    ' Read(-1) reads the whole stream.
                    .Fields("CigarLabelPicture").Value = m_myStm.Read(-1)
                End If
                .Update()
                .MoveLast()
            End With
            Return True
        Catch
            ' CancelUpdate drops the half-filled row so the next AddNew starts clean;
            ' Err.Description holds the caught exception's message.
            rsCigarTo.CancelUpdate()
            MsgBox(Err.Description)
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the chosen type only when both type combos have text; otherwise it beeps and focuses
    ''' the first empty one. After copying, the target type name is passed to WriteDatabaseType.
    ''' </summary>
    Private Sub WriteType()
        On Error Resume Next
        If Len(cboType0.Text) <> 0 And Len(cboType1.Text) <> 0 Then
            SelectType()
            With rsCigarFrom
                .MoveFirst()
                Do While Not .EOF
                    ProgressBar1.Value = .AbsolutePosition
                    WriteDrinks()
                    .MoveNext()
                Loop
            End With
        Else
            Beep()
            If Len(cboType0.Text) = 0 Then
                cboType0.Focus()
            Else
                cboType1.Focus()
            End If
            Exit Sub
        End If
        WriteDatabaseType(cboType1.Text)
    End Sub
    ''' <summary>
    ''' Only the source database choice is checked. The copy goes to whatever rsCigarTo is bound to:
    ''' the chosen target file or, before one is chosen, m_ConCigars from Load.
    ''' </summary>
    Private Sub btnStart1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart1.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
            Exit Sub
        End If
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        WriteLanguage()
        ProgressBar1.Visible = False
        lblDone.Visible = True

    End Sub

    ''' <summary>
    ''' Same sequence as btnStart1, copying the chosen country.
    ''' </summary>
    Private Sub btnStart2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart2.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
            Exit Sub
        End If
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        WriteCountry()
        ProgressBar1.Visible = False
        lblDone.Visible = True

    End Sub

    ''' <summary>
    ''' Same sequence for the chosen type. WriteType's own check of both type combos can end it
    ''' without copying, and lblDone is still shown afterwards.
    ''' </summary>
    Private Sub btnStart3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart3.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
            Exit Sub
        End If
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        WriteType()
        ProgressBar1.Visible = False : lblDone.Visible = True

    End Sub

    ''' <summary>
    ''' Copies just the current row of rsCigarFrom, which SelectDrinks left on the chosen cigar.
    ''' </summary>
    Private Sub btnStart4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart4.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
            Exit Sub
        End If
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' Both statements after Then belong to the If, so a failed copy leaves the progress bar
        ' showing.
        If WriteDrinks() Then ProgressBar1.Visible = False : lblDone.Visible = True

    End Sub

    ''' <summary>
    ''' Each source filter combo enables only its own start button: language 1, country 2, type 3,
    ''' cigar 4, group 5 and brand 6. The target combo gets the same text for display, and the
    ''' Select call loads rsCigarFrom at once, so txtTransfer shows the count before any copy.
    ''' </summary>
    Private Sub cboCountry0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCountry0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboCountry0.Text) = 0 Then Exit Sub
        btnStart1.Enabled = False
        btnStart2.Enabled = True
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        btnStart5.Enabled = False
        btnStart6.Enabled = False
        cboCountry1.Text = cboCountry0.Text
        SelectCountry()

    End Sub

    ''' <summary>
    ''' Opens the chosen source file and rebinds rsCigarFrom to it, so every later Select query
    ''' without a connection argument runs against that file. The source cigar lists are refilled
    ''' from it.
    ''' </summary>
    Private Sub cboDatabase0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDatabase0.SelectedIndexChanged
        lblDone.Visible = False

        Try
            FromCon = New ADODB.Connection
            ' The chosen file of the program folder is the Data Source, and the password comes from the
            ' PaswordDatabase field of rsMyRec. Any failure is cleared without a message.
            Dim strCon As String = "Provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source=" & m_Path & "\" & cboDatabase0.Text & ";" & "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
            FromCon.ConnectionString = strCon
            FromCon.Open()
            rsCigarFrom = New ADODB.Recordset
            rsCigarFrom.Open("Cigars", FromCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            LoadCigarFrom()
            LoadType()
            LoadGroup()

        Catch
            Err.Clear()

        End Try
    End Sub

    ''' <summary>
    ''' Same as the source handler for the target side: ToCon and rsCigarTo point at the chosen
    ''' file, which is where WriteDrinks appends, and the target cigar lists are refilled.
    ''' </summary>
    Private Sub cboDatabase1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDatabase1.SelectedIndexChanged
        lblDone.Visible = False
        Try
            ToCon = New ADODB.Connection
            Dim strCon As String = "Provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source=" & m_Path & "\" & cboDatabase1.Text & ";" & "Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
            ToCon.ConnectionString = strCon
            ToCon.Open()
            rsCigarTo = New ADODB.Recordset
            rsCigarTo.Open("Cigars", ToCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            LoadCigarTo()
            LoadType()
            LoadGroup()
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Enables only btnStart1 and preloads the chosen language's rows into rsCigarFrom.
    ''' </summary>
    Private Sub cboLanguage0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLanguage0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboLanguage0.Text) = 0 Then Exit Sub
        btnStart1.Enabled = True
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        btnStart5.Enabled = False
        btnStart6.Enabled = False
        cboLanguage1.Text = cboLanguage0.Text
        SelectLanguage()
    End Sub

    ''' <summary>
    ''' Handles cboDrinks0. It copies the combo's index to lstDrinks0, relying on LoadCigarFrom
    ''' filling both in the same order, so SelectDrinks reads the matching CigarCounter.
    ''' </summary>
    Private Sub cboRecipe0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDrinks0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboDrinks0.Text) = 0 Then Exit Sub
        lstDrinks0.SelectedIndex = cboDrinks0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = True
        btnStart5.Enabled = False
        btnStart6.Enabled = False
        cboDrinks1.Text = cboDrinks0.Text
        SelectDrinks()
    End Sub

    ''' <summary>
    ''' Syncs lstType0 to the chosen type so SelectType gets its RecordNo, and enables only
    ''' btnStart3.
    ''' </summary>
    Private Sub cboType0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboType0.Text) = 0 Then Exit Sub
        lstType0.SelectedIndex = cboType0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = True
        btnStart4.Enabled = False
        btnStart5.Enabled = False
        btnStart6.Enabled = False
        cboType1.Text = cboType0.Text
        SelectType()
    End Sub
    Private Sub frmTransferRecipe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        ' boolFirst is set only after every recordset in Load has opened, and it is cleared once
        ' the lists are filled, so a later activation keeps the databases and selections chosen.
        If boolFirst = False Then Exit Sub
        ' Databases, countries and brands are listed here; cigars, types and groups are filled
        ' when a database is chosen.
        LoadDatabase()
        LoadCountry()
        LoadBrand()
        boolFirst = False
        lblDone.Visible = False
    End Sub
    ''' <summary>
    ''' Resume Next lets closing go on when a recordset is already closed, or was never created
    ''' because Load failed.
    ''' </summary>
    Private Sub frmTransferRecipe_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        rsCigarFrom.Close()
        rsCigarTo.Close()
        rsCigarGroup.Close()
        rsCigarBrand.Close()
        rsCigarType.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()

    End Sub

    ''' <summary>
    ''' Opens every shared recordset on the program-wide connections: cigar tables on m_ConCigars,
    ''' MyRec and Country on m_ConMain, and this form's texts from a table named frmTransferCigars
    ''' on m_ConLanguage. The later Open calls without a connection rely on these bindings.
    ''' </summary>
    Private Sub frmTransferDrinks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            rsCigarFrom = New ADODB.Recordset
            rsCigarFrom.Open("Cigars", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCigarTo = New ADODB.Recordset
            rsCigarTo.Open("Cigars", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCigarType = New ADODB.Recordset
            rsCigarType.Open("CigarType", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCigarBrand = New ADODB.Recordset
            rsCigarBrand.Open("CigarBrand", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCigarGroup = New ADODB.Recordset
            rsCigarGroup.Open("CigarGroup", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmTransferCigars", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            ShowText()

            boolFirst = True

        Catch ex As Exception
            ' Any failure shows the message and closes the form; boolFirst stays False, so
            ' Activated fills nothing.
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Syncs lstGroup0 so SelectGroup filters on the group's RecordNo, and enables only btnStart5.
    ''' </summary>
    Private Sub cboGroup0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGroup0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboGroup0.Text) = 0 Then Exit Sub
        lstGroup0.SelectedIndex = cboGroup0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        btnStart5.Enabled = True
        btnStart6.Enabled = False
        cboGroup1.Text = cboGroup0.Text
        SelectGroup()
    End Sub

    ''' <summary>
    ''' Unlike btnStart1 to btnStart3, this does not requery, so rsCigarFrom must still hold the
    ''' rows SelectGroup loaded.
    ''' </summary>
    Private Sub btnStart5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart5.Click
        lblDone.Visible = False
        If Len(cboDatabase0.Text) = 0 Then
            cboDatabase0.Focus()
            Exit Sub
        End If
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        WriteAll()
        ProgressBar1.Visible = False : lblDone.Visible = True
    End Sub
    ''' <summary>
    ''' Has no source database check. It copies what SelectBrand last loaded into rsCigarFrom.
    ''' </summary>
    Private Sub btnStart6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart6.Click
        lblDone.Visible = False
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        WriteAll()
        ProgressBar1.Visible = False : lblDone.Visible = True
    End Sub
    ''' <summary>
    ''' Copies every record the last Select left in rsCigarFrom (the chosen group or brand).
    ''' </summary>
    Private Sub WriteAll()
        On Error Resume Next
        With rsCigarFrom
            .MoveFirst()
            Do While Not .EOF
                ProgressBar1.Value = .AbsolutePosition
                WriteDrinks()
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Syncs lstBrand0 so SelectBrand filters on the brand's RecordNo, and enables only btnStart6.
    ''' </summary>
    Private Sub cboBrand0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBrand0.SelectedIndexChanged
        lblDone.Visible = False
        If Len(cboBrand0.Text) = 0 Then Exit Sub
        lstBrand0.SelectedIndex = cboBrand0.SelectedIndex
        btnStart1.Enabled = False
        btnStart2.Enabled = False
        btnStart3.Enabled = False
        btnStart4.Enabled = False
        btnStart5.Enabled = False
        btnStart6.Enabled = True
        cboBrand1.Text = cboBrand0.Text
        SelectBrand()

    End Sub
    ''' <summary>
    ''' Same query pattern as SelectType, applied to CigarBrandID; RecordNo 7 gives WHERE
    ''' CLng(CigarBrandID) ="7".
    ''' </summary>
    Private Sub SelectBrand()
        Try
            With rsCigarFrom
                If CBool(rsCigarFrom.State) Then rsCigarFrom.Close()
                strSql = "SELECT * FROM Cigars WHERE CLng(CigarBrandID) ="
                strSql = strSql & """" & CLng(lstBrand0.SelectedItem) & """"
                rsCigarFrom.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                rsCigarFrom.MoveLast()
                rsCigarFrom.MoveFirst()
                txtTransfer.Text = rsCigarFrom.RecordCount
            End With
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Fills both brand combos and lists from rsCigarBrand, which keeps Load's m_ConCigars
    ''' connection. Activated runs it once, and it is not rerun when a database changes.
    ''' </summary>
    Private Sub LoadBrand()
        On Error Resume Next
        cboBrand0.Items.Clear()
        lstBrand0.Items.Clear()
        cboBrand1.Items.Clear()
        lstBrand1.Items.Clear()
        If CBool(rsCigarBrand.State) Then rsCigarBrand.Close()
        strSql = "SELECT * FROM CigarBrand ORDER BY CigarBrand"
        rsCigarBrand.Open((strSql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCigarBrand.MoveFirst()
        With rsCigarBrand
            Do While Not .EOF
                cboBrand0.Items.Add((.Fields("CigarBrand").Value))
                lstBrand0.Items.Add(CLng(.Fields("RecordNo").Value))

                cboBrand1.Items.Add((.Fields("CigarBrand").Value))
                lstBrand1.Items.Add(CLng(.Fields("RecordNo").Value))
                .MoveNext()
            Loop
        End With
    End Sub
End Class
