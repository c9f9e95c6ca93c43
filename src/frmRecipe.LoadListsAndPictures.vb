' Sets the form's captions from a language table, stores recipe pictures as binary data, and runs
' recipe queries by country, type, keyword or id. Each query closes and reopens the shared
' rsRecipe with SQL built in the shared strSql, and LoadlstRecipes turns the result into two
' parallel lists: names in lstRecipes and RecipeCounter values at the same indexes in lstRecipeID.
' Form_Load must open rsLanguage and rsMyRec before ReadText and the country default read them.
' boolFirst, set at the end of Load, lets Activated switch the parent menus only once, and
' SelectRecipeAll does nothing while it is still True.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.IO
Partial Public Class frmRecipe
    Inherits System.Windows.Forms.Form
#Region "Move from text to labels"
    ''' <summary>
    ''' Walks every row of rsLanguage and copies captions from the first row whose Language equals
    ''' m_FileExt. Under Resume Next, a missing column or Null value leaves that control's caption
    ''' unchanged and the copying continues.
    ''' </summary>
    Public Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            While Not .EOF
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
                    Me.Label11.Text = .Fields("Label11").Value
                    Me.Label12.Text = .Fields("Label12").Value
                    Me.Label13.Text = .Fields("Label13").Value
                    Me.Label14.Text = .Fields("Label14").Value
                    Me.Label15.Text = .Fields("Label15").Value

                    Me.Frame1.Text = .Fields("Frame1").Value
                    Me.Frame2.Text = .Fields("Frame2").Value
                    Me.Frame3.Text = .Fields("Frame3").Value
                    Me.Frame4.Text = .Fields("Frame4").Value
                    Me.Frame5.Text = .Fields("Frame5").Value
                    Me.Frame6.Text = .Fields("Frame6").Value
                    Me.Frame7.Text = .Fields("Frame7").Value

                    Me.Check1.Text = .Fields("Check1").Value
                    Me.btnSearchCountry.Text = .Fields("btnSearchCountry").Value
                    Me.btnSearchType.Text = .Fields("btnSearchType").Value
                    Me.btnWine.Text = .Fields("btnWine").Value
                    Me.btnMenu.Text = .Fields("btnMenu").Value
                    Me.cmdShowSelection.Text = .Fields("cmdShowSelection").Value
                    Me.cmdCancel.Text = .Fields("cmdCancel").Value
                    Me.btnFavourite.Text = .Fields("btnFavourite").Value
                    Me.RadioButton1.Text = .Fields("RadioButton1").Value
                    Me.RadioButton2.Text = .Fields("RadioButton2").Value
                    Me.chkFavo1.Text = .Fields("chkFavo1").Value
                    Me.chkFavo2.Text = .Fields("chkFavo2").Value
                    Me.chkFavo3.Text = .Fields("chkFavo3").Value

                    ' Leaving here on the first match is what keeps the MakeNewRecordset call
                    ' below from running; that call is reached only when no row matched m_FileExt.
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub
#End Region
#Region "Picture"
    ''' <summary>
    ''' Returns True only if the current recipe has a row in RecipePictures, and leaves
    ''' rsRecipePictures positioned on it. For RecipeCounter 42 the query is WHERE
    ''' CLng(RecipeCounter)="42". On an empty result MoveFirst raises an error, so the Catch returns
    ''' False.
    ''' </summary>
    Private Function SearchForPicture() As Boolean
        Try
            ' State is nonzero while the recordset is open, so this closes it only when there is
            ' something to close.
            If rsRecipePictures.State Then rsRecipePictures.Close()
            strSql = "SELECT * FROM RecipePictures WHERE CLng(RecipeCounter)="
            strSql = strSql & """" & CLng(rsRecipe.Fields("RecipeCounter").Value) & """"
            rsRecipePictures.Open(strSql, m_ConRecipePic, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipePictures.MoveFirst()
            SearchForPicture = True
        Catch
            SearchForPicture = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Shows the chosen image, loads the same file as bytes into m_myStm, then either appends a new
    ''' RecipePictures row or overwrites the Picture field of the row rsRecipePictures is on. The
    ''' choice comes from the stored flag m_SearchForPicture, not from a fresh query.
    ''' </summary>
    Public Sub OpenDiskFile()
        On Error Resume Next
        With Cmd1
            .FileName = ""
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
            .FilterIndex = 1
            .ShowDialog()
            ' FileName was emptied before the dialog opened, so it is still empty here only when
            ' the user cancelled.
            If Len(.FileName) = 0 Then Exit Sub
            Picture1.Image = Image.FromFile(.FileName)
            m_myStm = New ADODB.Stream
            ' Binary, so Read returns the raw file bytes for the Picture field.
            m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
            m_myStm.Open()
            m_myStm.LoadFromFile(.FileName)
            If m_SearchForPicture = False Then
                ' A State of 0 means the recordset is closed, so the whole table is opened to give
                ' AddNew somewhere to append.
                If rsRecipePictures.State = 0 Then
                    rsRecipePictures.Open("RecipePictures", m_ConRecipePic, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                End If
                With rsRecipePictures
                    .AddNew()
                    .Fields("RecipeCounter").Value = CLng(rsRecipe.Fields("RecipeCounter").Value)
                    ' After LoadFromFile the stream position is 0, so Read with no count returns
                    ' the whole file.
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
    ''' Works like OpenDiskFile, with the clipboard as the source. The image is written to
    ''' Text_Picture.bmp in m_Path so the stream can load it as bytes, and SearchForPicture is
    ''' called again to decide between insert and overwrite.
    ''' </summary>
    Public Sub PastePicture()

        ' If the clipboard holds no image, GetImage returns Nothing and the Save call fails, so
        ' control jumps to the message below.
        On Error GoTo PicturePasteErr
        Picture1.Image = Clipboard.GetImage()
        Picture1.Image.Save(IO.Path.Combine(m_Path, "Text_Picture.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)

        m_myStm = New ADODB.Stream
        m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
        m_myStm.Open()
        m_myStm.LoadFromFile(m_Path & "\Text_Picture.bmp")

        If SearchForPicture() = False Then
            If rsRecipePictures.State = 0 Then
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
        Exit Sub
PicturePasteErr:
        Beep()
        MsgBox("Sorry, can not paste this picture !", MsgBoxStyle.Information, "Paste Picture")
        Err.Clear()
        Exit Sub
    End Sub
#End Region
#Region "Select Recipes"
    ''' <summary>
    ''' Loads every recipe whose trimmed RecipeCountry equals the country box text, ordered by Name.
    ''' "Italy" gives WHERE Trim(RecipeCountry) ="Italy" ORDER BY Name. If no recipe matches,
    ''' MoveFirst raises an error and the function returns False.
    ''' </summary>
    Private Function SelectRecipeCountry() As Boolean
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE Trim(RecipeCountry) ="
            ' Doubling each embedded quote keeps a country name that contains " inside the quoted
            ' SQL literal.
            strSql = strSql & """" & Replace(Trim(cboRecipeCountry_0.Text), """", """""") & """"
            strSql = strSql + " ORDER BY Name"
            ' No connection is passed, so the query runs on the connection rsRecipe already holds
            ' from an earlier open.
            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectRecipeCountry = True
        Catch
            Err.Clear()
            SelectRecipeCountry = False
            Exit Function
        End Try

    End Function
#End Region
#Region "Load Recipe Types"
    ''' <summary>
    ''' Fills both type combos and their ID lists in step, so index i in a combo holds the name
    ''' whose TypeCounter sits at index i in the matching lstTypeID list.
    ''' </summary>
    Public Sub LoadRecipeType()
        On Error Resume Next
        Me.cboRecipeType_0.Items.Clear()
        Me.cboRecipeType_1.Items.Clear()
        Me.lstTypeID_0.Items.Clear()
        Me.lstTypeID_1.Items.Clear()
        If rsRecipeTypeLanguage.State Then rsRecipeTypeLanguage.Close()
        strSql = "SELECT * FROM RecipeTypeLanguage ORDER BY TypeName"
        rsRecipeTypeLanguage.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        With rsRecipeTypeLanguage
            ' Going to the last row and back to the first is needed before reading the rows in
            ' order. On an empty table this raises an error, which Resume Next skips.
            .MoveLast()
            .MoveFirst()
            While Not .EOF
                Me.cboRecipeType_0.Items.Add(.Fields("TypeName").Value)
                Me.lstTypeID_0.Items.Add(.Fields("TypeCounter").Value)
                Me.cboRecipeType_1.Items.Add(.Fields("TypeName").Value)
                Me.lstTypeID_1.Items.Add(.Fields("TypeCounter").Value)
                .MoveNext()
            End While

        End With
        ' The combo was just cleared, so its index goes from -1 to 0 and SelectedIndexChanged
        ' fires, loading the recipes of the first type.
        Me.cboRecipeType_0.SelectedIndex = 0

    End Sub
#End Region
#Region "Find Keyword"
    ''' <summary>
    ''' No selects the column to search: 0 searches Ingredients, 1 searches Name, and no other value
    ''' builds a query here. InStr &gt; 0 makes this a substring match, so " basil " becomes
    ''' InStr(Ingredients, "basil") &gt; 0.
    ''' </summary>
    Public Sub FindKeyword(ByVal No As Integer, ByVal strText As String)
        Me.lstRecipes.Items.Clear()
        Me.lstRecipeID.Items.Clear()
        ClearRecipeFields()
        Try
            If rsRecipe IsNot Nothing AndAlso rsRecipe.State Then rsRecipe.Close()
            ' A new Recordset is opened on m_ConRecipe explicitly, unlike the Select functions,
            ' which reuse rsRecipe's existing connection.
            rsRecipe = New ADODB.Recordset
            Select Case No
                Case 0
                    strSql = "SELECT * FROM Recipe WHERE InStr(Ingredients, "
                    strSql = strSql & """" & Replace(Trim(strText), """", """""") & """"
                    strSql = strSql & ") > 0 ORDER BY Name"
                Case 1
                    strSql = "SELECT * FROM Recipe WHERE InStr(Name, "
                    strSql = strSql & """" & Replace(Trim(strText), """", """""") & """"
                    strSql = strSql & ") > 0 ORDER BY Name"
            End Select
            rsRecipe.Open(strSql, m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            ' On an empty result this raises an error, so the Catch leaves both lists and the
            ' recipe fields cleared.
            rsRecipe.MoveFirst()
            LoadlstRecipes()
        Catch
            Err.Clear()
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Recipe"
    ''' <summary>
    ''' Reopens rsRecipe on the single recipe whose RecipeCounter is selected in lstRecipeID. It
    ''' returns False if nothing is selected or the id is not found.
    ''' </summary>
    Private Function SelectRecipe() As Boolean
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
            strSql = strSql & """" & CStr(CLng(lstRecipeID.SelectedItem)) & """"
            strSql = strSql + " ORDER BY Name"
            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectRecipe = True
        Catch
            Err.Clear()
            SelectRecipe = False
            Exit Function
        End Try

    End Function
#End Region
#Region "Form_Activated"
    Private Sub frmRecipe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Load sets boolFirst to True, so only the first activation after a load switches the
        ' parent's menus.
        If boolFirst = False Then Exit Sub
        boolFirst = False
        MDIRecipe.RecipeMenu.Visible = True
        MDIRecipe.WineMenu.Visible = False
        MDIRecipe.DrinksMenu.Visible = False
        MDIRecipe.CigarMenu.Visible = False

    End Sub
#End Region
#Region "Form_Close"
    Private Sub frmRecipe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Called while rsRecipe is still open, before the recordsets are closed below. Resume Next
        ' lets the later closes go ahead even if one recordset was never opened.
        UpdateRecipeFields()

        rsRecipe.Close()
        rsRecipePictures.Close()

        rsRecipeTypeLanguage.Close()
        rsLanguage.Close()

        rsMyRec.Close()
        rsCountry.Close()

        MDIRecipe.StatusLabel1.Text = ""
        MDIRecipe.RecipeMenu.Visible = False
    End Sub
#End Region
#Region "Form_Load"
    ''' <summary>
    ''' The order matters. rsLanguage must be open before ReadText, and rsMyRec before its Country
    ''' field picks the default country. Any failure shows the message and closes the form.
    ''' </summary>
    Private Sub frmRecipe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmRecipe", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)


            LoadAllLanguage()
            cboLanguage.Text = m_FileExt
            ReadText()
            LoadCountry()
            ' Reads the Country field of the first row in MyRec.
            cboRecipeCountry_0.Text = rsMyRec.Fields("Country").Value

            boolFirst = True
            m_iWhichForm = 35
            ' Mono activates a maximized MDI child before its Load: that activation runs here.
            If MdiParent IsNot Nothing AndAlso MdiParent.ActiveMdiChild Is Me Then frmRecipe_Activated(Me, EventArgs.Empty)

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub
#End Region
#Region "Button Me Filter"
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.FrameSearch.Visible = True
        Me.txtSearch.Focus()
    End Sub

    Private Sub btnWine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWine.Click
        With frmRecipeWines
            .txtRecipeID.Text = CLng(txtCounter.Text)
            .txtRecipeLanguage.Text = cboLanguage.Text
            .txtRecipeName.Text = Trim(txtName.Text)
            .Show()
        End With
    End Sub

#End Region
#Region "Load lstRecipe"
    ''' <summary>
    ''' Rebuilds both lists from the current rsRecipe and drives the parent's progress bar up to
    ''' RecordCount. A result of 12 rows sets Maximum to 12, and the bar climbs one step per row.
    ''' boolLoad is True only while the lists are being filled.
    ''' </summary>
    Public Function LoadlstRecipes() As Boolean
        Try
            Me.lstRecipes.Items.Clear()
            Me.lstRecipeID.Items.Clear()
            boolLoad = True
            With rsRecipe
                ' Going to the last row before reading makes RecordCount a full count for the
                ' progress bar Maximum.
                .MoveLast()
                .MoveFirst()
                MDIRecipe.ToolStripProgressBar1.Minimum = 0
                MDIRecipe.ToolStripProgressBar1.Maximum = .RecordCount
                While Not .EOF
                    MDIRecipe.ToolStripProgressBar1.Value = MDIRecipe.ToolStripProgressBar1.Value + 1
                    ' Appending "" turns a Null name into an empty string, so a row is still added
                    ' and both lists stay aligned.
                    Me.lstRecipes.Items.Add(.Fields("Name").Value & "")
                    Me.lstRecipeID.Items.Add(.Fields("RecipeCounter").Value)
                    .MoveNext()
                End While
            End With
            boolLoad = False
            Me.lstRecipes.Visible = True
            ShowRecipeFields()
            MDIRecipe.StatusLabel1.Text = "Number of Recipes: " & CStr(rsRecipe.RecordCount)
            LoadlstRecipes = True
            ' Resetting the bar to 0, here and in the Catch, makes the next load count up from
            ' zero again.
            MDIRecipe.ToolStripProgressBar1.Value = 0
        Catch myerror As Exception
            MsgBox(Err.Description)
            Err.Clear()
            MDIRecipe.StatusLabel1.Text = ""
            MDIRecipe.ToolStripProgressBar1.Value = 0
            LoadlstRecipes = False
            Exit Function
        End Try
    End Function
#End Region

#Region "Select Recipes"


    ''' <summary>
    ''' Filters on both the selected type and the country. TypeCounter 3 and "France" give WHERE
    ''' CLng(RecipeTypeCounter) ="3" AND Trim(RecipeCountry) ="France" ORDER BY Name. It returns
    ''' False without querying while boolFirst is still True.
    ''' </summary>
    Private Function SelectRecipeAll() As Boolean
        If boolFirst Then Exit Function
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            ' lstTypeID_0 must already have the same index as the type combo;
            ' cboRecipeType_0_SelectedIndexChanged keeps the two in step.
            strSql = strSql & """" & CStr(CLng(lstTypeID_0.SelectedItem)) & """"
            strSql = strSql + " AND Trim(RecipeCountry) ="
            strSql = strSql & """" & Replace(Trim(cboRecipeCountry_0.Text), """", """""") & """"
            strSql = strSql + " ORDER BY Name"
            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectRecipeAll = True
        Catch
            Err.Clear()
            SelectRecipeAll = False
            Exit Function
        End Try

    End Function
#End Region
    Private Sub btnSearchType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchType.Click
        On Error Resume Next
        lstRecipes.Items.Clear()
        lstRecipeID.Items.Clear()
        If SelectRecipeType() = True Then
            LoadlstRecipes()
            Me.lstRecipes.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Type-only version of SelectRecipeAll. It returns False when no recipe has the selected
    ''' TypeCounter.
    ''' </summary>
    Private Function SelectRecipeType() As Boolean
        Try
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeTypeCounter) ="
            strSql = strSql & """" & CStr(CLng(lstTypeID_0.SelectedItem)) & """"
            strSql = strSql + " ORDER BY Name"
            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            SelectRecipeType = True
        Catch
            Err.Clear()
            SelectRecipeType = False
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Saves the fields through UpdateRecipeFields before rsRecipe is replaced. It then aligns
    ''' lstTypeID_0 with the combo so SelectRecipeType reads the matching TypeCounter, and either
    ''' loads the list or clears the fields when the type has no recipes.
    ''' </summary>
    Private Sub cboRecipeType_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRecipeType_0.SelectedIndexChanged
        Try
            UpdateRecipeFields()
            Me.lstRecipes.Items.Clear()
            Me.lstRecipeID.Items.Clear()
            Me.lstTypeID_0.SelectedIndex = Me.cboRecipeType_0.SelectedIndex
            If SelectRecipeType() = True Then
                LoadlstRecipes()
                Me.lstRecipes.SelectedIndex = 0
            Else
                ClearRecipeFields()
            End If
            ' When a new record is being entered, focus goes back to the name box after the list
            ' reloads.
            If boolNewRecord Then Me.txtName.Focus()

        Catch myerror As Exception
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub

    Private Sub btnSearchCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCountry.Click
        On Error Resume Next
        lstRecipes.Items.Clear()
        lstRecipeID.Items.Clear()
        If SelectRecipeCountry() = True Then
            LoadlstRecipes()
            ' Runs only after a successful load, so the list has at least one row to select.
            Me.lstRecipes.SelectedIndex = 0
        End If
    End Sub

End Class
