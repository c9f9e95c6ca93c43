' Edits a table of drinks through ADODB recordsets: List1 names the drinks in the current
' selection, the combo boxes ending in _0 choose a filter, and the text boxes and combo boxes
' ending in _1 show and edit one drink. rsDrinks is shared by the handlers and is closed and
' reopened for each filter, search or list click, so it holds either a filtered set or only the
' shown drink. UpdateRecord copies the editing controls into the current row of rsDrinks, and it
' is called before each reopen so that edits reach the table first. Load opens the recordsets, and
' Activated reloads the lookups, captions and list. The picture buttons read and write image bytes
' in the DrinkPicture field of the current row.
Imports ADODB
Imports System.IO

Public Class frmDrinks
    Dim strHeading As String
    ''' <summary>
    ''' Last query built by FindKeyword, LoadGroup and the Select functions; LoadCountry declares a
    ''' local strSql of the same name and does not touch this one.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' Search column for FindKeyword: 0 searches the recipe and 1 the name. It starts at 0 and is
    ''' changed only by the Option1 and Option2 handlers.
    ''' </summary>
    Dim intNo As Integer

    ''' <summary>
    ''' Set by cmdNew_Click and cleared by Text1_LostFocus once the new drink has a name and has
    ''' been added to the list.
    ''' </summary>
    Dim boolNew As Boolean
    Dim curPicture As Bitmap
    ''' <summary>
    ''' Reopened with different SQL by FindKeyword, SelectDrink and the Select functions, so its
    ''' contents depend on the last action taken.
    ''' </summary>
    Private rsDrinks As ADODB.Recordset
    Private rsDrinkGroup As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    ''' <summary>
    ''' Only the current row is read, for the LanguageScreen and E-MailAdress fields.
    ''' </summary>
    Private rsMyRec As ADODB.Recordset
    Private rsDrinkType As ADODB.Recordset
    ''' <summary>
    ''' Caption rows, one per language; ReadText leaves the cursor on the matching row, which
    ''' cmdMail_Click reads again later.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Doubles every double quote so the value can sit inside a double-quoted SQL literal; for
    ''' example, 6" glass becomes 6"" glass.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        Return Replace(strValue, Chr(34), Chr(34) & Chr(34))
    End Function

    ''' <summary>
    ''' Builds a substring search with InStr(...) &gt; 0 and then reloads the list from the result.
    ''' A No other than 0 or 1 leaves strSql holding the previous query.
    ''' </summary>
    Public Sub FindKeyword(ByVal No As Integer, ByVal strText As String)
        Try
            ' rsDrinks is closed on the next line, so the shown drink's edits must be written into
            ' its row first.
            UpdateRecord()
            If rsDrinks.State Then rsDrinks.Close()
            Select Case No
                Case 0
                    strSql = "SELECT * FROM Drinks WHERE InStr(DrinkRecipe, "
                    ' Example: strText "  lime " gives SELECT * FROM Drinks WHERE
                    ' InStr(DrinkRecipe, "lime") > 0 ORDER BY DrinkName.
                    strSql = strSql & Chr(34) & SqlText(Trim(strText)) & Chr(34)
                    strSql = strSql & ") > 0 ORDER BY DrinkName"
                Case 1
                    strSql = "SELECT * FROM Drinks WHERE InStr(DrinkName, "
                    strSql = strSql & Chr(34) & SqlText(Trim(strText)) & Chr(34)
                    strSql = strSql & ") > 0 ORDER BY DrinkName"
            End Select
            ' No connection is passed here, so the recordset reuses the ActiveConnection it kept
            ' from its earlier open on m_ConDrinks.
            rsDrinks.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsDrinks.MoveFirst()
            LoadList1()
        Catch
            ' Any failure is swallowed and LoadList1 is skipped, so the list keeps the entries it
            ' already had.
            Err.Clear()

        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Copies the current row of rsDrinks into the _1 editing controls. Concatenating "" turns a
    ''' DBNull field into an empty string.
    ''' </summary>
    Private Sub ConnectFields()
        Dim rs As Recordset

        Try
            rs = rsDrinks
            Text1.Text = rs.Fields("DrinkName").Value & ""
            Text2.Text = rs.Fields("DrinkRecipe").Value & ""
            Text3.Text = rs.Fields("DrinksServes").Value & ""
            Text4.Text = rs.Fields("DrinkInstruction").Value & ""
            Text5.Text = rs.Fields("DrinkAuthor").Value & ""
            Text6.Text = rs.Fields("DrinkNotes").Value & ""
            cboType_1.Text = rs.Fields("DrinkType").Value & ""
            cboGroup_1.Text = rs.Fields("DrinkGroup").Value & ""
            cboCountry_1.Text = rs.Fields("DrinkCountry").Value & ""
            cboLanguage_1.Text = rs.Fields("DrinkLanguage").Value & ""
            ' Only the local alias is cleared; rsDrinks stays open and keeps its position.
            rs = Nothing
        Catch
            ' A failing read, for example on a closed recordset or one past its last row, stops
            ' the copy, so the controls after that field keep their previous text.
            Err.Clear()
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes every editing control into the current row of rsDrinks and commits it with Update. It
    ''' is called before each reopen, list change, new record and close.
    ''' </summary>
    Private Sub UpdateRecord()
        Dim rs As Recordset
        ' With Resume Next, a field assignment that fails is skipped and the following lines still
        ' run, so Update may commit only some of the fields.
        On Error Resume Next
        ' An empty name means nothing is saved. This also keeps the blank form left by
        ' DisconnectFields from overwriting a row.
        If Len(Text1.Text) = 0 Then Exit Sub
        rs = rsDrinks
        rs.Fields("DrinkName").Value = Text1.Text
        rs.Fields("DrinkRecipe").Value = Text2.Text
        rs.Fields("DrinksServes").Value = Text3.Text
        rs.Fields("DrinkInstruction").Value = Text4.Text
        rs.Fields("DrinkAuthor").Value = Text5.Text
        rs.Fields("DrinkNotes").Value = Text6.Text
        rs.Fields("DrinkType").Value = cboType_1.Text
        rs.Fields("DrinkGroup").Value = cboGroup_1.Text
        rs.Fields("DrinkCountry").Value = cboCountry_1.Text
        rs.Fields("DrinkLanguage").Value = cboLanguage_1.Text
        rs.Update()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Blanks the editing controls and the picture. After this call UpdateRecord does nothing until
    ''' a name is typed, because Text1 is empty.
    ''' </summary>
    Private Sub DisconnectFields()

        On Error Resume Next
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        Text4.Text = ""
        Text5.Text = ""
        Text6.Text = ""
        cboType_1.Text = ""
        cboGroup_1.Text = ""
        cboCountry_1.Text = ""
        cboLanguage_1.Text = ""
        Picture1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Fills List1 with drink names and List1_1 with the matching LineCounter values in the same
    ''' order, so an index in one list gives the key in the other. List1_SelectedIndexChanged
    ''' depends on this pairing.
    ''' </summary>
    Private Sub LoadList1()
        Dim rs As Recordset

        Try
            List1.Items.Clear()
            List1_1.Items.Clear()
            ' The list is hidden while it is refilled and shown again only after the loop
            ' succeeds.
            List1.Visible = False
            DisconnectFields()
            rs = rsDrinks
            ' Moving to the end and back means the count on the next line is read after the whole
            ' set has been visited, and the loop starts at the first row.
            rs.MoveLast()
            rs.MoveFirst()
            MDIRecipe.StatusLabel1.Text = "Number of Drinks: " & rs.RecordCount
            Do While rs.EOF = False
                List1.Items.Add(rs.Fields("DrinkName").Value)
                ' Stored as a Long so SelectDrink can take the selected item directly as its key.
                List1_1.Items.Add(CLng(rs.Fields("LineCounter").Value))
                rs.MoveNext()
            Loop
            rs = Nothing
            List1.Visible = True
            ConnectFields()
        Catch
            Err.Clear()
            ' A failure, such as a closed or empty rsDrinks, clears the status text, and List1
            ' stays hidden with whatever was added before the error.
            MDIRecipe.StatusLabel1.Text = ""
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs every time the form gains focus. It saves the shown drink, reads the whole table
    ''' again, reloads the lookups, captions and list, and reselects the first drink.
    ''' </summary>
    Private Sub frmDrinks_Activated( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Activated
        ' Mono activates a maximized MDI child before its Load: the activation runs again once loaded.
        If rsDrinks Is Nothing Then BeginInvoke(New EventHandler(AddressOf frmDrinks_Activated), sender, e) : Exit Sub
        ' rsDrinks may hold only the shown drink (see SelectDrink): its edits are saved and the
        ' whole table read again, as in frmDrinks_Load.
        UpdateRecord()
        ' The filtered or single-drink set is dropped and the whole table is reopened by name.
        If rsDrinks.State Then rsDrinks.Close()
        rsDrinks.Open("Drinks", m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsDrinks.MoveLast()
        rsDrinks.MoveFirst()
        ' The statistics button's caption shows the total number of drinks.
        cmdStat.Text = rsDrinks.RecordCount
        ' The country, language, type and group lookups are refilled before the list, and the
        ' captions are read, on every activation.
        LoadCountry()
        LoadType()
        LoadGroup()
        ReadText()
        LoadList1()
        ' Selecting index 0 raises List1_SelectedIndexChanged, which narrows rsDrinks to the first
        ' drink through SelectDrink.
        List1.SelectedIndex = 0
        ' The language filter starts from the saved LanguageScreen value. When that value is
        ' empty, ALL is used, which the Select functions treat as no language filter.
        If Not rsMyRec.Fields("LanguageScreen").Value = "" Then
            cboLanguage_0.Text = rsMyRec.Fields("LanguageScreen").Value
        Else
            cboLanguage_0.Text = "ALL"
        End If

        ' Exactly one MDI menu is shown at a time: the drinks menu stays visible while this form
        ' is active.
        MDIRecipe.RecipeMenu.Visible = False
        MDIRecipe.WineMenu.Visible = False
        MDIRecipe.DrinksMenu.Visible = True
        MDIRecipe.CigarMenu.Visible = False
        Exit Sub
    End Sub
    Private Sub frmDrinks_FormClosed( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosedEventArgs) _
    Handles Me.FormClosed
        ' Resume Next lets each Close run even when an earlier one fails, for example for a
        ' recordset that was never opened.
        On Error Resume Next
        UpdateRecord()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
        rsDrinkGroup.Close()
        rsDrinks.Close()
        rsDrinkType.Close()
        MDIRecipe.DrinksMenu.Visible = False
        Exit Sub
    End Sub

    Private Sub frmDrinks_FormClosing( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        ' The shown drink is saved while the controls still hold their values, and the status line
        ' set by LoadList1 is cleared.
        UpdateRecord()
        MDIRecipe.DrinksMenu.Visible = False
        MDIRecipe.StatusLabel1.Text = ""
        Exit Sub

    End Sub

    Private Sub frmDrinks_Load( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Load
        ' Opens Country and MyRec on m_ConMain, the caption table on m_ConLanguage, and Drinks,
        ' DrinkGroup and DrinkType on m_ConDrinks. If any open fails, a message is shown and the
        ' form closes.
        Try
            rsCountry = New ADODB.RecordsetClass
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsMyRec = New ADODB.RecordsetClass
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.RecordsetClass
            ' The caption table has the same name as this form.
            rsLanguage.Open("frmDrinks", m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsDrinks = New ADODB.RecordsetClass
            rsDrinks.Open("Drinks", m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsDrinkGroup = New ADODB.RecordsetClass
            rsDrinkGroup.Open("DrinkGroup", m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsDrinkType = New ADODB.RecordsetClass
            rsDrinkType.Open("DrinkType", m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' m_iWhichForm is set only after all six opens have succeeded.
            m_iWhichForm = 17
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub cmdSearch_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdSearch.Click
        ' Shows the search panel; btnFindKeyword_Click hides it again.
        FrameSearch.Visible = True
        Exit Sub
    End Sub

    Private Sub cmdStat_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdStat.Click
        frmDrinksStatistic.Show()
    End Sub

    ''' <summary>
    ''' Fills both country combo boxes from Country sorted by name, then both language combo boxes
    ''' with each distinct non-empty CountryLanguage. The recordset is reopened with SQL on its
    ''' existing connection each time.
    ''' </summary>
    Public Sub LoadCountry()
        Dim rs As ADODB.Recordset
        Dim strtest As String
        Dim strSql As String
        On Error Resume Next
        cboCountry_0.Items.Clear()
        cboCountry_1.Items.Clear()
        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs = rsCountry
        rs.MoveFirst()
        Do While rs.EOF = False
            cboCountry_0.Items.Add(rs.Fields("Country").Value)
            cboCountry_1.Items.Add(rs.Fields("Country").Value)
            rs.MoveNext()
        Loop
        rs = Nothing

        cboLanguage_0.Items.Clear()
        cboLanguage_1.Items.Clear()
        If rsCountry.State Then rsCountry.Close()

        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Rows come sorted by CountryLanguage, so equal languages are adjacent, and comparing each
        ' one with the previous one added drops repeats. Example: English, English, French adds
        ' English and French.
        strtest = ""
        rs = rsCountry
        rs.MoveFirst()
        rs.Index = "CountryLanguage"
        Do While rs.EOF = False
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
        ' ALL is offered only in the filter combo, not in the editing combo for a drink's own
        ' language.
        cboLanguage_0.Items.Add("ALL")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Refills both group combo boxes from DrinkGroup sorted by name, using the shared strSql
    ''' field.
    ''' </summary>
    Public Sub LoadGroup()
        Dim rs As Recordset
        On Error Resume Next
        cboGroup_0.Items.Clear()
        cboGroup_1.Items.Clear()

        If rsDrinkGroup.State Then rsDrinkGroup.Close()
        strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroup"
        rsDrinkGroup.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs = rsDrinkGroup
        rs.MoveFirst()
        Do While rs.EOF = False
            cboGroup_0.Items.Add(rs.Fields("DrinkGroup").Value)
            cboGroup_1.Items.Add(rs.Fields("DrinkGroup").Value)
            rs.MoveNext()
        Loop
        rs = Nothing

        Exit Sub
    End Sub
    ''' <summary>
    ''' Unlike LoadGroup and LoadCountry, this does not reopen or sort rsDrinkType, so the items
    ''' follow the order in which it was opened in Load.
    ''' </summary>
    Public Sub LoadType()
        Dim rs As Recordset
        On Error Resume Next
        cboType_0.Items.Clear()
        cboType_1.Items.Clear()

        rs = rsDrinkType
        rs.MoveFirst()
        Do While rs.EOF = False
            cboType_0.Items.Add(rs.Fields("DrinkType").Value)
            cboType_1.Items.Add(rs.Fields("DrinkType").Value)
            rs.MoveNext()
        Loop
        rs = Nothing
        Exit Sub
    End Sub
    ''' <summary>
    ''' Narrows rsDrinks to the drink whose LineCounter matches the key and returns False if opening
    ''' or moving fails. It does not save edits, so its callers run UpdateRecord first.
    ''' </summary>
    Private Function SelectDrink(ByVal lngCounter As Long) As Boolean
        Try
            If rsDrinks.State Then rsDrinks.Close()
            strSql = "SELECT * FROM Drinks WHERE CLng(LineCounter) ="
            ' Example: key 42 gives WHERE CLng(LineCounter) ="42" ORDER BY DrinkName, with the
            ' number concatenated as text between quotes.
            strSql = strSql & Chr(34) & lngCounter & Chr(34)
            strSql = strSql & " ORDER BY DrinkName"
            rsDrinks.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsDrinks.MoveFirst()
            SelectDrink = True
        Catch
            Err.Clear()
            SelectDrink = False
        End Try
        Exit Function
    End Function

    ''' <summary>
    ''' Filters by the group in cboGroup_0 and adds a language filter unless cboLanguage_0 is ALL or
    ''' empty. It returns False on any failure, and the caller then skips LoadList1.
    ''' </summary>
    Private Function SelectGroup() As Boolean
        Try
            If Not rsDrinks.State = ADODB.ObjectStateEnum.adStateClosed Then rsDrinks.Close()
            If cboLanguage_0.Text = "ALL" Or Len(cboLanguage_0.Text) = 0 Then
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkGroup) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboGroup_0.Text)) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            Else
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkGroup) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboGroup_0.Text)) & Chr(34)
                strSql = strSql & " AND DrinkLanguage ="
                ' The language is matched exactly as typed, without Trim on either side, unlike
                ' the group.
                strSql = strSql & Chr(34) & SqlText(cboLanguage_0.Text) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            End If
            rsDrinks.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsDrinks.MoveFirst()
            SelectGroup = True
        Catch
            Err.Clear()
            SelectGroup = False
        End Try
        Exit Function
    End Function
    ''' <summary>
    ''' ALL returns the whole table with no ORDER BY. An empty language is not treated as ALL here:
    ''' it builds Trim(DrinkLanguage) ="" and so matches only drinks with an empty language.
    ''' </summary>
    Private Function SelectLanguage() As Boolean
        Try
            If Not rsDrinks.State = ADODB.ObjectStateEnum.adStateClosed Then rsDrinks.Close()
            If cboLanguage_0.Text = "ALL" Then
                strSql = "SELECT * FROM Drinks"
            Else
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkLanguage) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboLanguage_0.Text)) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            End If

            rsDrinks.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsDrinks.MoveFirst()
            SelectLanguage = True
        Catch
            Err.Clear()
            SelectLanguage = False
        End Try
        Exit Function
    End Function

    ''' <summary>
    ''' Same pattern as SelectGroup, filtering on DrinkType with the value from cboType_0.
    ''' </summary>
    Private Function SelectType() As Boolean
        Try
            If Not rsDrinks.State = ADODB.ObjectStateEnum.adStateClosed Then rsDrinks.Close()
            If cboLanguage_0.Text = "ALL" Or Len(cboLanguage_0.Text) = 0 Then
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkType) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboType_0.Text)) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            Else
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkType) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboType_0.Text)) & Chr(34)
                strSql = strSql & " AND DrinkLanguage ="
                strSql = strSql & Chr(34) & SqlText(cboLanguage_0.Text) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            End If

            rsDrinks.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsDrinks.MoveFirst()
            SelectType = True
        Catch
            Err.Clear()
            SelectType = False
        End Try
        Exit Function
    End Function

    ''' <summary>
    ''' Same pattern as SelectGroup, filtering on DrinkCountry with the value from cboCountry_0.
    ''' </summary>
    Private Function SelectCountry() As Boolean
        Try
            If Not rsDrinks.State = ADODB.ObjectStateEnum.adStateClosed Then rsDrinks.Close()
            If cboLanguage_0.Text = "ALL" Or Len(cboLanguage_0.Text) = 0 Then
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkCountry) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboCountry_0.Text)) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            Else
                strSql = "SELECT * FROM Drinks WHERE Trim(DrinkCountry) ="
                strSql = strSql & Chr(34) & SqlText(Trim(cboCountry_0.Text)) & Chr(34)
                strSql = strSql & " AND DrinkLanguage ="
                strSql = strSql & Chr(34) & SqlText(cboLanguage_0.Text) & Chr(34)
                strSql = strSql & " ORDER BY DrinkName"
            End If

            rsDrinks.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsDrinks.MoveFirst()
            SelectCountry = True
        Catch
            Err.Clear()
            SelectCountry = False
        End Try
        Exit Function
    End Function
    Private Sub cmdType_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdType.Click
        On Error Resume Next
        ' The shown drink is saved before the filter closes rsDrinks; the list is rebuilt only
        ' when the filter query succeeds.
        UpdateRecord()
        If SelectType() Then LoadList1()
    End Sub

    Private Sub cmdLanguage_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdLanguage.Click
        UpdateRecord()
        If SelectLanguage() Then LoadList1()

    End Sub

    Private Sub cmdGroup_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdGroup.Click
        On Error Resume Next
        UpdateRecord()
        If Me.SelectGroup() Then LoadList1()
    End Sub

    Private Sub cmdCountry_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdCountry.Click
        On Error Resume Next
        UpdateRecord()
        If Me.SelectCountry() Then LoadList1()
    End Sub

    Private Sub cmdCopyPic_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdCopyPic.Click
        ' Copies the displayed image, not the bytes stored in the field.
        If Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Picture1.Image)
    End Sub

    Private Sub btnPaste_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles btnPaste.Click
        Dim rs As Recordset
        Dim strPic() As Byte
        Dim memStream As New System.IO.MemoryStream
        ' Stores the clipboard image in the current row of rsDrinks, which after a list click is
        ' the single shown drink.
        If Not My.Computer.Clipboard.GetImage() Is Nothing Then
            Picture1.Image = My.Computer.Clipboard.GetImage()
            Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
            ' Reloading from the saved file gives a bitmap whose RawFormat is the bitmap file
            ' format, and that format is what gets written to memStream below.
            curPicture = New Bitmap(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))

            curPicture.Save(memStream, curPicture.RawFormat)
            strPic = memStream.ToArray
            rs = rsDrinks
            rs.Fields("DrinkPicture").AppendChunk(strPic)
            rs.Update()
            rs = Nothing
            StretchSourcePictureFromPicture(curPicture, Picture1)
        Else
            MsgBox("The Clipbord does not contain any valid image!")
        End If
    End Sub

    ''' <summary>
    ''' Loads an image file chosen in Cmd1, displays it, and stores the file's own bytes unchanged
    ''' in DrinkPicture. Paste, by contrast, stores a bitmap encoding.
    ''' </summary>
    Private Sub cmdNewPic_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdNewPic.Click
        Dim rs As Recordset
        On Error Resume Next
        With Cmd1
            .FileName = ""
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"

            .FilterIndex = 1
            .ShowDialog()
            ' Clearing FileName beforehand means a cancelled dialog leaves it empty, so nothing is
            ' loaded or stored.
            If Len(.FileName) Then
                curPicture = New Bitmap(.FileName)
                Picture1.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Picture1)
                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(.FileName)
                rs = rsDrinks
                rs.Fields("DrinkPicture").Value = m_myStm.Read()
                rs.Update()
                rs = Nothing
                m_myStm.Close()
            End If
        End With
    End Sub

    Private Sub btnFindKeyword_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles btnFindKeyword.Click
        ' A non-empty search text runs FindKeyword on the column chosen by intNo; the panel is
        ' hidden in either case.
        If Len(txtSearch.Text) Then
            FindKeyword(intNo, txtSearch.Text)
        Else
            FrameSearch.Visible = False
        End If
        FrameSearch.Visible = False
        Exit Sub
    End Sub
    Private Sub Option1_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Option1.CheckedChanged
        ' Option1 and Option2 act as a pair: checking one unchecks the other and sets intNo to the
        ' matching search column.
        If Option1.Checked = True Then
            intNo = 0
            Option2.Checked = False
        End If
    End Sub

    Private Sub Option2_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Option2.CheckedChanged
        If Option2.Checked = True Then
            intNo = 1
            Option1.Checked = False
        End If
        Exit Sub
    End Sub

    Private Sub cmdDeletePic_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdDeletePic.Click
        Dim rs As Recordset
        Dim Msg, Style, Title, Help, Ctxt, Response, MyString
        On Error Resume Next

        Style = 292
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Picture ?"
        Response = MsgBox(Msg, Style, Title)
        ' The same Yes answer checked in cmdDelete_Click; the field is set to DBNull so later
        ' reads treat the drink as having no picture.
        If Response = 6 Then
            rs = rsDrinks
            rs.Fields("DrinkPicture").Value = DBNull.Value
            rs.Update()
            rs = Nothing
            Picture1.Image = Nothing
        End If

    End Sub

    Private Sub cmdPrint_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdPrint.Click
        On Error Resume Next
        ' Printing needs a shown drink. The print form receives the current row's LineCounter and
        ' the displayed image.
        If Text1.Text = "" Then Exit Sub
        With frmPrintDrinks
            .txtID.Text = CLng(rsDrinks.Fields("LineCounter").Value)
            .Picture1.Image = Picture1.Image
            .Show()
        End With

    End Sub

    Private Sub List1_SelectedIndexChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles List1.SelectedIndexChanged
        Dim b() As Byte
        Dim ms As MemoryStream


        ' The order matters: the previous drink is saved while rsDrinks is still on its row, and
        ' then the controls are cleared. The same index in List1_1 gives the LineCounter key; for
        ' example, clicking the third name uses List1_1's third item.
        UpdateRecord()
        DisconnectFields()
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectDrink(List1_1.SelectedItem) Then
            ConnectFields()
            Try
                ' The stored bytes may be the bitmap from paste or a raw file from cmdNewPic;
                ' Image.FromStream decodes either. A decoding failure is swallowed, and the
                ' picture stays cleared by DisconnectFields.
                If Not IsDBNull(rsDrinks.Fields("DrinkPicture").Value) Then
                    b = rsDrinks.Fields("DrinkPicture").Value
                    ms = New System.IO.MemoryStream(b)

                    ' Copying into a new Bitmap gives an image that no longer depends on ms.
                    curPicture = New Bitmap(Image.FromStream(ms))
                    Picture1.Image = curPicture
                    StretchSourcePictureFromPicture(curPicture, Picture1)
                Else
                    Picture1.Image = Nothing
                End If
            Catch
                Err.Clear()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Finds the first row in rsLanguage whose Language equals m_FileExt and copies its captions
    ''' onto the labels, frames and option buttons, then stops on that row.
    ''' </summary>
    Private Sub ReadText()
        Dim rs As Recordset
        On Error Resume Next
        rs = rsLanguage
        rs.MoveFirst()
        Do While rs.EOF = False
            If rs.Fields("Language").Value = m_FileExt Then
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

                Frame1.Text = rs.Fields("Frame1").Value
                Frame2.Text = rs.Fields("Frame2").Value
                Frame3.Text = rs.Fields("Frame3").Value
                Frame4.Text = rs.Fields("Frame4").Value
                Option1.Text = rs.Fields("Option1").Value
                Option2.Text = rs.Fields("Option2").Value
                rs.Update()
                Exit Sub
            End If
            rs.MoveNext()
        Loop

        ' When no row matches, the captions keep their current text and MakeNewRecordset is called
        ' with English and m_FileExt.
        rs = Nothing
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
        Exit Sub
    End Sub

    Private Sub cmdHelp_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdHelp.Click
        With frmHelp
            .Label1.Text = "frmDrinks"
            .Show()
        End With
    End Sub

    Private Sub cmdMail_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdMail.Click
        ' Builds a plain-text mail from the caption fields of rsLanguage's current row, each
        ' followed by the shown value; for example, the Label9 caption, two spaces, then the drink
        ' name.
        With frmEmail

            .txtBody.Text = rsLanguage.Fields("Label6").Value & "  " & cboCountry_1.Text
            .txtBody.Text = .txtBody.Text & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label9").Value & "  " & Text1.Text
            .txtBody.Text = .txtBody.Text & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label7").Value & "  " & cboGroup_1.Text
            .txtBody.Text = .txtBody.Text & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label8").Value & "  " & cboType_1.Text
            .txtBody.Text = .txtBody.Text & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label13").Value & "  " & Text5.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label10").Value & vbNewLine
            .txtBody.Text = .txtBody.Text & Text2.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label11").Value & "  " & Text3.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label12").Value & vbNewLine
            .txtBody.Text = .txtBody.Text & Text4.Text
            .txtBody.Text = .txtBody.Text & vbNewLine & vbNewLine
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label14").Value & vbNewLine
            .txtBody.Text = .txtBody.Text & Text6.Text
            .txtSubject.Text = rsLanguage.Fields("Msg1").Value & " - " & Text1.Text
            ' The sender is filled in only when MyRec holds a non-empty address.
            If Not rsMyRec.Fields("E-MailAdress").Value = "" Then
                .txtFrom.Text = rsMyRec.Fields("E-MailAdress").Value
            End If

            ' When the field holds a picture, the displayed image is written to TempPicture.bmp in
            ' the application folder and attached from there.
            If IsDBNull(rsDrinks.Fields("DrinkPicture").Value) Then
                .txtAttachment.Text = ""
            Else
                Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
                .txtAttachment.Text = My.Application.Info.DirectoryPath & "\TempPicture.bmp"
            End If
            .Show()
        End With
    End Sub

    Private Sub cmdDelete_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdDelete.Click
        Dim Msg, Style, Title, Help, Ctxt, Response, MyString
        On Error Resume Next
        Style = 292
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Drinks ?"
        Response = MsgBox(Msg, Style, Title)
        If Response = 6 Then ' User chose Yes. 
            ' Deletes the current row, which after a list click is the shown drink. The list is
            ' then rebuilt with the language filter, whichever filter produced it before.
            rsDrinks.Delete(AffectEnum.adAffectCurrent)
            If SelectLanguage() Then
                LoadList1()
                List1.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the shown drink, then adds and commits a row seeded with the filter selections and
    ''' author N/A. The same defaults go into the editing controls, so the next UpdateRecord writes
    ''' them together with the typed name.
    ''' </summary>
    Private Sub cmdNew_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdNew.Click
        Dim rs As Recordset

        UpdateRecord()
        DisconnectFields()
        boolNew = True
        rs = rsDrinks
        rs.AddNew()
        rs.Fields("DrinkLanguage").Value = cboLanguage_0.Text
        rs.Fields("DrinkGroup").Value = cboGroup_0.Text
        rs.Fields("DrinkCountry").Value = cboCountry_0.Text
        rs.Fields("DrinkType").Value = cboType_0.Text
        rs.Fields("DrinkAuthor").Value = "N/A"
        rs.Update()
        ' UpdateRecord and Text1_LostFocus act on whatever row is current after this move, and the
        ' code expects it to be the row just added.
        rs.MoveLast()
        rs = Nothing
        cboLanguage_1.Text = cboLanguage_0.Text
        cboCountry_1.Text = cboCountry_0.Text
        cboGroup_1.Text = cboGroup_0.Text
        cboType_1.Text = cboType_0.Text
        Text5.Text = "N/A"
        ' Serves defaults to 1 only in the control; it reaches the row on the next UpdateRecord.
        Text3.Text = 1
        Text1.Focus()
        Exit Sub
    End Sub

    Private Sub Text1_LostFocus( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Text1.LostFocus
        ' Names are stored in proper case; for example, dry martini becomes Dry Martini.
        Text1.Text = StrConv(Text1.Text, vbProperCase)
        If boolNew Then
            ' A new drink cannot be left without a name: focus returns to Text1 until one is
            ' typed.
            If Len(Text1.Text) = 0 Then
                Text1.Focus()
                Exit Sub
            Else
                ' The new name and its key are appended to the ends of both lists, outside the
                ' sort order of DrinkName.
                List1.Items.Add(Text1.Text)
                List1_1.Items.Add(CLng(rsDrinks.Fields("LineCounter").Value))
                boolNew = False
            End If
            ' Selecting the new entry raises List1_SelectedIndexChanged, which saves the typed
            ' fields and then narrows rsDrinks to the new drink.
            List1.SelectedIndex = List1.Items.Count - 1
        End If
        Exit Sub
    End Sub

    Private Sub Text1_TextChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Text1.TextChanged

    End Sub

    ''' <summary>
    ''' Writes the stored picture bytes to Picture.bmp under m_Path, overwriting any earlier file,
    ''' and then starts that file as a process so the system opens it with the program associated
    ''' with that file type.
    ''' </summary>
    Private Sub cmdDrinksPicShowScreen_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmdDrinksPicShowScreen.Click
        Dim strFileName As String
        Dim CurProcess As System.Diagnostics.Process
        Try
            If Not IsDBNull(rsDrinks.Fields("DrinkPicture").Value) Then
                ' The file is named .bmp whatever format the stored bytes are in.
                strFileName = m_Path & "\Picture.bmp"
                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.Write(rsDrinks.Fields("DrinkPicture").Value)
                m_myStm.SaveToFile(strFileName, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                m_myStm.Close()
            Else
                Beep()
                MsgBox("No Picture found !")
                Exit Sub
            End If
            m_myStm = Nothing
            CurProcess = New System.Diagnostics.Process
            CurProcess.StartInfo.FileName = strFileName
            CurProcess.Start()
        Catch
            Err.Clear()
        End Try
    End Sub
End Class
