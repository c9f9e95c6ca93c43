''' <summary>
''' A confirmation dialog that either saves a pending recipe or discards it, depending on whether
''' the caller stored 1 or 2 in txtForm. On load it opens the recipe, picture and caption tables,
''' then applies captions from the row matching the current language. btnWriteOver appends the
''' recipe row and, on the import path, a linked picture row. It then blanks the calling form's
''' inputs. btnContinue only blanks those inputs. Closing the form closes all three recordsets.
''' Every handler runs under On Error Resume Next, so a failing step is skipped rather than stopping
''' the handler.
''' </summary>
Public Class frmRecipeControl
    Private strPath As String
    Private lngWidth As Long
    ''' <summary>
    ''' Image width and height, filled while the picture file is open and copied into the picture
    ''' row afterwards.
    ''' </summary>
    Private lngHeight As Long
    Private strType As String
    Private rsRecipe As ADODB.Recordset
    Private rsRecipePictures As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Walks rsLanguage from the first row and applies captions from the first row whose Language
    ''' equals the current file extension. If no row matches, the designer captions remain.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()

            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    btnWriteOver.Text = .Fields("btnWriteOver").Value
                    btnContinue.Text = .Fields("btnContinue").Value
                    ' Stops at the match; otherwise the loop would keep advancing past it to EOF.
                    Exit Do
                Else
                    .MoveNext()
                End If
            Loop
        End With

    End Sub
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        On Error Resume Next
        ' The value 2 marks the HTML-import caller and any other value the mail-insert caller;
        ' both branches only clear that form's inputs, so nothing is saved.
        If txtForm.Text = 2 Then
            With frmImportHTML
                .txtName.Text = ""
                .txtAuthor.Text = ""
                .txtIngredients.Text = ""
                .txtInstruction.Text = ""
                .txtServes.Text = ""
                .txtNote.Text = ""
                .txtPicturePath.Text = ""
            End With
        Else
            With frmInsertMail
                .txtName.Text = ""
                .txtAuthor.Text = ""
                .txtServes.Text = 0
                .txtIngredients.Text = ""
                .txtInstruction.Text = ""
                .txtNote.Text = ""
            End With
        End If
        Me.Close()
    End Sub

    Private Sub btnWriteOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteOver.Click
        On Error Resume Next
        ' Reopens the table if it is closed, so AddNew has an open recordset to work on.
        If rsRecipe.State = ADODB.ObjectStateEnum.adStateClosed Then
            rsRecipe.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        End If
        ' On the import path, the saved fields come from the hidden "New" boxes.
        If txtForm.Text = 2 Then
            Dim strPath As String
            With rsRecipe
                .AddNew()
                .Fields("RecipeLanguage").Value = m_FileExt
                .Fields("RecipeCountry").Value = Trim(Me.txtNewCountry.Text)
                .Fields("RecipeType").Value = Me.txtNewType.Text
                .Fields("RecipeTypeCounter").Value = Me.txtNewTypeID.Text
                .Fields("Name").Value = txtNewName.Text
                .Fields("Author").Value = txtNewAuthor.Text
                .Fields("Ingredients").Value = txtNewIngredients.Text
                .Fields("Instructions").Value = txtNewInstructions.Text
                .Fields("Serves").Value = txtNewServes.Text
                .Fields("Notes").Value = txtNewNotes.Text
                ' Clears any error left by earlier steps, so the check below reflects only the
                ' Update call.
                Err.Clear()
                .Update()
                If Err.Number <> 0 Then
                    MsgBox(Err.Description, MsgBoxStyle.Exclamation)
                    ' Drops the pending new row and leaves without closing, so the user still sees
                    ' the dialog after the message.
                    .CancelUpdate()
                    Exit Sub
                End If
                ' Moves to the last row so the RecipeCounter read for the picture row comes from
                ' this table's final record.
                .MoveLast()
            End With
            ' A non-zero length counts as True, so the picture steps run only when a path was
            ' entered.
            If Len(txtPicturePath.Text) Then
                strPath = txtPicturePath.Text
                ' Opens the image only to read its size and format, then disposes it to release
                ' the file before the stream loads the same path.
                With System.Drawing.Image.FromFile(strPath)
                    lngWidth = .Width
                    lngHeight = .Height
                    strType = New System.Drawing.ImageFormatConverter().ConvertToString(.RawFormat)
                    .Dispose()
                End With
                m_myStm = New ADODB.Stream
                ' Binary mode makes Read return the raw file bytes for the Picture field.
                m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                m_myStm.Open()
                m_myStm.LoadFromFile(strPath)
                If rsRecipePictures.State = ADODB.ObjectStateEnum.adStateClosed Then
                    rsRecipePictures.Open("RecipePictures", m_ConRecipePic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                End If
                With rsRecipePictures
                    .AddNew()
                    ' Links the picture to the recipe through the counter of the current rsRecipe
                    ' row.
                    .Fields("RecipeCounter").Value = CLng(rsRecipe.Fields("RecipeCounter").Value)
                    .Fields("Size").Value = FileLen(strPath)
                    .Fields("Width").Value = lngWidth
                    .Fields("Height").Value = lngHeight
                    .Fields("Type").Value = strType
                    .Fields("Picture").Value = m_myStm.Read(ADODB.StreamReadEnum.adReadAll)
                    .Update()
                End With
                m_myStm.Close()
            End If

            With frmImportHTML
                .txtName.Text = ""
                .txtAuthor.Text = ""
                .txtIngredients.Text = ""
                .txtInstruction.Text = ""
                .txtServes.Text = ""
                .txtNote.Text = ""
                .txtPicturePath.Text = ""
            End With

        Else
            ' The mail path reads its values directly from frmInsertMail. If txtForm holds neither
            ' 1 nor 2, nothing is written and the form simply closes.
            If txtForm.Text = 1 Then
                With rsRecipe
                    .AddNew()
                    .Fields("RecipeLanguage").Value = Trim(frmRecipe.cboLanguage.Text)
                    .Fields("RecipeCountry").Value = frmInsertMail.cboCountry.Text
                    .Fields("RecipeType").Value = frmInsertMail.cboType.Text
                    ' The type counter is the item at lstType's selected index, converted to Long.
                    .Fields("RecipeTypeCounter").Value = CLng(frmInsertMail.lstType.Items(frmInsertMail.lstType.SelectedIndex))
                    .Fields("Name").Value = frmInsertMail.txtName.Text
                    If Len(frmInsertMail.txtAuthor.Text) Then
                        .Fields("Author").Value = frmInsertMail.txtAuthor.Text
                    Else
                        ' An empty author is stored as "N/A".
                        .Fields("Author").Value = "N/A"
                    End If
                    .Fields("Ingredients").Value = frmInsertMail.txtIngredients.Text
                    .Fields("Instructions").Value = frmInsertMail.txtInstruction.Text
                    .Fields("Serves").Value = CInt(frmInsertMail.txtServes.Text)
                    ' Notes is assigned only when text was entered, so an empty note leaves the
                    ' field at its default.
                    If Len(frmInsertMail.txtNote.Text) Then
                        .Fields("Notes").Value = frmInsertMail.txtNote.Text
                    End If
                    Err.Clear()
                    .Update()
                    If Err.Number <> 0 Then
                        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
                        .CancelUpdate()
                        Exit Sub
                    End If
                End With

                With frmInsertMail
                    .txtName.Text = ""
                    .txtIngredients.Text = ""
                    .txtInstruction.Text = ""
                    .txtServes.Text = ""
                    .txtNote.Text = ""
                End With
            End If
        End If
        Me.Close()
    End Sub

    Private Sub frmRecipeControl_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Keeps closing the remaining recordsets even if one is already closed or was never
        ' opened.
        On Error Resume Next
        rsRecipe.Close()
        rsRecipePictures.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmRecipeControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        ' The recordsets are opened here, before ReadText runs, because ReadText reads rsLanguage
        ' and needs it open.
        rsRecipe = New ADODB.Recordset
        rsRecipe.Open("Recipe", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsRecipePictures = New ADODB.Recordset
        rsRecipePictures.Open("RecipePictures", m_ConRecipePic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        rsLanguage = New ADODB.Recordset
        rsLanguage.Open("frmRecipeControl", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        ReadText()

    End Sub

End Class
