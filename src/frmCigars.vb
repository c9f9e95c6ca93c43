Imports ADODB
Imports System.IO

''' <summary>
''' The form edits one cigar at a time. List1 holds the names of the listed cigars and List1_1 holds
''' each cigar's CigarCounter at the same index. Every action that moves to another cigar, reloads
''' data or closes the form first calls UpdateRecord, which writes the controls back into the
''' current row of rsCigars.
''' </summary>
Public Class frmCigars
    ''' <summary>
    ''' Holds the SQL text ShowCigars builds for the cigar list, kept between calls.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' True from cmdNew until the new cigar gets a name in Text1_LostFocus or is deleted. While it
    ''' is set, the new row is not yet in List1.
    ''' </summary>
    Dim boolNew As Boolean
    ''' <summary>
    ''' Set only when every recordset opened in Load. The first Activated clears it and fills the
    ''' list, and later activations only redisplay the current cigar.
    ''' </summary>
    Dim boolFirst As Boolean
    ''' <summary>
    ''' The label bitmap shown in Picture1, whether loaded from the record, a file or the clipboard.
    ''' </summary>
    Dim curPicture As Bitmap
    ''' <summary>
    ''' Reopened by ShowCigars on the filtered list and by SelectCigar on the one chosen cigar. Its
    ''' current row is the one UpdateRecord writes and the picture buttons change.
    ''' </summary>
    Private rsCigars As ADODB.Recordset
    Private rsCigarBrand As ADODB.Recordset
    Private rsCigarGroup As ADODB.Recordset
    Private rsCigarType As ADODB.Recordset
    Private rsCigarSupplier As ADODB.Recordset
    Private rsCigarRatings As ADODB.Recordset
    ''' <summary>
    ''' Reopened twice by LoadCountry, first sorted by country and then by language.
    ''' </summary>
    Private rsCountry As ADODB.Recordset
    ''' <summary>
    ''' Its current row gives LanguageScreen, the language filter used the first time the form is
    ''' activated.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' Rows of captions for this form, one row per language, matched on Language against m_FileExt
    ''' in ReadText.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset

    Private Sub frmCigars_Load( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Load
        ' The tables come from three connections: m_ConMain, m_ConLanguage and m_ConCigars. If any
        ' open fails, the message is shown and the form closes, and boolFirst stays False.
        Try
            rsCountry = New ADODB.RecordsetClass
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsMyRec = New ADODB.RecordsetClass
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.RecordsetClass
            rsLanguage.Open("frmCigars", m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsCigars = New ADODB.RecordsetClass
            rsCigars.Open("Cigars", m_ConCigars, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigarBrand = New ADODB.RecordsetClass
            rsCigarBrand.Open("CigarBrand", m_ConCigars, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigarGroup = New ADODB.RecordsetClass
            rsCigarGroup.Open("CigarGroup", m_ConCigars, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigarType = New ADODB.RecordsetClass
            rsCigarType.Open("CigarType", m_ConCigars, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigarSupplier = New ADODB.RecordsetClass
            rsCigarSupplier.Open("CigarSupplier", m_ConCigars, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigarRatings = New ADODB.RecordsetClass
            rsCigarRatings.Open("CigarRatings", m_ConCigars, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' Reached only after all nine opens succeed.
            boolFirst = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Shows the Cigars menu every time. The lookups are reloaded each time (brands, groups, types,
    ''' stores or ratings may have been edited from that menu); the list is filled only the first time.
    ''' </summary>
    Private Sub frmCigars_Activated( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Activated
        ' Mono activates a maximized MDI child before its Load: the activation runs again once loaded.
        If rsCigars Is Nothing Then BeginInvoke(New EventHandler(AddressOf frmCigars_Activated), sender, e) : Exit Sub
        ' From here on, a failing step is skipped and the remaining steps still run.
        On Error Resume Next
        MDIRecipe.RecipeMenu.Visible = False
        MDIRecipe.WineMenu.Visible = False
        MDIRecipe.DrinksMenu.Visible = False
        MDIRecipe.CigarMenu.Visible = True
        ' Saves the shown cigar before the lookup recordsets are reopened, because UpdateRecord
        ' resolves IDs through those recordsets with FindID.
        UpdateRecord()
        LoadCountry()
        LoadCombo(rsCigarBrand, "CigarBrand", "CigarBrand", cboBrand_0, cboBrand_1)
        LoadCombo(rsCigarGroup, "CigarGroup", "CigarGroup", cboGroup_0, cboGroup_1)
        LoadCombo(rsCigarType, "CigarType", "CigarType", cboType_0, cboType_1)
        LoadCombo(rsCigarSupplier, "CigarSupplier", "SupplierName", Nothing, cboStore)
        LoadCombo(rsCigarRatings, "CigarRatings", "RatingNo", Nothing, cboRating)
        ReadText()
        If boolFirst Then
            boolFirst = False
            ' An empty LanguageScreen falls back to ALL, which ShowCigars treats as no filter and
            ' so lists every cigar.
            If Not rsMyRec.Fields("LanguageScreen").Value = "" Then
                cboLanguage_0.Text = rsMyRec.Fields("LanguageScreen").Value
            Else
                cboLanguage_0.Text = "ALL"
            End If
            ' ShowCigars selects the first cigar it lists, and that selection loads the cigar into
            ' the controls.
            ShowCigars("CigarLanguage", cboLanguage_0.Text)
        Else
            ' Refills the controls from the current row of rsCigars after the combos were reloaded
            ' above.
            ConnectFields()
        End If
        MDIRecipe.StatusLabel1.Text = "Number of Cigars: " & List1.Items.Count
    End Sub

    Private Sub frmCigars_FormClosing( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        ' Each Close is tried even if an earlier step fails, so all the recordsets that are open
        ' get closed.
        On Error Resume Next
        ' Writes pending edits before rsCigars is closed below.
        UpdateRecord()
        MDIRecipe.CigarMenu.Visible = False
        MDIRecipe.StatusLabel1.Text = ""
        rsCigars.Close()
        rsCigarBrand.Close()
        rsCigarGroup.Close()
        rsCigarType.Close()
        rsCigarSupplier.Close()
        rsCigarRatings.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' Scans rsLanguage from its first row, and the Exit Sub means only the first row matching the
    ''' current language is used. MakeNewRecordset runs only when the loop ends without a match.
    ''' </summary>
    Private Sub ReadText()
        Dim rs As Recordset
        ' A missing or Null field leaves that caption unchanged and the next one is still set.
        On Error Resume Next
        rs = rsLanguage
        rs.MoveFirst()
        Do While rs.EOF = False
            If rs.Fields("Language").Value = m_FileExt Then
                Me.Text = rs.Fields("Form").Value
                Label1.Text = rs.Fields("Label1").Value
                Label2.Text = rs.Fields("Label2").Value
                Label3.Text = rs.Fields("Label3").Value
                Label4.Text = rs.Fields("Label4").Value
                Label5.Text = rs.Fields("Label5").Value
                Label6.Text = rs.Fields("Label6").Value
                Label7.Text = rs.Fields("Label7").Value
                Label8.Text = rs.Fields("Label8").Value
                Label9.Text = rs.Fields("Label9").Value
                Label10.Text = rs.Fields("Label10").Value
                Label11.Text = rs.Fields("Label11").Value
                Label12.Text = rs.Fields("Label12").Value
                Label13.Text = rs.Fields("Label13").Value
                Label14.Text = rs.Fields("Label14").Value
                Label15.Text = rs.Fields("Label15").Value
                Label16.Text = rs.Fields("Label16").Value
                Label17.Text = rs.Fields("Label17").Value
                Label18.Text = rs.Fields("Label18").Value
                Label19.Text = rs.Fields("Label19").Value
                Label20.Text = rs.Fields("Label20").Value
                Label21.Text = rs.Fields("Label21").Value
                Label22.Text = rs.Fields("Label22").Value
                Label23.Text = rs.Fields("Label23").Value
                Label24.Text = rs.Fields("Label24").Value
                Label25.Text = rs.Fields("Label25").Value
                Label26.Text = rs.Fields("Label26").Value
                Frame1.Text = rs.Fields("Frame1").Value
                Frame2.Text = rs.Fields("Frame2").Value
                Frame3.Text = rs.Fields("Frame3").Value
                Frame4.Text = rs.Fields("Frame4").Value
                cmdNew.Text = rs.Fields("cmdNew").Value
                cmdDelete.Text = rs.Fields("cmdDelete").Value
                cmdTransfer.Text = rs.Fields("cmdTransfer").Value
                cmdHelp.Text = rs.Fields("cmdHelp").Value
                cmdNewPic.Text = rs.Fields("cmdNewPic").Value
                btnPaste.Text = rs.Fields("btnPaste").Value
                cmdCopyPic.Text = rs.Fields("cmdCopyPic").Value
                cmdDeletePic.Text = rs.Fields("cmdDeletePic").Value
                Exit Sub
            End If
            rs.MoveNext()
        Loop
        rs = Nothing
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Public Sub LoadCountry()
        Dim rs As ADODB.Recordset
        Dim strtest As String
        On Error Resume Next
        cboCountry_0.Items.Clear()
        cboCountry_1.Items.Clear()
        ' State is nonzero while the recordset is open, so the close runs only when needed. Open
        ' is given no connection and relies on the one the recordset was opened on in Load.
        If rsCountry.State Then rsCountry.Close()
        rsCountry.Open("SELECT * FROM Country ORDER BY Country", , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs = rsCountry
        rs.MoveFirst()
        Do While rs.EOF = False
            cboCountry_0.Items.Add(rs.Fields("Country").Value)
            cboCountry_1.Items.Add(rs.Fields("Country").Value)
            rs.MoveNext()
        Loop

        cboLanguage_0.Items.Clear()
        cboLanguage_1.Items.Clear()
        If rsCountry.State Then rsCountry.Close()
        ' Sorting by CountryLanguage puts equal languages next to each other, so comparing each
        ' with the previous one is enough to skip duplicates.
        rsCountry.Open("SELECT * FROM Country ORDER BY CountryLanguage", , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Holds the last language added. For example, rows English, English, German add English
        ' and then German.
        strtest = ""
        rs = rsCountry
        rs.MoveFirst()
        Do While rs.EOF = False
            ' Sorted by CountryLanguage, so each language is added once.
            If Not rs.Fields("CountryLanguage").Value = "" Then
                If strtest <> rs.Fields("CountryLanguage").Value Then
                    cboLanguage_0.Items.Add(rs.Fields("CountryLanguage").Value)
                    cboLanguage_1.Items.Add(rs.Fields("CountryLanguage").Value)
                    strtest = rs.Fields("CountryLanguage").Value
                End If
            End If
            rs.MoveNext()
        Loop
        rs = Nothing
        ' ALL goes only into the filter combo and not into cboLanguage_1, so a cigar's own
        ' language can never be ALL.
        cboLanguage_0.Items.Add("ALL")
    End Sub

    ''' <summary>
    ''' Fills a lookup combo (and its filter twin when given) with strField of strTable, sorted.
    ''' </summary>
    Private Sub LoadCombo(ByVal rs As ADODB.Recordset, ByVal strTable As String, ByVal strField As String, ByVal cbo0 As ComboBox, ByVal cbo1 As ComboBox)
        ' The store and rating combos have no filter twin, so their callers pass Nothing for cbo0.
        If Not cbo0 Is Nothing Then cbo0.Items.Clear()
        cbo1.Items.Clear()
        Try
            If rs.State Then rs.Close()
            ' The table and field names are joined into the SQL text. The callers in this form
            ' pass only fixed names.
            rs.Open("SELECT * FROM " & strTable & " ORDER BY " & strField, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.MoveFirst()
            Do While rs.EOF = False
                ' Appending "" turns a Null field into an empty item.
                If Not cbo0 Is Nothing Then cbo0.Items.Add(rs.Fields(strField).Value & "")
                cbo1.Items.Add(rs.Fields(strField).Value & "")
                rs.MoveNext()
            Loop
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ID (strID) of the lookup row whose strField equals strText, or 0 when none does.
    ''' </summary>
    Private Function FindID(ByVal rs As ADODB.Recordset, ByVal strField As String, ByVal strID As String, ByVal strText As String) As Long
        ' Scans from the first row and leaves the lookup recordset positioned on the match or at
        ' EOF. Null fields compare as "". For example, brand text "X" on a row whose RecordNo is 7
        ' returns 7.
        Try
            rs.MoveFirst()
            Do While rs.EOF = False
                If rs.Fields(strField).Value & "" = strText Then Return CLng(rs.Fields(strID).Value)
                rs.MoveNext()
            Loop
        Catch
            Err.Clear()
        End Try
        ' Also reached when the recordset fails, for example when it is closed. UpdateRecord then
        ' stores 0 as the ID.
        Return 0
    End Function

    ''' <summary>
    ''' Saves the shown cigar, then lists the cigars whose strField equals strValue (within the
    ''' filter language unless that is ALL); language ALL lists every cigar.
    ''' </summary>
    Private Sub ShowCigars(ByVal strField As String, ByVal strValue As String)
        ' The filter values go in as positional ? parameters, in the same order as the ? marks
        ' appear in strSql.
        Dim cmd As New ADODB.Command
        ' Must run before rsCigars is closed below, because UpdateRecord writes into its current
        ' row.
        UpdateRecord()
        ' Clearing Text1 first means an UpdateRecord reached through a selection change while the
        ' list is cleared writes nothing.
        DisconnectFields()
        List1.Items.Clear()
        List1_1.Items.Clear()
        Try
            If rsCigars.State Then rsCigars.Close()
            cmd.ActiveConnection = m_ConCigars
            strSql = "SELECT * FROM Cigars"
            ' For example, CigarBrand "X" with filter language English gives "WHERE
            ' Trim(CigarBrand) = ? AND Trim(CigarLanguage) = ?". A language filter alone adds only
            ' the first condition, and both values are trimmed.
            If Not (strField = "CigarLanguage" And strValue = "ALL") Then
                strSql = strSql & " WHERE Trim(" & strField & ") = ?"
                cmd.Parameters.Append(cmd.CreateParameter("Value", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(strValue)))
                ' An ALL or empty filter language adds no language condition to the other filters.
                If strField <> "CigarLanguage" And cboLanguage_0.Text <> "ALL" And Len(cboLanguage_0.Text) > 0 Then
                    strSql = strSql & " AND Trim(CigarLanguage) = ?"
                    cmd.Parameters.Append(cmd.CreateParameter("Language", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(cboLanguage_0.Text)))
                End If
            End If
            cmd.CommandText = strSql & " ORDER BY CigarName"
            rsCigars.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigars.MoveFirst()
            Do While rsCigars.EOF = False
                List1.Items.Add(rsCigars.Fields("CigarName").Value & "")
                ' Keeps List1_1 aligned with List1, one CigarCounter per name.
                List1_1.Items.Add(CLng(rsCigars.Fields("CigarCounter").Value))
                rsCigars.MoveNext()
            Loop
        Catch
            Err.Clear()
        End Try
        MDIRecipe.StatusLabel1.Text = "Number of Cigars: " & List1.Items.Count
        ' Selecting index 0 raises List1_SelectedIndexChanged, which opens and shows that cigar.
        If List1.Items.Count Then List1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reopens rsCigars on the single row with that CigarCounter, so after a selection rsCigars
    ''' holds only that cigar. Returns False when the open or the move fails.
    ''' </summary>
    Private Function SelectCigar(ByVal lngCounter As Long) As Boolean
        Dim cmd As New ADODB.Command
        Try
            If rsCigars.State Then rsCigars.Close()
            cmd.ActiveConnection = m_ConCigars
            cmd.CommandText = "SELECT * FROM Cigars WHERE CigarCounter = ?"
            ' adInteger with size 4 passes the counter as a 4-byte integer.
            cmd.Parameters.Append(cmd.CreateParameter("Value", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, lngCounter))
            rsCigars.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsCigars.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears the controls, then fills them from the current row of rsCigars. A field that fails
    ''' leaves its control blank.
    ''' </summary>
    Private Sub ConnectFields()
        Dim b() As Byte
        DisconnectFields()
        On Error Resume Next
        With rsCigars
            cboLanguage_1.Text = .Fields("CigarLanguage").Value & ""
            cboCountry_1.Text = .Fields("CigarCountry").Value & ""
            cboBrand_1.Text = .Fields("CigarBrand").Value & ""
            cboGroup_1.Text = .Fields("CigarGroup").Value & ""
            cboType_1.Text = .Fields("CigarType").Value & ""
            Text1.Text = .Fields("CigarName").Value & ""
            cboRating.Text = .Fields("CigarRating").Value & ""
            Text2.Text = .Fields("CigarRingSize").Value & ""
            Text3.Text = .Fields("CigarRingSizeDim").Value & ""
            Text4.Text = .Fields("CigarSize").Value & ""
            Text5.Text = .Fields("CigarSizeDim").Value & ""
            Text6.Text = .Fields("CigarColor").Value & ""
            Text7.Text = .Fields("CigarFlavor").Value & ""
            Text8.Text = .Fields("CigarCrafted").Value & ""
            cboStore.Text = .Fields("CigarStore").Value & ""
            Text9.Text = .Fields("CigarPurchasePrice").Value & ""
            Text10.Text = .Fields("CigarPurchasePriceDim").Value & ""
            Text11.Text = .Fields("CigarsInStock").Value & ""
            ' The dates are shown in m_strDateFormat only when the stored value is a date, so
            ' anything else leaves the box empty.
            If IsDate(.Fields("CigarLastSmoked").Value) Then Text12.Text = Format(CDate(.Fields("CigarLastSmoked").Value), m_strDateFormat)
            If IsDate(.Fields("CigarDateInDatabase").Value) Then Text13.Text = Format(CDate(.Fields("CigarDateInDatabase").Value), m_strDateFormat)
            Text14.Text = .Fields("CigarStoreComments").Value & ""
            Text15.Text = .Fields("CigarComments").Value & ""
            Text16.Text = .Fields("CigarHistory").Value & ""
            Text17.Text = .Fields("CigarHistoryAuthor").Value & ""
            If Not IsDBNull(.Fields("CigarLabelPicture").Value) Then
                b = .Fields("CigarLabelPicture").Value
                ' The stored bytes are decoded through a MemoryStream, and a new Bitmap is made
                ' from the decoded image.
                curPicture = New Bitmap(Image.FromStream(New MemoryStream(b)))
                Picture1.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture1)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only TextBoxes and ComboBoxes placed directly in Frame3 are cleared. Clearing Text1 here is
    ''' what makes a following UpdateRecord write nothing.
    ''' </summary>
    Private Sub DisconnectFields()
        Dim ctl As Control
        For Each ctl In Frame3.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then ctl.Text = ""
        Next
        Picture1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Writes every field of the shown cigar; the brand, group, type and store combos write their
    ''' name and the ID looked up from their table. A cigar without a name is not written.
    ''' </summary>
    Private Sub UpdateRecord()
        ' A field that rejects its value is skipped and the others are still written before
        ' Update.
        On Error Resume Next
        If Len(Text1.Text) = 0 Then Exit Sub
        With rsCigars
            .Fields("CigarLanguage").Value = cboLanguage_1.Text
            .Fields("CigarCountry").Value = cboCountry_1.Text
            .Fields("CigarBrand").Value = cboBrand_1.Text
            ' A brand typed into the combo but not in CigarBrand stores the name with ID 0.
            .Fields("CigarBrandID").Value = FindID(rsCigarBrand, "CigarBrand", "RecordNo", cboBrand_1.Text)
            .Fields("CigarGroup").Value = cboGroup_1.Text
            .Fields("CigarGroupID").Value = FindID(rsCigarGroup, "CigarGroup", "RecordNo", cboGroup_1.Text)
            .Fields("CigarType").Value = cboType_1.Text
            .Fields("CigarTypeID").Value = FindID(rsCigarType, "CigarType", "RecordNo", cboType_1.Text)
            .Fields("CigarName").Value = Text1.Text
            .Fields("CigarRating").Value = cboRating.Text
            ' Val reads the leading number, so "52 mm" stores 52 and text with no number stores 0.
            .Fields("CigarRingSize").Value = Val(Text2.Text)
            .Fields("CigarRingSizeDim").Value = Text3.Text
            .Fields("CigarSize").Value = Text4.Text
            .Fields("CigarSizeDim").Value = Text5.Text
            .Fields("CigarColor").Value = Text6.Text
            .Fields("CigarFlavor").Value = Text7.Text
            .Fields("CigarCrafted").Value = Text8.Text
            .Fields("CigarStore").Value = cboStore.Text
            .Fields("CigarStoreID").Value = FindID(rsCigarSupplier, "SupplierName", "LineCounter", cboStore.Text)
            .Fields("CigarPurchasePrice").Value = Val(Text9.Text)
            .Fields("CigarPurchasePriceDim").Value = Text10.Text
            .Fields("CigarsInStock").Value = Val(Text11.Text)
            ' Text that is not a date leaves the stored date unchanged.
            If IsDate(Text12.Text) Then .Fields("CigarLastSmoked").Value = Format(CDate(Text12.Text), m_strDateFormat)
            If IsDate(Text13.Text) Then .Fields("CigarDateInDatabase").Value = Format(CDate(Text13.Text), m_strDateFormat)
            .Fields("CigarStoreComments").Value = Text14.Text
            .Fields("CigarComments").Value = Text15.Text
            .Fields("CigarHistory").Value = Text16.Text
            .Fields("CigarHistoryAuthor").Value = Text17.Text
            .Update()
        End With
    End Sub

    Private Sub cmdFilter_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdLanguage.Click, cmdCountry.Click, cmdBrand.Click, cmdGroup.Click, cmdType.Click
        ' Each filter button lists the cigars matching the text of its own filter combo.
        If sender Is cmdLanguage Then ShowCigars("CigarLanguage", cboLanguage_0.Text)
        If sender Is cmdCountry Then ShowCigars("CigarCountry", cboCountry_0.Text)
        If sender Is cmdBrand Then ShowCigars("CigarBrand", cboBrand_0.Text)
        If sender Is cmdGroup Then ShowCigars("CigarGroup", cboGroup_0.Text)
        If sender Is cmdType Then ShowCigars("CigarType", cboType_0.Text)
    End Sub

    Private Sub List1_SelectedIndexChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles List1.SelectedIndexChanged
        ' The shown cigar is saved before rsCigars is reopened on the chosen one; List1_1 holds
        ' each CigarCounter at the index of its name in List1.
        UpdateRecord()
        DisconnectFields()
        ' Because the lists are parallel, the same index in List1_1 gives the CigarCounter of the
        ' chosen name.
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectCigar(List1_1.SelectedItem) Then ConnectFields()
    End Sub

    Private Sub cmdNew_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdNew.Click
        ' A failing step is skipped so the rest of the new record's setup still runs.
        On Error Resume Next
        UpdateRecord()
        DisconnectFields()
        ' Text1_LostFocus adds the new cigar to the list once it has a name.
        boolNew = True
        With rsCigars
            ' The new row is written at once with only its date, so it exists with its own
            ' CigarCounter before it has a name.
            .AddNew()
            .Fields("CigarDateInDatabase").Value = Format(Now, m_strDateFormat)
            .Update()
            ' The row under the cursor after MoveLast is the one whose CigarCounter
            ' Text1_LostFocus reads.
            .MoveLast()
        End With
        ' The current filter values become the defaults for the new cigar, except a language
        ' filter of ALL.
        If cboLanguage_0.Text <> "ALL" Then cboLanguage_1.Text = cboLanguage_0.Text
        cboCountry_1.Text = cboCountry_0.Text
        cboBrand_1.Text = cboBrand_0.Text
        cboGroup_1.Text = cboGroup_0.Text
        cboType_1.Text = cboType_0.Text
        Text13.Text = Format(Now, m_strDateFormat)
        Text1.Focus()
    End Sub

    Private Sub Text1_LostFocus( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Text1.LostFocus
        ' While a new cigar has no name, focus is sent back to Text1.
        If boolNew Then
            If Len(Text1.Text) = 0 Then
                Text1.Focus()
                Exit Sub
            End If
            List1.Items.Add(Text1.Text)
            ' Reads the CigarCounter of the row added in cmdNew_Click.
            List1_1.Items.Add(CLng(rsCigars.Fields("CigarCounter").Value))
            boolNew = False
            MDIRecipe.StatusLabel1.Text = "Number of Cigars: " & List1.Items.Count
            ' Selecting the new entry saves it (List1_SelectedIndexChanged).
            List1.SelectedIndex = List1.Items.Count - 1
        End If
    End Sub

    Private Sub cmdDelete_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdDelete.Click
        Dim i As Integer
        On Error Resume Next
        ' 292 = Yes/No + question + No as default; 6 is Yes.
        If MsgBox("Do you really want to delete this Cigar ?", 292, "DELETE RECORD") = 6 Then
            ' A new cigar without a name is not in the list yet.
            i = List1.SelectedIndex
            ' Setting i to -1 skips the removal from the lists below.
            If boolNew Then i = -1
            boolNew = False
            ' Deletes the current row of rsCigars, which is the cigar shown.
            rsCigars.Delete(AffectEnum.adAffectCurrent)
            ' Clears Text1, so the selection changes below do not write to the deleted row.
            DisconnectFields()
            If i >= 0 Then
                List1_1.Items.RemoveAt(i)
                List1.Items.RemoveAt(i)
            End If
            MDIRecipe.StatusLabel1.Text = "Number of Cigars: " & List1.Items.Count
            ' Setting -1 before 0 makes sure a change event fires, which loads the new first cigar
            ' even if index 0 was already selected.
            List1.SelectedIndex = -1
            If List1.Items.Count Then List1.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdNewPic_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdNewPic.Click
        On Error Resume Next
        ' A picture is only added to a cigar that has a name.
        If Len(Text1.Text) = 0 Then Exit Sub
        With Cmd1
            .FileName = ""
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff)|*.bmp;*.jpg;*.jpeg;*.gif;*.tif;*.tiff"
            .FilterIndex = 1
            .ShowDialog()
            ' A cancelled dialog leaves FileName empty, so nothing changes.
            If Len(.FileName) Then
                curPicture = New Bitmap(.FileName)
                Picture1.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture1)
                ' The file's bytes are stored unchanged.
                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(.FileName)
                ' Read with no count returns the whole file as a byte array for the field.
                rsCigars.Fields("CigarLabelPicture").Value = m_myStm.Read()
                rsCigars.Update()
                m_myStm.Close()
            End If
        End With
    End Sub

    Private Sub btnPaste_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles btnPaste.Click
        Dim strPic() As Byte
        Dim memStream As New System.IO.MemoryStream
        Dim img As Image
        If Len(Text1.Text) = 0 Then Exit Sub
        ' GetImage gives Nothing when the clipboard holds no image (ContainsImage may say yes on Mono).
        img = My.Computer.Clipboard.GetImage()
        If Not img Is Nothing Then
            ' Saved to disk and loaded again so that the bytes stored are a BMP file.
            img.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
            curPicture = New Bitmap(IO.Path.Combine(m_Path, "TempPicture.bmp"))
            ' The bytes are written in the format the file was loaded in.
            curPicture.Save(memStream, curPicture.RawFormat)
            strPic = memStream.ToArray
            rsCigars.Fields("CigarLabelPicture").AppendChunk(strPic)
            rsCigars.Update()
            Picture1.Image = curPicture
            StretchSourcePictureFromPicture(curPicture, Picture1)
        Else
            MsgBox("The Clipbord does not contain any valid image!")
        End If
    End Sub

    Private Sub cmdCopyPic_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdCopyPic.Click
        ' Copies only when a picture is shown.
        If Not Picture1.Image Is Nothing Then My.Computer.Clipboard.SetImage(Picture1.Image)
    End Sub

    Private Sub cmdDeletePic_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdDeletePic.Click
        On Error Resume Next
        If MsgBox("Do you really want to delete this Picture ?", 292, "DELETE RECORD") = 6 Then
            ' DBNull empties the stored picture, so ConnectFields later shows no image for this
            ' cigar.
            rsCigars.Fields("CigarLabelPicture").Value = DBNull.Value
            rsCigars.Update()
            Picture1.Image = Nothing
        End If
    End Sub

    Private Sub cmdHelp_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdHelp.Click
        With frmHelp
            ' Label1 tells frmHelp which form's help to show.
            .Label1.Text = "frmCigars"
            .Show()
        End With
    End Sub

    Private Sub cmdTransfer_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdTransfer.Click
        ' Writes the shown cigar before frmTransferCigars is opened.
        UpdateRecord()
        frmTransferCigars.Show()
    End Sub
End Class
