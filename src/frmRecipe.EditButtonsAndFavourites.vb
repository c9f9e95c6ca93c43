' Handles the recipe form's editing and browsing actions. These actions add a recipe row, switch
' to another language's recipe and picture databases, store, copy or cut pictures, and fill the
' e-mail and print forms. They also search by author, keyword or favourites, and load the recipe
' picked in the list. Most searches close and reopen the shared rsRecipe recordset with a new
' query, then call LoadlstRecipes and select index 0, which fires lstRecipes_SelectedIndexChanged
' to show that recipe. btnNew_Click sets boolNewLanguage so the next focus loss on the name box
' inserts a row. IsPicture records whether the current recipe already has a RecipePictures row,
' which decides whether picture actions update or add. m_PicturesDatabase, set when the language
' changes, decides whether pictures are looked up at all.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class frmRecipe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The name is proper-cased on every focus loss, for example "apple pie" becomes "Apple Pie". A
    ''' Recipe row is inserted only while boolNewLanguage is True. The row takes the language, an
    ''' author of "N/A", the country, the type and the type counter.
    ''' </summary>
    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        On Error Resume Next
        Dim strText As String

        strText = txtName.Text
        txtName.Text = StrConv(strText, VbStrConv.ProperCase)

        If boolNewLanguage = True Then
            ' An empty name beeps and keeps focus in the box, leaving boolNewLanguage True so the
            ' next focus loss tries the insert again.
            If Len(txtName.Text) = 0 Then
                Beep()
                txtName.Focus()
                Exit Sub
            End If


            ' A failed search can leave rsRecipe closed, so the whole table is reopened, sorted by
            ' name, before AddNew needs an open recordset.
            If rsRecipe.State = ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM Recipe ORDER BY Name"

                rsRecipe.Open(strSql, , _
                CursorTypeEnum.adOpenStatic, _
                LockTypeEnum.adLockPessimistic)

                rsRecipe.MoveFirst()
            End If

            With rsRecipe

                .AddNew()

                .Fields("RecipeLanguage").Value = cboLanguage.Text
                .Fields("Author").Value = "N/A"
                .Fields("RecipeCountry").Value = cboRecipeCountry_0.Text
                .Fields("RecipeType").Value = cboRecipeType_0.Text

                ' Under On Error Resume Next, a failed CLng skips only this assignment, and the
                ' insert carries on without the type counter.
                .Fields("RecipeTypeCounter").Value = CLng(lstTypeID_0.SelectedItem)
                .Update()

                ' After MoveLast, RecipeCounter is read from the row the cursor lands on and added
                ' to lstRecipeID. This keeps lstRecipeID index-aligned with the name just added to
                ' lstRecipes.
                .MoveLast()

                lstRecipes.Items.Add(txtName.Text)
                lstRecipeID.Items.Add(.Fields("RecipeCounter").Value)
                ' Selecting the new last item fires lstRecipes_SelectedIndexChanged, which saves
                ' the fields and loads this recipe through the normal path.
                lstRecipes.SelectedIndex = lstRecipes.Items.Count - 1
            End With
            cboRecipeCountry_1.Text = cboRecipeCountry_0.Text
            If Len(cboRecipeType_0.Text) <> 0 Then
                cboRecipeType_1.Text = cboRecipeType_0.Text
            End If
            If Len(cboRecipeCountry_0.Text) <> 0 Then
                cboRecipeCountry_1.Text = cboRecipeCountry_0.Text
            End If

            ' A new recipe starts with no picture row, so the next paste or load adds a
            ' RecipePictures row instead of updating one.
            IsPicture = False
            txtAuthor.Text = "N/A"
            txtAuthor.Focus()
            ' Clearing the flag means later focus losses only proper-case the name.
            boolNewLanguage = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a plain-text message from each label caption followed by tabs and its field value,
    ''' with blank lines between sections, and uses the recipe name as the subject. When the recipe
    ''' has a picture, it is saved as TempPicture.bmp in the application folder and that path
    ''' becomes the attachment. Any exception is shown in a message box and the e-mail form is not
    ''' shown.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEmail.Click
        Try
            With frmEmail
                .txtBody.Text = Label1.Text & vbTab & vbTab & cboRecipeCountry_1.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & Label4.Text & vbTab & txtName.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & Label2.Text & vbTab & vbTab & cboRecipeType_1.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & Label5.Text & vbTab & vbTab & txtAuthor.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & "Photograph by:" & vbTab & vbTab & txtPhotographer.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
                .txtBody.Text = .txtBody.Text & Label6.Text & vbTab
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & txtIngredients.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
                .txtBody.Text = .txtBody.Text & Label7.Text & vbTab & txtServes.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf

                .txtBody.Text = .txtBody.Text & Label9.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & txtPreparation.Text

                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf

                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
                .txtBody.Text = .txtBody.Text & Frame4.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & txtNotes.Text

                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
                .txtBody.Text = .txtBody.Text & Label3.Text & vbTab & vbTab & txtPrep.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & Label13.Text & vbTab & vbTab & txtCook.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & Label14.Text & vbTab & vbTab & txtSub.Text
                .txtBody.Text = .txtBody.Text & vbCrLf
                .txtBody.Text = .txtBody.Text & Label15.Text & vbTab & vbTab & txtDiff.Text

                .txtSubject.Text = txtName.Text

                ' rsMyRec must be open on a record, otherwise this line throws into the Catch. A
                ' blank stored address leaves the From box as it was.
                If rsMyRec.Fields("E-MailAdress").Value <> "" Then
                    .txtFrom.Text = rsMyRec.Fields("E-MailAdress").Value
                End If

                If IsPicture = False Then
                    .txtAttachment.Text = ""
                Else
                    ' Each e-mail overwrites the same temporary file.
                    Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
                    .txtAttachment.Text = My.Application.Info.DirectoryPath & "\TempPicture.bmp"
                End If
                .Show()
            End With
        Catch eException As System.Exception
            MsgBox("Error: " & eException.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the edits of the recipe being left before the fields are cleared, then arms
    ''' txtName_LostFocus to insert the new row.
    ''' </summary>
    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
        UpdateRecipeFields()
        ClearRecipeFields()
        boolNewLanguage = True
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Switching language rebuilds every connection. For example, choosing "English" opens
    ''' Recipe_English.accdb under m_Path and RecipePictures_English.accdb in the application
    ''' folder, both with the password stored in rsMyRec. Errors are ignored up to the picture part,
    ''' so closing objects that are already closed does not stop the switch.
    ''' </summary>
    Private Sub cboLanguage_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLanguage.SelectedValueChanged
        On Error Resume Next

        UpdateRecipeFields()
        ClearRecipeFields()

        rsRecipe.Close()
        rsRecipeTypeLanguage.Close()
        rsRecipePictures.Close()
        m_ConRecipe.Close()
        m_ConRecipePic.Close()

        lstRecipes.Items.Clear()
        lstTypeID_0.Items.Clear()

        m_ConRecipe = Nothing
        m_ConRecipe = New ADODB.Connection

        m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & m_Path & "\" & "Recipe_" & cboLanguage.Text & ".accdb" & ";Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

        m_ConRecipe.ConnectionString = m_strConnect
        m_ConRecipe.Open()

        rsRecipe = Nothing
        rsRecipe = New ADODB.Recordset
        rsRecipe.Open("Recipe", m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

        rsRecipeTypeLanguage = Nothing
        rsRecipeTypeLanguage = New ADODB.Recordset
        rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

        ' Moving to the end and back means the whole recordset has been fetched before RecordCount
        ' is shown on btnStat.
        rsRecipe.MoveLast()
        rsRecipe.MoveFirst()

        btnStat.Text = rsRecipe.RecordCount

        m_strDatabaseLanguage = cboLanguage.Text

        SelectRecipeCountry()

        LoadRecipeType()

        cboRecipeType_0.SelectedIndex = 0

        ' This close of the picture connection is still under Resume Next, so it has no effect if
        ' the connection is already closed.
        m_ConRecipePic.Close()

        ' From here any error jumps to L0. A missing or unopenable picture database then disables
        ' all five picture buttons and sets m_PicturesDatabase to False, so picture lookups are
        ' skipped while the recipe database stays usable.
        On Error GoTo L0
        m_ConRecipePic = Nothing
        m_ConRecipePic = New ADODB.Connection

        m_strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Application.Info.DirectoryPath & "\" & "RecipePictures_" & cboLanguage.Text & ".accdb" & ";Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"

        m_ConRecipePic.ConnectionString = m_strConnect
        m_ConRecipePic.Open()

        rsRecipePictures = New ADODB.Recordset
        rsRecipePictures.Open("RecipePictures", m_ConRecipePic, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        m_PicturesDatabase = True
        btnNewPic.Enabled = True
        btnDeletePic.Enabled = True
        btnCopyPic.Enabled = True
        btnCutPic.Enabled = True
        btnPastePic.Enabled = True

        Exit Sub

L0:
        m_PicturesDatabase = False
        btnNewPic.Enabled = False
        btnDeletePic.Enabled = False
        btnCopyPic.Enabled = False
        btnCutPic.Enabled = False
        btnPastePic.Enabled = False
    End Sub

    Private Sub btnStat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStat.Click
        frmRecipeStatistic.Show()
    End Sub

    ''' <summary>
    ''' The clipboard is cleared first, so copying when there is no picture leaves it empty rather
    ''' than holding older content.
    ''' </summary>
    Private Sub btnCopyPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCopyPic.Click
        My.Computer.Clipboard.Clear()
        If Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Picture1.Image)
    End Sub

    ''' <summary>
    ''' A pasted image is written to TempPicture.bmp and reloaded as a Bitmap. It is then encoded
    ''' into a memory stream in that bitmap's own format to get the bytes that are stored. The
    ''' clipboard is cleared and the temporary file deleted afterwards, and under Resume Next a
    ''' failed delete is ignored.
    ''' </summary>
    Private Sub btnPastePic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPastePic.Click
        Dim Ms As New System.IO.MemoryStream
        Dim FirstByte() As Byte

        On Error Resume Next

        If Not My.Computer.Clipboard.GetImage() Is Nothing Then

            Picture1.Image = My.Computer.Clipboard.GetImage
            Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))

            curPicture = New System.Drawing.Bitmap(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
            curPicture.Save(Ms, curPicture.RawFormat)

            FirstByte = Ms.ToArray()

            ' When a picture row already exists, the byte array goes into its Picture field as one
            ' chunk. Otherwise a new row is added, keyed by the current recipe's RecipeCounter.
            If IsPicture = True Then

                With rsRecipePictures
                    .Fields("Picture").AppendChunk(FirstByte)
                    .Update()
                End With
            Else
                With rsRecipePictures
                    .AddNew()
                    .Fields("RecipeCounter").Value = CLng(rsRecipe.Fields("RecipeCounter").Value)
                    .Fields("Picture").AppendChunk(FirstByte)
                    .Update()
                End With
                IsPicture = True
            End If
            StretchSourcePictureFromPicture(curPicture, Picture1)
        Else
            MsgBox("The Clipbord does not contain any valid image!")
        End If

        curPicture = Nothing
        My.Computer.Clipboard.Clear()
        Kill(My.Application.Info.DirectoryPath & "\TempPicture.bmp")
    End Sub

    ''' <summary>
    ''' With recipes listed, the print form gets the recipe ID from txtCounter, and the picture if
    ''' there is one, which is also saved as TempPicture.bmp under m_Path. With an empty list, the
    ''' form gets ID 0, Option1_6 and Option1_7 are disabled and the picture is unchecked. When
    ''' UseWord is False, Option2_0 is chosen and Option2_2 is disabled.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        On Error Resume Next

        If lstRecipes.Items.Count > 0 Then
            With frmPrintRecipe
                ' If txtCounter is empty, CLng fails and Resume Next skips this line, leaving the
                ' print form's previous ID in place.
                .txtRecipeID.Text = CLng(txtCounter.Text)
                If IsPicture = True Then
                    .Picture1.Image = Picture1.Image
                    curPicture = New System.Drawing.Bitmap(Picture1.Image)
                    curPicture.Save(IO.Path.Combine(m_Path, "TempPicture.bmp"))
                    frmPrintRecipe.CheckPicture.Checked = True
                Else
                    frmPrintRecipe.CheckPicture.Checked = False
                End If
                .Show()
            End With
        Else
            With frmPrintRecipe

                .txtRecipeID.Text = 0
                .Option1_6.CheckState = System.Windows.Forms.CheckState.Unchecked
                .Option1_6.Enabled = False
                .Option1_7.Enabled = False

                .CheckPicture.Checked = False

                If rsMyRec.Fields("UseWord").Value Then
                    .Option2_2.Checked = True
                Else
                    .Option2_0.Checked = True

                    .Option2_2.Checked = False
                    .Option2_2.Enabled = False
                End If
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' intNo is 0 after RadioButton1 changes and 1 after RadioButton2 changes, and it is passed to
    ''' FindKeyword as the search mode. The search frame is hidden whether or not a search ran.
    ''' </summary>
    Private Sub btnFindKeyword_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFindKeyword.Click
        If Len(txtSearch.Text) <> 0 Then
            FindKeyword(intNo, txtSearch.Text)
        Else
            FrameSearch.Visible = False
        End If
        FrameSearch.Visible = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioButton1.CheckedChanged
        intNo = 0
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RadioButton2.CheckedChanged
        intNo = 1
    End Sub

    ''' <summary>
    ''' Looks for a dot one to four characters from the end and returns the text after it, without
    ''' the dot. For "a.bmp", the last two and three characters hold no dot, but the last four,
    ''' ".bmp", do, so "bmp" is returned. "photo.jpeg" returns "jpeg" on the fifth test. With no dot
    ''' in the last five characters, the result is "Unknown".
    ''' </summary>
    Private Function GetFileExtension(ByVal Filename As String) As Object
        On Error Resume Next
        Dim s As String

        s = VB.Right(Filename, 2)
        If VB.Left(s, 1) = "." Then
            GetFileExtension = VB.Right(Filename, 1)
            Exit Function
        End If

        s = VB.Right(Filename, 3)
        If VB.Left(s, 1) = "." Then
            GetFileExtension = VB.Right(Filename, 2)
            Exit Function
        End If

        s = VB.Right(Filename, 4)
        If VB.Left(s, 1) = "." Then
            GetFileExtension = VB.Right(Filename, 3)
            Exit Function
        End If

        s = VB.Right(Filename, 5)
        If VB.Left(s, 1) = "." Then
            GetFileExtension = VB.Right(Filename, 4)
            Exit Function
        End If
        GetFileExtension = "Unknown"
    End Function

    ''' <summary>
    ''' The chosen file is shown as a Bitmap, but the stored bytes are read straight from the file
    ''' through an ADODB.Stream, so the original file format is kept rather than re-encoded. If the
    ''' dialog returns no file name, nothing is changed.
    ''' </summary>
    Private Sub btnNewPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewPic.Click
        On Error Resume Next

        With Cmd1
            .FileName = ""
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
            .FilterIndex = 1
            .ShowDialog()

            If Len(.FileName) = 0 Then Exit Sub

            curPicture = New System.Drawing.Bitmap(.FileName)
            Picture1.Image = curPicture
            StretchSourcePictureFromPicture(curPicture, Picture1)

            m_myStm = New ADODB.Stream

            With m_myStm
                .Type = StreamTypeEnum.adTypeBinary
                .Open()
                .LoadFromFile(Cmd1.FileName)
            End With
            ' SearchForPicture decides the write. When it returns False, a new RecipePictures row
            ' is added for the current recipe. Otherwise the row it found gets the new bytes.
            If SearchForPicture() = False Then

                ' The pictures table is reopened on m_ConRecipePic if an earlier step left it
                ' closed.
                If rsRecipePictures.State = ObjectStateEnum.adStateClosed Then
                    rsRecipePictures.Open("RecipePictures", m_ConRecipePic, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                End If

                With rsRecipePictures
                    .AddNew()
                    .Fields("RecipeCounter").Value = CLng(rsRecipe.Fields("RecipeCounter").Value)
                    .Fields("Picture").Value = m_myStm.Read
                    .Update()
                End With
                m_myStm.Close()
                IsPicture = True
            Else
                With rsRecipePictures
                    .Fields("Picture").Value = m_myStm.Read
                    .Update()
                End With
                m_myStm.Close()
                IsPicture = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' The image moves to the clipboard and the Picture field of the current row is overwritten
    ''' with an empty value. IsPicture stays True, so the row is kept and a later paste updates it.
    ''' </summary>
    Private Sub btnCutPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCutPic.Click
        If IsPicture = True Then
            My.Computer.Clipboard.SetImage(Picture1.Image)
            Picture1.Image = Nothing

            With rsRecipePictures
                .Fields("Picture").Value = ""
                .Update()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reopens rsRecipe on one recipe and fills the list from it. For lngID 42 the query ends with
    ''' CLng(RecipeCounter) ="42". It returns True only when every step succeeds, and the default
    ''' False when anything throws.
    ''' </summary>
    Private Function ShowIngredients(ByVal lngID As Long) As Boolean
        Try
            If rsRecipe.State <> ObjectStateEnum.adStateClosed Then rsRecipe.Close()

            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
            strSql = strSql & Chr(34) & lngID & Chr(34)

            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsRecipe.MoveFirst()
            LoadlstRecipes()
            lstRecipes.SelectedIndex = 0
            ShowIngredients = True
        Catch
            Err.Clear()
        End Try
    End Function

    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim i As Object
        Dim strMessage As String
        Dim strTitle As String
        Dim intResponse As Object
        ' A question box appears with No as the default button.
        i = vbDefaultButton2 + vbQuestion + vbYesNo
        strTitle = "DELETE RECORD"
        strMessage = "Do you really want to delete this Recipe ?"
        intResponse = MsgBox(strMessage, i, strTitle)
        If intResponse = vbYes Then

            ' Deletes the current rsRecipe row, and the current RecipePictures row when IsPicture
            ' is True. Both recordsets must already be positioned on that recipe. The list is then
            ' reloaded by type and its first item selected.
            rsRecipe.Delete()
            If IsPicture = True Then rsRecipePictures.Delete()

            SelectRecipeType()
            LoadlstRecipes()
            lstRecipes.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Finds recipes whose trimmed author matches exactly. Double quotes are doubled so the text
    ''' stays inside the SQL literal, so Al "Chef" becomes "Al ""Chef""". With no match, MoveFirst
    ''' throws before the lists are cleared, so the list keeps its previous content.
    ''' </summary>
    Private Sub btnSearchAuthor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearchAuthor.Click
        If Len(txtAuthor.Text) = 0 Then Exit Sub

        Try
            If rsRecipe.State <> ObjectStateEnum.adStateClosed Then rsRecipe.Close()

            strSql = "SELECT * FROM Recipe WHERE Trim(Author) ="
            strSql = strSql & Chr(34) & Replace(Trim(txtAuthor.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)

            strSql = strSql & " ORDER BY Name"

            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsRecipe.MoveFirst()


            lstRecipes.Items.Clear()
            lstRecipeID.Items.Clear()

            LoadlstRecipes()
            lstRecipes.SelectedIndex = 0

        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMenu.Click
        frmAddToMenu.Show()
    End Sub

    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmRecipe"
            .Show()
        End With
    End Sub

    Private Sub btnFavourite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFavourite.Click
        FrameFavourites.Visible = True
    End Sub

    ''' <summary>
    ''' The boxes are tested in order 1, 2, 3 and only the first checked one runs, leaving the frame
    ''' open. Only when none is checked is the frame hidden. A query that returns False does not
    ''' reload the list.
    ''' </summary>
    Private Sub cmdShowSelection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowSelection.Click
        On Error Resume Next

        If chkFavo1.Checked = True Then
            If SelectAllFavourites = True Then
                LoadlstRecipes()
                lstRecipes.SelectedIndex = 0
            End If
            Exit Sub
        End If
        If chkFavo2.Checked = True Then
            If SelectTypeFavourites = True Then
                LoadlstRecipes()
                lstRecipes.SelectedIndex = 0
            End If
            Exit Sub
        End If
        If chkFavo3.Checked = True Then
            If SelectCountryFavourites = True Then
                LoadlstRecipes()
                lstRecipes.SelectedIndex = 0
            End If
            Exit Sub
        End If
        FrameFavourites.Visible = False
    End Sub

    ''' <summary>
    ''' Returns False when no recipe is marked favourite, because MoveFirst on an empty recordset
    ''' raises an error that the Catch turns into False.
    ''' </summary>
    Private Function SelectAllFavourites() As Boolean
        Try
            If rsRecipe.State <> ObjectStateEnum.adStateClosed Then
                rsRecipe.Close()
            End If

            strSql = "SELECT * FROM Recipe WHERE CBool(FavoriteDish) = True"
            strSql = strSql & " ORDER BY Name"

            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsRecipe.MoveFirst()

            Return True

        Catch
            Err.Clear()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds a type filter from the selected lstTypeID_0 item. For the item 3, the query gets AND
    ''' CLng(RecipeTypeCounter) ="3".
    ''' </summary>
    Private Function SelectTypeFavourites() As Boolean
        Try
            If rsRecipe.State <> ObjectStateEnum.adStateClosed Then rsRecipe.Close()

            strSql = "SELECT * FROM Recipe WHERE CBool(FavoriteDish) = True"

            strSql = strSql & " AND CLng(RecipeTypeCounter) ="
            strSql = strSql & Chr(34) & CLng(lstTypeID_0.SelectedItem) & Chr(34)

            strSql = strSql & " ORDER BY Name"

            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsRecipe.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Filters favourites by the trimmed country text, with double quotes doubled as in
    ''' btnSearchAuthor_Click.
    ''' </summary>
    Private Function SelectCountryFavourites() As Boolean
        Try
            If rsRecipe.State <> ObjectStateEnum.adStateClosed Then rsRecipe.Close()

            strSql = "SELECT * FROM Recipe WHERE CBool(FavoriteDish) = True"

            strSql = strSql & " AND Trim(RecipeCountry) ="

            strSql = strSql & Chr(34) & Replace(Trim(cboRecipeCountry_0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)

            strSql = strSql & " ORDER BY Name"

            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the recipe being left, clears the fields, then positions on the new one through
    ''' SelectRecipe. A picture is looked up only when the picture database opened. A picture row
    ''' with a null field still sets IsPicture True, because the row exists. When the picture
    ''' database is absent, this handler leaves IsPicture as it was.
    ''' </summary>
    Private Sub lstRecipes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstRecipes.SelectedIndexChanged
        On Error Resume Next

        UpdateRecipeFields()
        ClearRecipeFields()

        ' lstRecipeID holds RecipeCounter values at the same indexes as the names, so matching the
        ' index keeps the two lists on the same recipe.
        lstRecipeID.SelectedIndex = lstRecipes.SelectedIndex

        If SelectRecipe() = True Then

            ShowRecipeFields()

            If m_PicturesDatabase = True Then
                If SearchForPicture() = True Then

                    If IsDBNull(rsRecipePictures.Fields("Picture").Value) = False Then

                        Dim FirstByte() As Byte
                        FirstByte = rsRecipePictures.Fields("Picture").Value
                        Dim Ms As New System.IO.MemoryStream(FirstByte)
                        ' The image decoded from the stream is copied into a new Bitmap, so the
                        ' displayed picture no longer depends on Ms, which an image loaded with
                        ' FromStream needs kept open.
                        curPicture = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(Ms))
                        Picture1.Image = curPicture

                        StretchSourcePictureFromPicture(curPicture, Picture1)
                    End If
                    IsPicture = True
                Else
                    Picture1.Image = Nothing
                    IsPicture = False
                End If
            End If

            ' Only this form-level reference is dropped, and Picture1 keeps its own reference to
            ' the image.
            curPicture = Nothing
        Else
            ClearRecipeFields()
        End If
    End Sub

End Class
