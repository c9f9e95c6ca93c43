Public Class frmImportHTML
    Private strSql As String
    Private strRecipeFile As String
    Private strExt As String
    Private lngPosition As Long
    Private strDum As String
    Private lngRecipes As Long
    Private lngRecipeNo As Long
    Private strPath As String
    Private lngWidth As Long
    Private lngHeight As Long
    Private strType As String
    Private rsRecipe As ADODB.Recordset
    Private rsRecipePictures As ADODB.Recordset
    Private rsRecipeTypeLanguage As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset
    Private rsMyRec As ADODB.Recordset
    Private rsCountry As ADODB.Recordset

    ''' <summary>
    ''' Returns the text after the last dot when that dot is one to five characters from the end, so
    ''' the result is one to four characters long. The shortest match is tested first. For example,
    ''' "photo.jpeg" fails the 2-, 3- and 4-character tests, then Right(...,5) gives ".jpeg" and the
    ''' result is "jpeg". "a.b.cd" returns "cd". A name with no dot in its last five characters
    ''' returns "Unknown".
    ''' </summary>
    Private Function GetFileExtension(ByVal Filename As String)
        'Find extension
        Dim strExt As String

        On Error Resume Next
        'Will find extension with 1 - 4 positions,
        'Four possible lengths

        strExt = Microsoft.VisualBasic.Right(Filename, 2)
        If Microsoft.VisualBasic.Left(strExt, 1) = "." Then
            GetFileExtension = Microsoft.VisualBasic.Right(Filename, 1)
            Exit Function
        End If

        strExt = Microsoft.VisualBasic.Right(Filename, 3)
        If Microsoft.VisualBasic.Left(strExt, 1) = "." Then
            GetFileExtension = Microsoft.VisualBasic.Right(Filename, 2)
            Exit Function
        End If

        strExt = Microsoft.VisualBasic.Right(Filename, 4)
        If Microsoft.VisualBasic.Left(strExt, 1) = "." Then
            GetFileExtension = Microsoft.VisualBasic.Right(Filename, 3)
            Exit Function
        End If

        strExt = Microsoft.VisualBasic.Right(Filename, 5)
        If Microsoft.VisualBasic.Left(strExt, 1) = "." Then
            GetFileExtension = Microsoft.VisualBasic.Right(Filename, 4)
            Exit Function
        End If

        GetFileExtension = "Unknown"

    End Function

    ''' <summary>
    ''' Returns True when a recipe with the same trimmed name and country exists, and leaves
    ''' rsRecipe positioned on that row for cmdSave_Click to read. MoveFirst raises an error on an
    ''' empty result, so "no match" arrives through the Catch and returns False.
    ''' </summary>
    Private Function ControlRecipeName() As Boolean
        'See if Recipe name already exists

        Try
            ' rsRecipe is reused for this query. The Open below passes no connection, so it relies
            ' on the connection already assigned to rsRecipe when the form loaded.
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE Trim(Name) ="
            ' Embedded double quotes are doubled so the value stays inside the double-quoted SQL
            ' literal. For example, Mom"s becomes "Mom""s".
            strSql = strSql & """" & Replace(Trim(txtName.Text), """", """""") & """"
            strSql = strSql & " AND Trim(RecipeCountry) ="
            strSql = strSql & """" & Replace(Trim(cboCountry.Text), """", """""") & """"
            ' 3 and 2 are the ADO values adOpenStatic and adLockPessimistic, the same pair spelled
            ' out by name where the picture table is opened.
            rsRecipe.Open(strSql, , 3, 2)
            rsRecipe.MoveFirst()

            'Name and Type Found
            ControlRecipeName = True

        Catch
            ControlRecipeName = False
            Err.Clear()
        End Try

    End Function

    ''' <summary>
    ''' Scans the language recordset for the row whose Language equals m_FileExt and copies its
    ''' captions onto the form. Because errors are skipped, a missing column leaves that caption
    ''' unchanged. MakeNewRecordset is reached only when the loop hits EOF without a match, which
    ''' includes an empty table.
    ''' </summary>
    Private Sub ReadText()
        'Read language-table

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
                    Frame1.Text = .Fields("Frame1").Value
                    cmdSave.Text = .Fields("btnSave").Value
                    .Update()
                    Exit Sub
                Else
                    .MoveNext()
                End If
            Loop
        End With

        'Language not found in database, use English
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so captions and both drop-down lists are
    ''' rebuilt on every activation, not just once.
    ''' </summary>
    Private Sub frmImportHTML_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Load names in Recipe Types and Country

        On Error Resume Next

        ReadText()
        LoadCountry()
        LoadRecipeType()

    End Sub

    ''' <summary>
    ''' Fills cboType with names and lstType with the matching TypeCounter values in the same order.
    ''' Index i in the combo therefore pairs with index i in the list, which
    ''' cboType_SelectedIndexChanged depends on. It returns False, leaving both lists empty, when
    ''' the query cannot be opened or returns no rows.
    ''' </summary>
    Private Function LoadRecipeType() As Boolean

        Dim bOpen As Boolean

        cboType.Items.Clear()
        lstType.Items.Clear()
        Try
            'Find the right record in File language
            bOpen = rsRecipeTypeLanguage.State
            If bOpen Then rsRecipeTypeLanguage.Close()

            strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
            rsRecipeTypeLanguage.Open(strSql, m_ConRecipe, 3, 2)
            rsRecipeTypeLanguage.MoveFirst()

            LoadRecipeType = True

        Catch
            Err.Clear()
            LoadRecipeType = False
            Exit Function

        End Try

        With rsRecipeTypeLanguage
            Do While Not .EOF
                cboType.Items.Add(.Fields("TypeName").Value)
                lstType.Items.Add(CLng(.Fields("TypeCounter").Value))
                .MoveNext()
            Loop
        End With

    End Function

    ''' <summary>
    ''' Rebuilds the country list from a sorted query. This replaces the unsorted Country table that
    ''' Load opened on this recordset.
    ''' </summary>
    Private Sub LoadCountry()
        'Load Countrys from db

        On Error Resume Next

        cboCountry.Items.Clear()
        If rsCountry.State Then rsCountry.Close()

        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , 3, 2)

        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        frmHelp.Label1.Text = "frmImportHTML"
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Validates country, type and type ID, then either hands the entry to frmRecipeControl when a
    ''' duplicate exists, or inserts a new Recipe row plus an optional picture row and clears the
    ''' entry fields.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'Save new recipe

        On Error Resume Next

        If Len(cboCountry.Text) = 0 Then
            cboCountry.Focus()
            Exit Sub
        End If

        If Len(cboType.Text) = 0 Then
            cboType.Focus()
            Exit Sub
        End If

        ' A type ID of 0 is what cboType_SelectedIndexChanged produces when no type is selected,
        ' so it is treated the same as an empty type.
        If CLng(txtTypeID.Text) = 0 Then
            cboType.Focus()
            Exit Sub
        End If

        ' When a duplicate exists, the existing row's values and the new values are sent side by
        ' side to frmRecipeControl, and nothing is saved here.
        If ControlRecipeName() Then
            'Send control-information
            With frmRecipeControl
                .txtForm.Text = CStr(2)
                .txtName.Text = rsRecipe.Fields("Name").Value & ""
                .txtIngredients.Text = rsRecipe.Fields("Ingredients").Value & ""
                .txtCountry.Text = rsRecipe.Fields("RecipeCountry").Value & ""
                .txtType.Text = rsRecipe.Fields("RecipeType").Value & ""
                .txtAuthor.Text = rsRecipe.Fields("Author").Value & ""
                .txtServes.Text = rsRecipe.Fields("Serves").Value
                .txtInstructions.Text = rsRecipe.Fields("Instructions").Value & ""
                .txtNotes.Text = rsRecipe.Fields("Notes").Value & ""
                .txtNewName.Text = txtName.Text
                .txtNewCountry.Text = cboCountry.Text
                .txtNewType.Text = cboType.Text
                .txtNewTypeID.Text = CLng(txtTypeID.Text)
                .txtNewIngredients.Text = txtIngredients.Text
                .txtNewAuthor.Text = txtAuthor.Text
                .txtNewInstructions.Text = txtInstruction.Text
                .txtNewServes.Text = txtServes.Text
                .txtNewNotes.Text = txtNote.Text
                .txtPicturePath.Text = txtPicturePath.Text
                .Show()
            End With
            Exit Sub
        End If

        'No duplicate, save to db
        With rsRecipe
            ' If ControlRecipeName opened the query but found no rows, rsRecipe is still open on
            ' that query, so the new row is added through it. The whole table is opened only when
            ' the recordset is closed.
            If .State = 0 Then .Open("Recipe", m_ConRecipe, 3, 2)
            .AddNew()
            .Fields("RecipeLanguage").Value = m_strDatabaseLanguage
            .Fields("RecipeCountry").Value = Trim(cboCountry.Text)
            .Fields("RecipeType").Value = Trim(cboType.Text)
            .Fields("RecipeTypeCounter").Value = CLng(txtTypeID.Text)
            .Fields("Name").Value = Trim(txtName.Text)

            ' Any non-empty author is stored trimmed, and an empty or blank one becomes "N/A".
            If Len(Trim(txtAuthor.Text)) Then
                .Fields("Author").Value = Trim(txtAuthor.Text)
            Else
                .Fields("Author").Value = "N/A"
            End If

            .Fields("Ingredients").Value = Trim(txtIngredients.Text)
            .Fields("Instructions").Value = Trim(txtInstruction.Text)
            ' Under Resume Next, a non-numeric Serves value raises an error that is skipped,
            ' leaving the field unassigned.
            .Fields("Serves").Value = CInt(txtServes.Text)
            .Fields("PreTime").Value = txtPrep.Text
            .Fields("CookTime").Value = txtCook.Text
            .Fields("SubTime").Value = txtSub.Text

            If Len(txtNote.Text) Then .Fields("Notes").Value = Trim(txtNote.Text)

            ' Earlier skipped errors, such as a failed CInt, are cleared so that the check below
            ' reflects only the Update. On failure the pending row is cancelled and the method
            ' exits before the picture is saved or the form is cleared, so the user's input stays
            ' visible.
            Err.Clear()
            .Update()
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Information, "")
                .CancelUpdate()
                Exit Sub
            End If
        End With

        'Save picture
        If Len(txtPicturePath.Text) Then
            ' The picture file is loaded whole as binary into the shared stream. Its bytes are
            ' written into the Picture field of a new RecipePictures row.
            m_myStm = New ADODB.Stream
            m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
            m_myStm.Open()
            m_myStm.LoadFromFile(txtPicturePath.Text)

            'Select blob record from Recipe
            If rsRecipePictures.State = 0 Then _
                rsRecipePictures.Open("RecipePictures", m_ConRecipePic, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            With rsRecipePictures
                .AddNew()
                ' After Update the recipe recordset is still on the new row, so its RecipeCounter
                ' is the key that links the picture to the recipe just saved.
                .Fields("RecipeCounter").Value = CLng(rsRecipe.Fields("RecipeCounter").Value)
                .Fields("Picture").Value = m_myStm.Read()
                .Update()
            End With
            m_myStm.Close()
        End If

        'Clear form
        txtName.Text = ""
        ' Only the per-recipe fields are reset. Country, type and the time fields keep their
        ' values, and Author and Serves return to their defaults of "N/A" and 1.
        txtAuthor.Text = "N/A"
        txtIngredients.Text = ""
        txtInstruction.Text = ""
        txtServes.Text = 1
        txtNote.Text = ""
        txtPicturePath.Text = ""

    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        'Read recipeTypeCounter

        'Syncronoze with ListBox
        lstType.SelectedIndex = cboType.SelectedIndex
        ' If the combo has no selection, the index is -1, SelectedItem is Nothing and CLng gives
        ' 0, which cmdSave_Click rejects.
        txtTypeID.Text = CLng(lstType.SelectedItem)

    End Sub

    Private Sub cmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnect.Click
        WebBrowser1.Navigate(Trim(htmlPath.Text))
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click

        ' FileName is reset before the dialog opens, so cancelling leaves it empty and the
        ' previous picture path is kept. Only the path is stored here; the file itself is read at
        ' save time.
        Try
            With CMD1
                .FileName = ""
                .Title = "Load Picture from disk"
                .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
                .FilterIndex = 1
                .ShowDialog()
                If Len(.FileName) Then txtPicturePath.Text = .FileName
            End With

        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Errors are skipped so that a recordset that was never opened does not stop the others from
    ''' closing.
    ''' </summary>
    Private Sub frmImportHTML_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Close file and stream

        On Error Resume Next

        rsRecipe.Close()
        rsRecipePictures.Close()
        rsRecipeTypeLanguage.Close()
        rsMyRec.Close()
        rsCountry.Close()
        rsLanguage.Close()

    End Sub

    ''' <summary>
    ''' Opens every recordset the form uses on the module-level connections. If any open fails, the
    ''' message is shown and the form closes. Activated later reopens Country and RecipeTypeLanguage
    ''' with ordered queries.
    ''' </summary>
    Private Sub frmImportHTML_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, 3, 2)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, 3, 2)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmImportHTML", m_ConLanguage, 3, 2)

            rsRecipe = New ADODB.Recordset
            rsRecipe.Open("Recipe", m_ConRecipe, 3, 2)

            rsRecipePictures = New ADODB.Recordset
            rsRecipePictures.Open("RecipePictures", m_ConRecipePic, 3, 2)

            rsRecipeTypeLanguage = New ADODB.Recordset
            rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, 3, 2)

        Catch ex As Exception

            ' Display error message
            MsgBox(ex.Message, MsgBoxStyle.Information, "")

            Err.Clear()
            Close()

        End Try
    End Sub

    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        'Convert name to proper case

        On Error Resume Next

        ' For example, "apple pie" becomes "Apple Pie". This happens before the duplicate check
        ' compares names.
        txtName.Text = StrConv(txtName.Text, VbStrConv.ProperCase)
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Try
            With CMD1
                .FileName = ""
                .Title = "Load HTML-file from disk"
                .Filter = "HTML (*.html;*.mht;*.mhtml;*.mht)|*.html;*.mht;*.mhtml;*.mht"
                .FilterIndex = 1
                .ShowDialog()
                ' The chosen path only fills txtDiskPath. cmdConnectDisk_Click then loads it into
                ' the browser.
                If Len(.FileName) Then txtDiskPath.Text = .FileName
            End With

        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub cmdConnectDisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnectDisk.Click
        WebBrowser1.Navigate(Trim(txtDiskPath.Text))
    End Sub

End Class
