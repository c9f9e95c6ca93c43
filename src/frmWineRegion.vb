' A Windows Forms editor for wine regions grouped by country. Each region has descriptions in
' several languages and an optional map image stored as bytes in the region row. On load the form
' opens four ADO recordsets over three connections, applies localized captions and fills the
' country combos. Picking a country fills the region list, and picking a region re-queries
' rsWineRegion and rsWineRegionDescription down to that region, so later edits, deletes and image
' changes act on those current rows. UpdateRegion saves pending text before any selection change,
' new record or close. Each pair of parallel list boxes holds display text and the matching
' numeric key at the same index.
Imports System.IO
Public Class frmWineRegion
    Private boolDirty As Boolean
    Private strSql As String
    Private boolNew As Boolean
    Private boolFirst As Boolean
    ''' <summary>
    ''' Holds a bitmap only while it is being shown or saved; handlers set it back to Nothing
    ''' afterwards, while Picture1 keeps the image.
    ''' </summary>
    Private curPicture As Bitmap
    ''' <summary>
    ''' Shared by FindCountry, SelectRegion and the insert code, which each reopen it with a
    ''' different query, so its contents depend on the last caller.
    ''' </summary>
    Private rsWineRegion As ADODB.Recordset
    Private rsWineRegionDescription As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Rebuilds List2 with description languages and List2_1 with their Counter keys at matching
    ''' indexes, reading whatever rsWineRegionDescription currently holds. Returns False if a read
    ''' fails, which can leave the lists partly filled.
    ''' </summary>
    Private Function LoadList2() As Boolean
        Dim Rs As ADODB.Recordset
        List2.Items.Clear()
        List2_1.Items.Clear()
        Try
            Rs = rsWineRegionDescription
            ' An empty recordset has both BOF and EOF set, so this check skips MoveFirst, which
            ' would raise an error, and the lists stay empty.
            If Not Rs.BOF And Not Rs.EOF Then
                Rs.MoveFirst()
                Do While Not Rs.EOF
                    List2.Items.Add(Rs.Fields("Descriptionlanguage").Value)
                    List2_1.Items.Add(CLng(Rs.Fields("Counter").Value))
                    Rs.MoveNext()
                Loop
            End If
            Rs = Nothing
            LoadList2 = True
        Catch
            Err.Clear()
            LoadList2 = False
        End Try
    End Function
    ''' <summary>
    ''' Requires List1_1 to already have the selected region's key. MoveFirst throws when no
    ''' description matches, so the result is False and the caller skips LoadList2.
    ''' </summary>
    Private Function SelectRegionDescription() As Boolean
        ' Selects a Region Description
        Try
            If rsWineRegionDescription.State <> ADODB.ObjectStateEnum.adStateClosed Then rsWineRegionDescription.Close()
            strSql = "SELECT * FROM WineRegionDescription WHERE CLng(LineCounter) ="
            ' The key is wrapped in double quotes; for key 12 the condition ends in ="12";.
            strSql &= Chr(34) & CLng(List1_1.SelectedItem) & Chr(34) & ";"
            rsWineRegionDescription.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegionDescription.MoveFirst()
            SelectRegionDescription = True
        Catch
            Err.Clear()
            SelectRegionDescription = False
        End Try
    End Function
    ''' <summary>
    ''' Looks for the rsLanguage row whose Language equals m_FileExt and copies its captions onto
    ''' the form. Because of On Error Resume Next, a missing column leaves that caption unchanged.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        Dim rs As ADODB.Recordset
        rs = rsLanguage
        rs.MoveFirst()
        Do While Not rs.EOF
            If rs.Fields("Language").Value = m_FileExt Then
                Me.Text = rs.Fields("Form").Value
                Label1.Text = rs.Fields("Label1").Value
                Label2.Text = rs.Fields("Label2").Value
                Label3.Text = rs.Fields("Label3").Value
                Label4.Text = rs.Fields("Label4").Value
                Label5.Text = rs.Fields("Label5").Value
                btnNewLanguage.Text = rs.Fields("btnNewLanguage").Value
                btnDeleteLanguage.Text = rs.Fields("btnDeleteLanguage").Value
                ' Leaving here means the MakeNewRecordset call below runs only when no row matched
                ' the current language.
                Exit Sub
            End If
            rs.MoveNext()
        Loop
        rs = Nothing
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    ''' <summary>
    ''' Makes two passes over the Country table. The first, sorted by country, fills cboCountry. The
    ''' second, sorted by language, fills cboCountry1 with each non-empty language once. Any error
    ''' shows its text and stops the remaining loading.
    ''' </summary>
    Private Sub LoadCountry()
        ' Loads Country Control with the countrys in the database.
        Try
            Dim strTmp As String
            Dim rs As ADODB.Recordset
            cboCountry.Items.Clear()
            If rsCountry.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCountry.Close()
            strSql = "SELECT * FROM Country ORDER BY Country;"
            rsCountry.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            rs = rsCountry
            rs.MoveFirst()
            Do While Not rs.EOF
                cboCountry.Items.Add(rs.Fields("Country").Value)
                rs.MoveNext()
            Loop
            rs = Nothing

            cboCountry1.Items.Clear()
            If rsCountry.State <> ADODB.ObjectStateEnum.adStateClosed Then rsCountry.Close()
            strSql = "SELECT * FROM Country ORDER BY CountryLanguage;"
            rsCountry.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            strTmp = ""
            rs = rsCountry
            rs.MoveFirst()
            Do While Not rs.EOF
                If Not (rs.Fields("CountryLanguage").Value = "") Then
                    ' Skipping duplicates only works because the query sorts by CountryLanguage.
                    ' For rows French, French, German, the values French and German are each added
                    ' once.
                    If strTmp <> rs.Fields("CountryLanguage").Value Then
                        cboCountry1.Items.Add(rs.Fields("CountryLanguage").Value)
                        strTmp = rs.Fields("CountryLanguage").Value
                    End If
                End If
                rs.MoveNext()
            Loop
            rs = Nothing
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Lists whatever rows rsWineRegion holds, normally those left by FindCountry. Hiding List1
    ''' during the fill avoids redrawing it on every added item.
    ''' </summary>
    Private Sub LoadList1()
        On Error Resume Next
        ' Updates Region List with all wine regions belonging to Country
        List1.Items.Clear()
        List1_1.Items.Clear()
        List1.Visible = False

        Dim rs As ADODB.Recordset
        rs = rsWineRegion
        If Not rs.BOF And Not rs.EOF Then
            rs.MoveFirst()
            Do While Not rs.EOF
                List1.Items.Add(rs.Fields("WineRegion").Value)
                ' List1_SelectedIndexChanged copies List1's index into List1_1, so both items for
                ' a region must be added together.
                List1_1.Items.Add(CLng(rs.Fields("LineCounter").Value))
                rs.MoveNext()
            Loop
        End If
        rs = Nothing
        List1.Visible = True
    End Sub
    ''' <summary>
    ''' Narrows rsWineRegion to the single selected region. From then on, UpdateRegion, the image
    ''' buttons and the delete button work on that row.
    ''' </summary>
    Private Function SelectRegion() As Boolean
        ' Selects a Region.
        Try
            If rsWineRegion.State <> ADODB.ObjectStateEnum.adStateClosed Then rsWineRegion.Close()
            strSql = "SELECT * FROM WineRegion WHERE CLng(LineCounter) ="
            strSql &= Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            rsWineRegion.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegion.MoveFirst()
            SelectRegion = True
        Catch
            SelectRegion = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Clears both region lists first. It then loads regions whose trimmed WineCountry equals the
    ''' trimmed combo text, sorted by name. It returns False when none match, because MoveFirst
    ''' throws, so the caller does not reload and the lists stay empty.
    ''' </summary>
    Private Function FindCountry() As Boolean
        'checks if Country exists
        'Returns:  true or false
        Try
            List1.Items.Clear()
            List1_1.Items.Clear()
            If rsWineRegion.State <> ADODB.ObjectStateEnum.adStateClosed Then rsWineRegion.Close()
            strSql = "SELECT * FROM WineRegion WHERE Trim(WineCountry) ="
            ' Double quotes inside the country name are doubled to stay inside the string literal;
            ' A"B becomes "A""B".
            strSql &= Chr(34) & Replace(Trim(cboCountry.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql &= " ORDER BY WineRegion"
            rsWineRegion.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegion.MoveFirst()
            FindCountry = True
        Catch
            FindCountry = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Setting index 0 raises cboCountry_SelectedIndexChanged, which loads the first country's
    ''' regions. When the combo is empty, index 0 is out of range and the exception reaches the Load
    ''' handler.
    ''' </summary>
    Private Sub Me_Activate()
        LoadCountry()
        cboCountry.SelectedIndex = 0
        ReadText()
    End Sub

    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        If FindCountry() Then LoadList1()
    End Sub

    ''' <summary>
    ''' UpdateRegion must run before ClearRegion, or the previous region's edited text would be
    ''' wiped before it is saved. On Error Resume Next lets the image code run even if the selection
    ''' queries fail.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        On Error Resume Next
        UpdateRegion()
        ClearRegion()
        If List1.Items.Count = 0 Then Exit Sub
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectRegion() Then
            Text1.Text = rsWineRegion.Fields("WineRegion").Value & ""
            If SelectRegionDescription() Then
                LoadList2()
                List2.SelectedIndex = 0
            End If
        End If
        ' The map is read from rsWineRegion's current row; an empty field just blanks the picture
        ' box.
        If Not IsDBNull(rsWineRegion.Fields("RegionMap").Value) Then
            Dim inByte() As Byte
            inByte = rsWineRegion.Fields("RegionMap").Value
            Dim ms As New MemoryStream(inByte)
            curPicture = New Bitmap(Image.FromStream(ms))
            Picture1.Image = curPicture
            StretchSourcePictureFromPicture(curPicture, Picture1)
        Else
            Picture1.Image = Nothing
        End If
        curPicture = Nothing
    End Sub
    ''' <summary>
    ''' Writes to whichever rows rsWineRegion and rsWineRegionDescription are on at call time, which
    ''' depends on the last selection.
    ''' </summary>
    Private Sub UpdateRegion()
        ' Updates Region
        On Error Resume Next
        ' A blank region name skips both writes, so it never overwrites a stored name. Description
        ' and its language are written only when Text2 is not empty.
        If Len(Text1.Text) = 0 Then Exit Sub
        With rsWineRegion
            .Fields("WineRegion").Value = Text1.Text
            .Update()
        End With
        If Len(Text2.Text) = 0 Then Exit Sub
        With rsWineRegionDescription
            .Fields("Description").Value = Text2.Text
            .Fields("Descriptionlanguage").Value = cboCountry1.Text
            .Update()
        End With

    End Sub
    ''' <summary>
    ''' Only clears the editing controls; List1 and the recordsets are left as they are.
    ''' </summary>
    Private Sub ClearRegion()
        'clears Region from screen
        Text1.Text = ""
        Text2.Text = ""
        cboCountry1.Text = ""
        List2.Items.Clear()
        List2_1.Items.Clear()
        Picture1.Image = Nothing
    End Sub
    ''' <summary>
    ''' Reopens rsWineRegionDescription on the single row whose Counter matches List2_1's selection,
    ''' so the next UpdateRegion writes to that description.
    ''' </summary>
    Private Sub ShowDescription()
        ' Shows Wine Region Description

        Try
            If rsWineRegionDescription.State <> ADODB.ObjectStateEnum.adStateClosed Then rsWineRegionDescription.Close()
            strSql = "SELECT * FROM WineRegionDescription WHERE CLng(Counter) ="
            strSql &= Chr(34) & CLng(List2_1.SelectedItem) & Chr(34)
            rsWineRegionDescription.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegionDescription.MoveFirst()
            Text2.Text = rsWineRegionDescription.Fields("Description").Value
            cboCountry1.Text = rsWineRegionDescription.Fields("Descriptionlanguage").Value
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click

    End Sub


    ''' <summary>
    ''' The recordsets must be opened before ReadText and Me_Activate, which read them. The language
    ''' recordset opens a table named after the form. Any failure shows the message and closes the
    ''' form.
    ''' </summary>
    Private Sub frmWineRegion_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            rsWineRegion = New ADODB.Recordset
            rsWineRegion.Open("WineRegion", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegionDescription = New ADODB.Recordset
            rsWineRegionDescription.Open("WineRegionDescription", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWineRegion", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            ReadText()
            Me_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves any pending region or description text when the form closes.
    ''' </summary>
    Private Sub frmWineRegion_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        UpdateRegion()
    End Sub

    ''' <summary>
    ''' Clears the map of the region row currently selected in rsWineRegion.
    ''' </summary>
    Private Sub btnDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePic.Click
        With rsWineRegion
            .Fields("RegionMap").Value = DBNull.Value
            .Update()
        End With
        Picture1.Image = Nothing

    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves FileName empty and returns early. The bitmap is only used for
    ''' display, while the stored bytes are read unchanged from the file through the ADODB stream.
    ''' </summary>
    Private Sub btnOpenPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenPic.Click
        Dim ms As New MemoryStream()
        On Error Resume Next
        With Cmd1
            .FileName = "" ' Default to the directory.
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
            .FilterIndex = 1
            .ShowDialog()
            If Len(.FileName) = 0 Then Exit Sub
            curPicture = New Bitmap(.FileName)
            Picture1.Image = curPicture
            StretchSourcePictureFromPicture(curPicture, Picture1)
            m_myStm = New ADODB.Stream
            m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
            m_myStm.Open()
            m_myStm.LoadFromFile(.FileName)
            With rsWineRegion
                .Fields("RegionMap").Value = m_myStm.Read
                .Update()
            End With
            m_myStm.Close()
        End With
        curPicture = Nothing

    End Sub

    ''' <summary>
    ''' The clipboard image is encoded as BMP in memory, and those bytes are passed to the region
    ''' row's RegionMap field. All failures share one message box.
    ''' </summary>
    Private Sub btnPastePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPastePic.Click
        Dim bytes As Byte()
        Dim ms As New MemoryStream()
        Try
            If My.Computer.Clipboard.ContainsImage Then
                curPicture = New Bitmap(My.Computer.Clipboard.GetImage)
                If Not curPicture Is Nothing Then
                    curPicture.Save(ms, Imaging.ImageFormat.Bmp)
                    bytes = ms.ToArray
                    With rsWineRegion
                        .Fields("RegionMap").AppendChunk(bytes)
                        .Update()
                    End With
                    Picture1.Image = curPicture
                    StretchSourcePictureFromPicture(curPicture, Picture1)
                Else
                    MsgBox("Clipboard does not contain a valid image")
                End If
            Else
                MsgBox("Clipboard does not contain an image")
            End If
        Catch
            MsgBox("Clipboard does not contain a valid image")
            Err.Clear()
        End Try
        curPicture = Nothing
    End Sub

    Private Sub btnCopyPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPic.Click
        ' Copies only when a picture is shown.
        If Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Picture1.Image)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            ' The help form is told which form asked for help through its Label1 text.
            .Label1.Text = "frmWineRegion"
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' vbDefaultButton2 makes No the default answer. After deleting the current region, the region
    ''' list is requeried and reloaded. The current description row is then deleted and List2
    ''' rebuilt.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Style, Msg, Response, Title
        On Error Resume Next
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Wine Region ?"
        ' Define message.
        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then
            rsWineRegion.Delete(ADODB.AffectEnum.adAffectCurrent)
            If FindCountry() Then LoadList1()
            rsWineRegionDescription.Delete(ADODB.AffectEnum.adAffectCurrent)
            LoadList2()
        End If
    End Sub

    ''' <summary>
    ''' Removes the same index from List2 and List2_1 so the two lists stay aligned with each other.
    ''' </summary>
    Private Sub btnDeleteLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Style, Msg, Response, Title
        On Error Resume Next
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Wine Region Description ?"
        ' Define message.
        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then
            rsWineRegionDescription.Delete(ADODB.AffectEnum.adAffectCurrent)
            List2.Items.RemoveAt(List2.SelectedIndex)
            List2_1.Items.RemoveAt(List2_1.SelectedIndex)
        End If
    End Sub
    ''' <summary>
    ''' Adds a description row that copies the key of the current region, with "????" as a
    ''' placeholder. The new key is then listed in List2_1.
    ''' </summary>
    Private Sub btnNewLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim RS As ADODB.Recordset
        Text2.Text = ""
        Try
            If rsWineRegionDescription.State = ADODB.ObjectStateEnum.adStateClosed Then
                rsWineRegionDescription.Open()
            End If
            RS = rsWineRegionDescription
            RS.AddNew()
            RS.Fields("LineCounter").Value = rsWineRegion.Fields("LineCounter").Value
            RS.Fields("WineCountry").Value = cboCountry.Text
            RS.Fields("WineRegion").Value = "????"
            RS.Update()
            RS.MoveLast()
            List2.Items.Add("????")
            List2_1.Items.Add(CLng(RS.Fields("LineCounter").Value))
            RS = Nothing
            cboCountry1.Text = "????"
            cboCountry1.Focus()
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the previously shown text before ShowDescription moves rsWineRegionDescription to the
    ''' newly selected row.
    ''' </summary>
    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged
        UpdateRegion()
        List2_1.SelectedIndex = List2.SelectedIndex
        ShowDescription()
    End Sub
    ''' <summary>
    ''' Deletes the current description row, then rebuilds List2 from the recordset so the list
    ''' matches what remains.
    ''' </summary>
    Private Sub btnDeleteLanguage_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLanguage.Click
        Dim Style, Msg, Response, Title
        On Error Resume Next
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this Wine Region Language ?"
        ' Define message.
        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then
            rsWineRegionDescription.Delete(ADODB.AffectEnum.adAffectCurrent)
            LoadList2()
        End If
    End Sub

    ''' <summary>
    ''' Adds a description in the form's current language for the selected region. The Counter key
    ''' is read from the row MoveLast lands on. Selecting the new item raises
    ''' List2_SelectedIndexChanged, which loads that row for editing.
    ''' </summary>
    Private Sub btnNewLanguage_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewLanguage.Click
        Dim RS As ADODB.Recordset
        On Error Resume Next
        UpdateRegion()
        Text2.Text = ""
        With rsWineRegionDescription
            .AddNew()
            .Fields("LineCounter").Value = CLng(List1_1.SelectedItem)
            .Fields("Descriptionlanguage").Value = m_FileExt
            .Update()
            .MoveLast()
            List2.Items.Add(m_FileExt)
            List2_1.Items.Add(CLng(.Fields("Counter").Value))
            List2.SelectedIndex = List2.Items.Count - 1
        End With
    End Sub

    ''' <summary>
    ''' Only prepares the form; the row is inserted in Text1_LostFocus once a name has been typed.
    ''' </summary>
    Private Sub btnNewPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        UpdateRegion()
        ClearRegion()
        m_NewRecord = True
        Text1.Focus()
    End Sub

    ''' <summary>
    ''' While m_NewRecord is set, a blank name beeps and keeps the focus. Otherwise the region is
    ''' inserted under the current country, listed with its key and selected. m_NewRecord is then
    ''' reset so that later focus losses do not insert again.
    ''' </summary>
    Private Sub Text1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.LostFocus
        On Error Resume Next
        If m_NewRecord Then
            If Len(Text1.Text) = 0 Then
                Beep()
                Text1.Focus()
                Exit Sub
            End If
            If rsWineRegion.State = ADODB.ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM WineRegion"
                rsWineRegion.Open(strSql, CursorType:=ADODB.CursorTypeEnum.adOpenStatic, LockType:=ADODB.LockTypeEnum.adLockPessimistic)
            End If
            With rsWineRegion
                .AddNew()
                .Fields("WineCountry").Value = cboCountry.Text
                .Fields("WineRegion").Value = Trim(Text1.Text)
                .Update()
                .MoveLast()
                List1.Items.Add(Trim(Text1.Text))
                List1_1.Items.Add(CLng(rsWineRegion.Fields("LineCounter").Value))
                List1.SelectedIndex = List1.Items.Count - 1
                cboCountry1.Text = m_FileExt
                m_NewRecord = False
            End With
        End If
    End Sub
End Class
