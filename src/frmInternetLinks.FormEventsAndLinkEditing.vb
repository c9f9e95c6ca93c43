' Keeps a database of internet links, each filed under a group and a type, and lets the user
' browse, add, delete and open them. ADO recordsets, opened on whole tables in Load, are reopened
' by the Select functions filtered on IDs taken from ID lists kept beside the visible name lists.
' The New buttons set boolNewRecord. The LostFocus handlers of the name boxes then add the group,
' type or link row and clear the flag again. A new group or type gets "????" as its local-language
' text until the second box is filled. Closing the form saves pending edits through the Update
' routines and then closes every recordset.
Option Strict Off
Option Explicit On
Partial Public Class frmInternetLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens rsInternetType with only the types of the group selected in listGroup0, sorted by
    ''' their local-language text; returns False instead of raising when anything fails.
    ''' </summary>
    Private Function SelectType() As Boolean
        Try
            With rsInternetType
                ' State is nonzero while the recordset is open, and ADO will not Open a recordset
                ' that is already open, so it is closed first.
                If .State Then .Close()
                strSql = "SELECT * FROM InternetType " & "WHERE CLng(GroupNumber) ="
                ' The group ID is put between double quotes, so group 3 gives the filter
                ' CLng(GroupNumber) ="3". CLng fails when nothing is selected, and the Catch then
                ' turns that into False.
                strSql = strSql & Chr(34) & CLng(listGroup0.SelectedItem) & Chr(34)
                strSql = strSql & " ORDER BY TypeTextYourLanguage"
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reopens rsInternetLinks filtered on both the selected group (listGroup0) and the selected
    ''' type (lstType0), sorted by name. With group 3 and type 7 the filter reads CLng(LinkGroupID)
    ''' ="3" AND CLng(LinkTypeID) ="7".
    ''' </summary>
    Private Function SelectLinks() As Boolean

        Try
            With rsInternetLinks
                If .State Then .Close()
                strSql = "SELECT * FROM InternetLinks " & "WHERE CLng(LinkGroupID) ="
                strSql = strSql & Chr(34) & CLng(listGroup0.SelectedItem) & Chr(34)
                strSql = strSql & " AND CLng(LinkTypeID) ="
                strSql = strSql & Chr(34) & CLng(lstType0.SelectedItem) & Chr(34)
                strSql = strSql & " ORDER BY LinkName"
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Narrows rsInternetLinks to the one link whose ID is selected in List1_1. Afterwards any code
    ''' that walks rsInternetLinks, such as the address list in SiteConnect, sees only that row.
    ''' </summary>
    Private Function SelectThisLink() As Boolean

        Try
            With rsInternetLinks
                If .State Then .Close()
                strSql = "SELECT * FROM InternetLinks " & "WHERE CLng(LinkID) ="
                strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Stamps the current link's LinkLastUsed and saves it, then opens Text1_1's address either in
    ''' frmWeb or through Process.Start, depending on the MyRec setting. Any error is shown in a
    ''' message box rather than raised.
    ''' </summary>
    Private Sub SiteConnect()
        Try
            Dim objApp As System.Diagnostics.Process
            Dim intPosition As Integer

            With rsInternetLinks
                ' The date is written as text in m_strDateFormat, the same format ShowLinks uses
                ' to display it.
                .Fields("LinkLastUsed").Value = Format(Now, m_strDateFormat)
                .Update()
            End With

            ' When ShowWebInOwnBrowser is set, the built-in browser's address list is filled from
            ' every link in rsInternetLinks, blank hyperlinks skipped. Afterwards the recordset
            ' is put back on the link, so later edits are still saved to it.
            If rsMyRec.Fields("ShowWebInOwnBrowser").Value Then
                'open in Internet Browser
                frmWeb.cboURL.Text = Text1_1.Text

                With rsInternetLinks
                    intPosition = .AbsolutePosition
                    .MoveFirst()
                    ' Addresses are appended to whatever cboURL already holds; the list is not
                    ' cleared first.
                    Do While Not .EOF
                        If .Fields("LinkHyper").Value <> "" Then
                            frmWeb.cboURL.Items.Add(Trim(.Fields("LinkHyper").Value))
                        End If

                        .MoveNext()
                    Loop
                    .AbsolutePosition = intPosition
                End With

                frmWeb.Show()
            Else

                ' Len of a non-empty string is nonzero, so a blank address starts nothing and
                ' shows no message.
                If Len(Text1_1.Text) Then
                    objApp = New System.Diagnostics.Process

                    objApp.StartInfo.FileName = Text1_1.Text
                    objApp.Start()
                End If
            End If

        Catch
            Beep()
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Internet")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus. boolFirst, set in Load and cleared at the
    ''' end here, limits the list filling and language choice to the first activation. An empty
    ''' LanguageScreen in MyRec selects the first language entry.
    ''' </summary>
    Private Sub frmInternetLinks_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        If boolFirst = False Then Exit Sub
        ReadText()

        LoadGroup()
        LoadLanguage()


        If rsMyRec.Fields("LanguageScreen").Value <> "" Then
            cboLanguage_0.Text = rsMyRec.Fields("LanguageScreen").Value
        Else
            cboLanguage_0.SelectedIndex = 0
        End If

        boolFirst = False
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets each save and close run even when an earlier one fails, for
    ''' example on a recordset a failed Select left closed.
    ''' </summary>
    Private Sub frmInternetLinks_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        UpdateGroup()
        UpdateType()
        UpdateLinks()
        rsInternetGroup.Close()
        rsInternetType.Close()
        rsInternetLinks.Close()
        rsLanguage.Close()
        rsCountry.Close()


        rsMyRec.MoveFirst()
        rsMyRec.Close()
    End Sub

    ''' <summary>
    ''' Opens six full-table recordsets on the main and language connections; boolFirst is only set
    ''' once all of them opened. On any failure the message is shown and the form closes itself.
    ''' </summary>
    Private Sub frmInternetLinks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            rsInternetLinks = New ADODB.Recordset
            rsInternetLinks.Open("InternetLinks", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsInternetType = New ADODB.Recordset
            rsInternetType.Open("InternetType", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsInternetGroup = New ADODB.Recordset
            rsInternetGroup.Open("InternetGroup", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            ' The language table carries the form's own name and supplies screen text, such as the
            ' Msg1 shown by btnFavourites.
            rsLanguage.Open("frmInternetLinks", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            boolFirst = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
            Err.Clear()

            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes both type texts onto the current rsInternetType row and reloads the type list. It
    ''' runs only while boolNewRecord is True; an empty box beeps and keeps focus.
    ''' </summary>
    Private Sub txtType_1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtType_1.LostFocus
        If boolNewRecord = False Then Exit Sub

        If Len(txtType_1.Text) = 0 Then
            Beep()
            txtType_1.Focus()
            Exit Sub
        End If

        With rsInternetType
            ' The group number comes from the current row of rsInternetGroup, not from a list
            ' selection.
            .Fields("GroupNumber").Value = CLng(rsInternetGroup.Fields("GroupNumber").Value)
            .Fields("TypeTextEnglish").Value = Trim(txtType_0.Text)
            .Fields("TypeTextYourLanguage").Value = Trim(txtType_1.Text)
            .Update()
            .MoveLast()

            LoadType()
        End With
    End Sub

    ''' <summary>
    ''' Adds a new type under the group selected in lstGroup_1 and stores "????" as its local text.
    ''' Its name and new TypeID go onto the ends of lstType and lstType_1, so both lists keep
    ''' matching indexes. Focus then moves to txtType_1 for the local text. An empty box beeps and
    ''' takes focus back.
    ''' </summary>
    Private Sub txtType_0_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtType_0.LostFocus
        If boolNewRecord = False Then Exit Sub

        If Len(txtType_0.Text) = 0 Then
            Beep()
            txtType_0.Focus()
            Exit Sub
        End If

        With rsInternetType
            ' A Select function closes its recordset before opening it, so a failed Select can
            ' leave it closed; it is then reopened on the whole table.
            If .State = 0 Then
                strSql = "SELECT * FROM InternetType"
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            End If

            .AddNew()
            .Fields("GroupNumber").Value = CLng(lstGroup_1.SelectedItem)
            .Fields("TypeTextEnglish").Value = txtType_0.Text
            .Fields("TypeTextYourLanguage").Value = "????"
            .Update()
            ' TypeID is read after MoveLast, so this relies on the added row being the last one in
            ' the recordset.
            .MoveLast()

            lstType.Items.Add(txtType_0.Text)
            lstType_1.Items.Add(CLng(.Fields("TypeID").Value))
            lstType.SelectedIndex = lstType.Items.Count - 1
        End With

        boolNewRecord = False

        txtType_1.Text = "????"

        txtType_1.Focus()


    End Sub

    ''' <summary>
    ''' Saves both group texts onto the current rsInternetGroup row, then empties lstGroup and
    ''' refills it through LoadGroup. It runs only while boolNewRecord is True.
    ''' </summary>
    Private Sub txtGroup_1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGroup_1.LostFocus
        If boolNewRecord = False Then Exit Sub

        If Len(txtGroup_1.Text) = 0 Then
            Beep()
            txtGroup_1.Focus()
            Exit Sub
        End If

        With rsInternetGroup
            .Fields("GroupTextEnglish").Value = Trim(txtGroup_0.Text)
            .Fields("GroupTextYourLanguage").Value = Trim(txtGroup_1.Text)
            .Update()
            .MoveLast()

            lstGroup.Items.Clear()

            LoadGroup()
        End With


    End Sub

    ''' <summary>
    ''' Adds a new group with "????" as its local text. The generated GroupNumber is read back after
    ''' MoveLast and appended to lstGroup_1, level with the name in lstGroup.
    ''' </summary>
    Private Sub txtGroup_0_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGroup_0.LostFocus

        If boolNewRecord = False Then Exit Sub

        If Len(txtGroup_0.Text) = 0 Then
            Beep()
            txtGroup_0.Focus()
            Exit Sub
        End If

        If rsInternetGroup.State = 0 Then
            strSql = "SELECT * FROM InternetGroup"
            rsInternetGroup.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        End If


        With rsInternetGroup
            .AddNew()
            .Fields("GroupTextEnglish").Value = txtGroup_0.Text
            .Fields("GroupTextYourLanguage").Value = "????"
            .Update()
            .MoveLast()

            lstGroup.Items.Add(txtGroup_0.Text)
            lstGroup_1.Items.Add(CLng(.Fields("GroupNumber").Value))
            lstGroup.SelectedIndex = lstGroup.Items.Count - 1
        End With

        boolNewRecord = False

        txtGroup_1.Text = "????"


        txtGroup_1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the new link under the group in listGroup0 and the type in lstType0, with
    ''' LinkInDatabase stamped now. It copies these values into the edit fields and appends the link
    ''' to List1 and List1_1 at matching indexes.
    ''' </summary>
    Private Sub Text1_0_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1_0.LostFocus
        If boolNewRecord = False Then Exit Sub

        If Len(Text1_0.Text) = 0 Then
            Beep()
            Text1_0.Focus()
            Exit Sub
        End If


        If rsInternetLinks.State = 0 Then
            strSql = "SELECT * FROM InternetLinks"
            rsInternetLinks.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        End If

        With rsInternetLinks
            .AddNew()
            .Fields("LinkGroupID").Value = CLng(listGroup0.SelectedItem)
            .Fields("LinkGroupName").Value = cboGroup_0.Text
            .Fields("LinkTypeID").Value = CLng(lstType0.SelectedItem)
            .Fields("LinkTypeName").Value = cboType_0.Text
            .Fields("LinkLanguage").Value = cboLanguage_0.Text
            .Fields("LinkName").Value = Trim(Text1_0.Text)
            .Fields("LinkInDatabase").Value = Format(Now, m_strDateFormat)
            .Update()
            .MoveLast()

            ' CLng fails if no group or type is selected; there is no handler here, so such an
            ' error is raised.
            txtGroup1.Text = CLng(listGroup0.SelectedItem)
            cboGroup_1.Text = cboGroup_0.Text

            txtType1.Text = CLng(lstType0.SelectedItem)
            cboType_1.Text = cboType_0.Text

            cboLanguage_1.Text = cboLanguage_0.Text
            cboCountry_1.Text = cboCountry_0.Text
            Text1_5.Text = Format(Now, m_strDateFormat)


            List1.Items.Add(Text1_0.Text)
            List1_1.Items.Add(CLng(.Fields("LinkID").Value))
            List1.SelectedIndex = List1.Items.Count - 1
            boolNewRecord = False
        End With


    End Sub

    ''' <summary>
    ''' Both link lists are cleared together so their indexes stay paired. Setting index 0 selects
    ''' the first link of the new group and type.
    ''' </summary>
    Private Sub cboType_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType_0.Click
        List1.Items.Clear()
        List1_1.Items.Clear()
        If SelectLinks() Then
            LoadList1()
            List1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Refills List1 from the recordset SelectLanguage produces and selects its first entry;
    ''' nothing happens if SelectLanguage returns False.
    ''' </summary>
    Private Sub btnSearch_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearch_0.Click
        If SelectLanguage() Then
            LoadList1()
            List1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as the language search, but driven by SelectCountry.
    ''' </summary>
    Private Sub btnSearch_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearch_1.Click
        If SelectCountry() Then
            LoadList1()
            List1.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnNewType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewType.Click
        ' The shown type is saved first, or its edits are lost once the new type is added.
        UpdateType()
        boolNewRecord = True

        txtType_0.Focus()
    End Sub

    Private Sub btnNewGroup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewGroup.Click
        ' The shown group is saved first, or its edits are lost once the new group is added.
        UpdateGroup()
        boolNewRecord = True

        txtGroup_0.Focus()
    End Sub

    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        frmHelp.Label1.Text = "frmInternetLinks"
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Saves the shown link, blanks the fields and sets boolNewRecord. The row itself is created
    ''' when Text1_0 loses focus with text in it.
    ''' </summary>
    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
        On Error Resume Next

        UpdateLinks()

        ClearLinks()

        boolNewRecord = True
        Text1_0.Focus()
    End Sub

    ''' <summary>
    ''' When SelectFavourites returns False, the Msg1 text from the language table is shown instead
    ''' of a list.
    ''' </summary>
    Private Sub btnFavourites_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFavourites.Click
        On Error Resume Next
        If SelectFavourites() Then
            LoadList1()
            List1.SelectedIndex = 0
        Else
            MsgBox(rsLanguage.Fields("Msg1").Value, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Favourites")
        End If
    End Sub

    ''' <summary>
    ''' Style 4+32+256 gives Yes/No buttons, a question icon and No as the default; a return of 6
    ''' means Yes. The current rsInternetType row is deleted.
    ''' </summary>
    Private Sub btnDeleteType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDeleteType.Click
        Dim intResponse As Object
        On Error Resume Next

        intResponse = MsgBox("Do you really want to delete this Internet Type ?", 4 + 32 + 256, "DELETE RECIPE")

        If intResponse = 6 Then
            rsInternetType.Delete(ADODB.AffectEnum.adAffectCurrent)
            ' The ID entry is removed before the name entry because both removals use
            ' lstType.SelectedIndex, which changes once the name is removed.
            lstType_1.Items.RemoveAt(lstType.SelectedIndex)
            lstType.Items.RemoveAt(lstType.SelectedIndex)
            lstType.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnConnect.Click
        SiteConnect()
    End Sub

    Private Sub btnDeleteGroup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDeleteGroup.Click
        Dim intResponse As Object
        On Error Resume Next

        intResponse = MsgBox("Do you really want to delete this Internet Group ?", 4 + 32 + 256, "DELETE Group")

        If intResponse = 6 Then
            rsInternetGroup.Delete(ADODB.AffectEnum.adAffectCurrent)
            ' As with types, lstGroup_1 is trimmed first while lstGroup.SelectedIndex still points
            ' at the deleted group.
            lstGroup_1.Items.RemoveAt(lstGroup.SelectedIndex)
            lstGroup.Items.RemoveAt(lstGroup.SelectedIndex)
            lstGroup.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current link row after a Yes (6). The lists are cleared and refilled from
    ''' SelectLinks for the same group and type, so the deleted link drops out of them.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        Dim intResponse As Object
        On Error Resume Next

        intResponse = MsgBox("Do you really want to delete this Internet Link ?", 4 + 32 + 256, "DELETE Link")

        If intResponse = 6 Then

            List1.Items.Clear()
            List1_1.Items.Clear()
            rsInternetLinks.Delete(ADODB.AffectEnum.adAffectCurrent)

            If SelectLinks() Then
                LoadList1()
                List1.SelectedIndex = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reopens rsInternetGroup on the group ID selected in lstGroup_1. It does not call MoveFirst,
    ''' so an empty result still returns True.
    ''' </summary>
    Private Function SelectGroup() As Boolean
        Try
            With rsInternetGroup
                If .State Then .Close()
                strSql = "SELECT * FROM InternetGroup " & "Where CLng(GroupNumber) ="
                strSql = strSql & Chr(34) & CLng(lstGroup_1.SelectedItem) & Chr(34)

                .Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the current link row into the edit controls. Appending "" turns Null fields into
    ''' empty text. A field that is not a valid date leaves Text1_5 or Text1_6 holding its previous
    ''' text.
    ''' </summary>
    Private Sub ShowLinks()
        On Error Resume Next

        With rsInternetLinks
            cboGroup_1.Text = .Fields("LinkGroupName").Value & ""
            cboType_1.Text = .Fields("LinkTypeName").Value & ""
            cboLanguage_1.Text = .Fields("LinkLanguage").Value & ""
            cboCountry_1.Text = .Fields("LinkCountry").Value & ""
            Text1_0.Text = .Fields("LinkName").Value & ""
            Text1_1.Text = .Fields("LinkHyper").Value & ""
            Text1_2.Text = .Fields("LinkNote").Value & ""
            Text1_3.Text = .Fields("LinkUserName").Value & ""
            Text1_4.Text = .Fields("LinkPassWord").Value & ""
            If IsDate(.Fields("LinkInDatabase").Value) Then Text1_5.Text = Format(.Fields("LinkInDatabase").Value, m_strDateFormat)
            If IsDate(.Fields("LinkLastUsed").Value) Then Text1_6.Text = Format(.Fields("LinkLastUsed").Value, m_strDateFormat)

            ' A nonzero flag value ticks the box, and anything else clears it.
            If .Fields("LinkFavourite").Value Then
                Check1.Checked = True
            Else
                Check1.Checked = False
            End If
            If .Fields("LinkInWebBrowser").Value Then
                Check2.Checked = True
            Else
                Check2.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Blanks every control ShowLinks fills, plus the group and type ID boxes that Text1_0's
    ''' LostFocus handler fills.
    ''' </summary>
    Private Sub ClearLinks()
        cboGroup_1.Text = ""
        cboType_1.Text = ""
        cboLanguage_1.Text = ""
        cboCountry_1.Text = ""
        Text1_0.Text = ""
        Text1_1.Text = ""
        Text1_2.Text = ""
        Text1_3.Text = ""
        Text1_4.Text = ""
        Text1_5.Text = ""
        Text1_6.Text = ""
        Check1.Checked = False
        Check2.Checked = False
        txtGroup1.Text = ""
        txtType1.Text = ""
    End Sub

End Class
