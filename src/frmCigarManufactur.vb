' Edits cigar manufacturer records held in an ADODB recordset. The user can filter them by
' country, pick one from a list, change its text fields, and attach, copy or remove a picture.
' Load opens three recordsets: manufacturers, countries and caption texts. Activated then fills
' the captions, both country combos and the full sorted list. List1 shows names, and List1_1 holds
' the matching RecordNo at the same index. Selecting an entry reopens rsCigarManufactur on that
' single record, so its current row is what Updatemanufactur, Delete and the picture buttons act
' on.
Imports range = Microsoft.Office.Interop.Word.Range
Imports clipboard = System.Windows.Forms.Clipboard
Imports excel = Microsoft.Office.Interop.Excel
Imports WORD = Microsoft.Office.Interop.Word
Public Class frmCigarManufactur
#Region "Decalration"
    ''' <summary>
    ''' Rebuilt on every call to SelectCountry, SelectManufactur or SelectAll, so it only ever holds
    ''' the most recent query text.
    ''' </summary>
    Private strSql As String
    Private boolFirst As Boolean
    ''' <summary>
    ''' The bitmap last put into Picture1, whether it came from the database, the clipboard or a
    ''' file.
    ''' </summary>
    Private curPicture As Bitmap
    ''' <summary>
    ''' Closed and reopened with a new query by each select routine; Open is given no connection, so
    ''' it runs on the one set when Load first opened it.
    ''' </summary>
    Private rsCigarManufactur As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Returns False when any step throws, and the caller then leaves the list empty. Example:
    ''' combo text ' Cuba ' builds the condition ="Cuba".
    ''' </summary>
    Private Function SelectCountry() As Boolean
        Try
            ' State is nonzero while open; the recordset must be closed before it can be reopened
            ' with new SQL.
            If rsCigarManufactur.State Then rsCigarManufactur.Close()
            strSql = "SELECT * FROM CigarManufactur WHERE Trim(CigarManufacturCountry) ="
            ' Each double quote in the country is doubled, so a quote inside the name cannot end
            ' the string literal early.
            strSql = strSql & Chr(34) & Replace(Trim(cboCountry0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            rsCigarManufactur.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Filters on the RecordNo stored in List1_1 at the selected index, which
    ''' List1_SelectedIndexChanged syncs to List1 before calling; MoveFirst positions on the match.
    ''' </summary>
    Private Function SelectManufactur() As Boolean
        Try
            If rsCigarManufactur.State Then rsCigarManufactur.Close()
            strSql = "SELECT * FROM CigarManufactur WHERE CLng(RecordNo) ="
            strSql = strSql & Chr(34) & Trim(List1_1.SelectedItem) & Chr(34)
            rsCigarManufactur.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCigarManufactur.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Walks the caption rows until the Language column equals m_FileExt, copies that row's columns
    ''' into the form, labels, tabs and frames, and leaves at the first match.
    ''' </summary>
    Private Sub ReadText()
        With Me
            ' Lets a missing column or Null value skip that one caption while the rest are still
            ' set.
            On Error Resume Next
            '*********Load laguage frmCifarManufactur into labale and textboxes********************
            With rsLanguage
                .MoveFirst()
                Do While .EOF = False
                    If .Fields("Language").Value = m_FileExt Then
                        Me.Text = .Fields("Form").Value
                        Me.Label1.Text = .Fields("Label1").Value
                        Me.Label2.Text = .Fields("Label2").Value
                        Me.Label3.Text = .Fields("Label3").Value
                        Me.Label4.Text = .Fields("Label4").Value
                        Me.Label5.Text = .Fields("Label5").Value
                        Me.Label6.Text = .Fields("Label6").Value
                        Me.Label7.Text = .Fields("Label7").Value
                        Me.Label8.Text = .Fields("Label8").Value
                        Me.Label9.Text = .Fields("Label9").Value
                        Me.Label10.Text = .Fields("Label10").Value
                        Me.TabPage1.Text = .Fields("Tab10").Value
                        Me.TabPage2.Text = .Fields("Tab11").Value
                        Me.Frame1.Text = .Fields("Frame1").Value
                        Me.Frame2.Text = .Fields("Frame2").Value
                        .Update()
                        Exit Sub
                    End If
                    .MoveNext()
                Loop
            End With
            ' Reached only when the scan hits EOF with no row for m_FileExt.
            MakeNewRecordset(rsLanguage, "English", m_FileExt)
            '*************************************************************************
        End With
    End Sub
    ''' <summary>
    ''' Clears both lists and refills them from the open rows, in cursor order, so equal indexes in
    ''' List1 and List1_1 refer to the same record.
    ''' </summary>
    Private Sub LoadList1()
        With Me
            ' On an empty recordset MoveFirst raises and is skipped, EOF is already True, and both
            ' lists stay empty.
            On Error Resume Next
            .List1.Items.Clear()
            .List1_1.Items.Clear()
            With rsCigarManufactur
                .MoveFirst()
                Do While .EOF = False
                    Me.List1.Items.Add(.Fields("CigarManufactur").Value)
                    Me.List1_1.Items.Add(CLng(.Fields("RecordNo").Value))
                    .MoveNext()
                Loop
            End With
        End With
    End Sub
    ''' <summary>
    ''' Errors are cleared without any message, including MoveFirst failing on an empty table.
    ''' </summary>
    Private Sub SelectAll()
        Try
            If rsCigarManufactur.State Then rsCigarManufactur.Close()
            strSql = "SELECT * FROM CigarManufactur ORDER BY CigarManufactur"
            rsCigarManufactur.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCigarManufactur.MoveFirst()
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Both combos get the same countries. cboCountry0 drives the filter in SelectCountry, and
    ''' cboCountry1 is the record's own country, written back by Updatemanufactur.
    ''' </summary>
    Private Sub LoadCountry()
        With Me
            On Error Resume Next
            .cboCountry0.Items.Clear()
            .cboCountry1.Items.Clear()
            With rsCountry
                .MoveFirst()
                Do While .EOF = False
                    Me.cboCountry0.Items.Add(rsCountry.Fields("Country").Value)
                    Me.cboCountry1.Items.Add(rsCountry.Fields("Country").Value)
                    .MoveNext()
                Loop
            End With
        End With
    End Sub
#End Region
#Region "Button Delete"
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The three flags add into one MsgBox style: Yes/No buttons, a question icon, and No as
        ' the default so Enter cancels.
        Const YesNo As Integer = vbYesNo + vbQuestion + vbDefaultButton2
        Dim YourChoice As Integer
        With Me
            On Error Resume Next
            Dim intIndex As Integer = .List1.SelectedIndex
            YourChoice = MsgBox("Do you really want to delete this Manufactur ?", YesNo, "DELETE RECORD")
            If YourChoice = vbYes Then
                .List1.SelectedIndex = intIndex
                ' Deletes whatever row is current, which is the record last loaded by
                ' SelectManufactur.
                rsCigarManufactur.Delete()
                LoadList1()
                ' Setting the index fires List1_SelectedIndexChanged, which loads that record. On
                ' an empty list the error is skipped.
                .List1.SelectedIndex = 0
            End If
        End With
    End Sub
#End Region
#Region "Event comboboxes"
    Private Sub cboCountry0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry0.SelectedIndexChanged
        With Me
            On Error Resume Next
            ' Runs before the lists are cleared: with TextBox1 empty, any Updatemanufactur call
            ' made by List1's selection event returns without writing.
            ClearFields()
            .List1.Items.Clear()
            .List1_1.Items.Clear()
            If SelectCountry() Then
                LoadList1()
                ' Selecting the first entry loads that manufacturer through
                ' List1_SelectedIndexChanged.
                .List1.SelectedIndex = 0
            End If
        End With
    End Sub
#End Region
#Region "Event Main Form"
    ''' <summary>
    ''' Runs each time the form regains focus. Captions, combos and the full list are therefore
    ''' reloaded every time and any country filter is dropped. SelectAll must reopen the recordset
    ''' before LoadList1 reads it.
    ''' </summary>
    Private Sub frmCigarManufactur_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        With Me
            On Error Resume Next
            '************************************************************
            ReadText()
            LoadCountry()
            SelectAll()
            LoadList1()
            .List1.SelectedIndex = 0
            '************************************************************
        End With
    End Sub
    Private Sub frmCigarManufactur_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With Me
            On Error Resume Next
            ' Pending edits are written before the recordsets close, because they cannot be saved
            ' once closed.
            Updatemanufactur()
            rsCigarManufactur.Close()
            rsCountry.Close()
            rsLanguage.Close()

        End With
    End Sub
    ''' <summary>
    ''' Opens the tables directly by name on separate connections: manufacturers on m_ConCigars,
    ''' countries on m_ConMain, and captions from the table frmCigarManufactur on m_ConLanguage. Any
    ''' failure shows its message and closes the form.
    ''' </summary>
    Private Sub frmCigarManufactur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsCigarManufactur = New ADODB.Recordset
            rsCigarManufactur.Open("CigarManufactur", m_ConCigars, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmCigarManufactur", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

#End Region
#Region "Event List1 (showing manufactur)"
    ''' <summary>
    ''' The order is essential. Edits are first saved to the record still current, then the fields
    ''' are cleared, List1_1 is synced to the same index, and only the chosen record is reloaded and
    ''' shown.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        With Me
            Updatemanufactur()
            ClearFields()
            .List1_1.SelectedIndex = .List1.SelectedIndex
            If SelectManufactur() Then
                ShowManufactur()
                Try
                    ' A Null picture leaves no image. A decode error is cleared, and Picture1
                    ' stays empty from ClearFields.
                    If IsDBNull(rsCigarManufactur.Fields("CigarManufacturPicture").Value) = False Then
                        Dim arrImage As Byte() = rsCigarManufactur.Fields("CigarManufacturPicture").Value
                        Dim ms As New IO.MemoryStream(arrImage)
                        ' The decoded image is copied into a new Bitmap, so the displayed picture
                        ' no longer reads from the MemoryStream.
                        curPicture = New Bitmap(Bitmap.FromStream(ms))
                        .Picture1.Image = curPicture
                        Call StretchSourcePictureFromPicture(curPicture, Me.Picture1)
                    Else
                        Me.Picture1.Image = Nothing
                    End If
                Catch
                    Err.Clear()
                End Try
            End If
        End With
    End Sub
#End Region
#Region "Routine CLEARFIELDS"
    ''' <summary>
    ''' Leaving TextBox1 empty is the signal that makes the next Updatemanufactur skip its write.
    ''' </summary>
    Private Sub ClearFields()
        With Me
            On Error Resume Next
            .cboCountry1.Text = ""
            .TextBox1.Text = ""
            .TextBox2.Text = ""
            .TextBox3.Text = ""
            .TextBox4.Text = ""
            .TextBox5.Text = ""
            .TextBox6.Text = ""
            .TextBox7.Text = ""
            .TextBox8.Text = ""
            .Picture1.Image = Nothing
        End With
    End Sub
#End Region
#Region "Routine UPDATEMANUFACTUR"
    ''' <summary>
    ''' Copies every text box and cboCountry1 into the current row and saves it with Update. An
    ''' empty name in TextBox1 means no record is shown, so nothing is written.
    ''' </summary>
    Private Sub Updatemanufactur()
        With Me
            ' With no current row, each failing assignment is skipped silently.
            On Error Resume Next
            If Len(.TextBox1.Text) = 0 Then Exit Sub
            With rsCigarManufactur
                .Fields("CigarManufacturCountry").Value = Me.cboCountry1.Text
                .Fields("CigarManufactur").Value = Me.TextBox1.Text
                .Fields("CigarManufacturAddress").Value = Me.TextBox2.Text
                .Fields("CigarManufacturTelephone").Value = Me.TextBox3.Text
                .Fields("CigarManufacturFax").Value = Me.TextBox4.Text
                .Fields("CigarManufacturEmail").Value = Me.TextBox5.Text
                ' The column name is spelled CigarManufactuInternet, the same as in
                ' ShowManufactur.
                .Fields("CigarManufactuInternet").Value = Me.TextBox6.Text
                .Fields("CigarManufacturContact").Value = Me.TextBox7.Text
                .Fields("CigarManufacturHistory").Value = Me.TextBox8.Text
                .Update()
            End With
        End With
    End Sub
#End Region
#Region "Routine SHOWMANUFACTUR"
    ''' <summary>
    ''' Appending "" turns a Null field into an empty string. There is no error handler here, so a
    ''' failure reaches List1_SelectedIndexChanged.
    ''' </summary>
    Private Sub ShowManufactur()
        With Me
            With rsCigarManufactur
                Me.cboCountry1.Text = .Fields("CigarManufacturCountry").Value & ""
                Me.TextBox1.Text = .Fields("CigarManufactur").Value & ""
                Me.TextBox2.Text = .Fields("CigarManufacturAddress").Value & ""
                Me.TextBox3.Text = .Fields("CigarManufacturTelephone").Value & ""
                Me.TextBox4.Text = .Fields("CigarManufacturFax").Value & ""
                Me.TextBox5.Text = .Fields("CigarManufacturEmail").Value & ""
                Me.TextBox6.Text = .Fields("CigarManufactuInternet").Value & ""
                Me.TextBox7.Text = .Fields("CigarManufacturContact").Value & ""
                Me.TextBox8.Text = .Fields("CigarManufacturHistory").Value & ""
            End With
        End With
    End Sub
#End Region
#Region "Button Copy picture"
    Private Sub btnCopyPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPic.Click
        ' Does nothing when no picture is shown.
        If Me.Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Me.Picture1.Image)
    End Sub
#End Region
#Region "Button Past picture"
    ''' <summary>
    ''' Converts the clipboard image to BMP bytes, writes them to the current record's picture
    ''' column with AppendChunk and saves. Any failure ends in a message box.
    ''' </summary>
    Private Sub btnPastePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPastePic.Click
        With Me
            Dim ms As New System.IO.MemoryStream

            Try
                If My.Computer.Clipboard.ContainsImage Then
                    curPicture = New Bitmap(My.Computer.Clipboard.GetImage())
                    If Not (curPicture Is Nothing) Then
                        ' Stored as BMP whatever the clipboard held; List1_SelectedIndexChanged
                        ' later decodes the bytes with Bitmap.FromStream.
                        curPicture.Save(ms, Imaging.ImageFormat.Bmp)
                        Dim arrImage() As Byte = ms.ToArray()
                        With rsCigarManufactur
                            .Fields("CigarManufacturPicture").AppendChunk(arrImage)
                            .Update()
                        End With
                        Me.Picture1.Image = curPicture
                        Call StretchSourcePictureFromPicture(curPicture, Me.Picture1)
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
        End With
    End Sub
#End Region
#Region "Button delete picture"
    Private Sub btnDeletePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePic.Click
        With Me
            With rsCigarManufactur
                ' Stores an empty string rather than Null in the picture column, then saves the
                ' row.
                .Fields("CigarManufacturPicture").Value = ""
                .Update()
            End With
            Me.Picture1.Image = Nothing
        End With
    End Sub
#End Region
#Region "Button New picture"
    ''' <summary>
    ''' Shows the chosen file, then stores its raw bytes, read through a binary ADODB.Stream, so the
    ''' database keeps the file's own format.
    ''' </summary>
    Private Sub btnNewPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPic.Click
        With Me
            Dim ms As New System.IO.MemoryStream
            On Error Resume Next
            With Cmd1
                ' Resetting the file name lets the length check below detect Cancel instead of
                ' reusing the previous pick.
                .FileName = ""
                .Title = "Load Picture from disk"
                .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
                .FilterIndex = 1
                .ShowDialog()
                If Len(.FileName) = 0 Then Exit Sub
                curPicture = New Bitmap(.FileName)
                Me.Picture1.Image = curPicture
                Call StretchSourcePictureFromPicture(curPicture, Me.Picture1)

                ' ============================================================
                '************************Save picture in database ***********
                m_myStm = New ADODB.Stream
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(.FileName)
                ' A closed recordset is reopened on the whole table, and its first row then
                ' becomes the one that receives the picture.
                If rsCigarManufactur.State() = 0 Then
                    rsCigarManufactur.Open("CigarManufactur", m_ConCigars, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                End If
                With rsCigarManufactur
                    .Fields("CigarManufacturPicture").Value = m_myStm.Read()
                    .Update()
                End With
                m_myStm.Close()
            End With
        End With
        '************************Done *************************************
    End Sub
#End Region
#Region "Button New"
    ''' <summary>
    ''' Saves and clears the current record, then appends a row with the filter country and the
    ''' placeholder name "???".
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Me
            On Error Resume Next
            Updatemanufactur()
            ClearFields()

            If rsCigarManufactur.State() = 0 Then
                rsCigarManufactur.Open("CigarManufactur", m_ConCigars, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            With rsCigarManufactur
                .AddNew()
                .Fields("CigarManufacturCountry").Value = Me.cboCountry0.Text
                .Fields("CigarManufactur").Value = "???"
                .Update()
                ' MoveLast is relied on to land on the new row so that its RecordNo can be read
                ' into List1_1.
                .MoveLast()
            End With
            .List1.Items.Add("???")
            .List1_1.Items.Add(CLng(rsCigarManufactur.Fields("RecordNo").Value))
            .cboCountry1.Text = .cboCountry0.Text
            ' Putting "???" in TextBox1 makes the next Updatemanufactur write the entered fields
            ' to this new row.
            .TextBox1.Text = "???"
            .TextBox1.Focus()
        End With
    End Sub
#End Region
#Region "Button Help"
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            ' Passes this form's name to frmHelp through its Label1.
            .Label1.Text = "frmCigarManufactur"
            .Show()
        End With
    End Sub
#End Region
#Region "Button Connect Mail and URL"
    Private Sub btnConnectMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectMail.Click
        With Me
            Using myProcess As New Process()
                Try
                    If Len(.TextBox5.Text) = 0 Then Exit Sub
                    ' The e-mail text is handed straight to Process.Start as the file to open.
                    ' Empty text exits, and the Using block still disposes the process.
                    myProcess.StartInfo.FileName = .TextBox5.Text
                    myProcess.Start()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "")
                    Err.Clear()
                End Try
            End Using
        End With
    End Sub
    Private Sub btnConnectURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectURL.Click
        With Me
            Using myProcess As New Process()
                Try
                    If Len(.TextBox6.Text) = 0 Then Exit Sub
                    ' The web address text is started the same way as the e-mail text in
                    ' btnConnectMail_Click.
                    myProcess.StartInfo.FileName = .TextBox6.Text
                    myProcess.Start()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "")
                    Err.Clear()
                End Try
            End Using
        End With
    End Sub
#End Region

End Class
