Partial Class frmRecipe
    Inherits System.Windows.Forms.Form

    'WARNING: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipe))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSearchCountry = New System.Windows.Forms.Button()
        Me.btnNewPic = New System.Windows.Forms.Button()
        Me.btnDeletePic = New System.Windows.Forms.Button()
        Me.btnCutPic = New System.Windows.Forms.Button()
        Me.btnPastePic = New System.Windows.Forms.Button()
        Me.btnCopyPic = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnFindKeyword = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnExitFrame = New System.Windows.Forms.Button()
        Me.cmdItemPicShowScreen = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lstTypeID_0 = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnSearchType = New System.Windows.Forms.Button()
        Me.cboRecipeType_0 = New System.Windows.Forms.ComboBox()
        Me.cboRecipeCountry_0 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FrameSearch = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtFromFind = New System.Windows.Forms.TextBox()
        Me.lstRecipeID = New System.Windows.Forms.ListBox()
        Me.lstRecipes = New System.Windows.Forms.ListBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.txtPhotographer = New System.Windows.Forms.TextBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.FrameFavourites = New System.Windows.Forms.GroupBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdShowSelection = New System.Windows.Forms.Button()
        Me.chkFavo3 = New System.Windows.Forms.RadioButton()
        Me.chkFavo2 = New System.Windows.Forms.RadioButton()
        Me.chkFavo1 = New System.Windows.Forms.RadioButton()
        Me.txtDiff = New System.Windows.Forms.TextBox()
        Me.btnFavourite = New System.Windows.Forms.Button()
        Me.btnSearchAuthor = New System.Windows.Forms.Button()
        Me.txtServes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.picRecipe = New System.Windows.Forms.PictureBox()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.lstTypeID_1 = New System.Windows.Forms.ListBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPreparation = New System.Windows.Forms.TextBox()
        Me.btnWine = New System.Windows.Forms.Button()
        Me.txtCounter = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIngredients = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAuthor = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboRecipeType_1 = New System.Windows.Forms.ComboBox()
        Me.cboRecipeCountry_1 = New System.Windows.Forms.ComboBox()
        Me.txtTypeID = New System.Windows.Forms.TextBox()
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.btnStat = New System.Windows.Forms.Button()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSub = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCook = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPrep = New System.Windows.Forms.TextBox()
        Me.Frame1.SuspendLayout()
        Me.FrameSearch.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.FrameFavourites.SuspendLayout()
        CType(Me.picRecipe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSearchCountry
        '
        Me.btnSearchCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchCountry.Location = New System.Drawing.Point(174, 29)
        Me.btnSearchCountry.Name = "btnSearchCountry"
        Me.btnSearchCountry.Size = New System.Drawing.Size(120, 22)
        Me.btnSearchCountry.TabIndex = 23
        Me.btnSearchCountry.Text = "Show Country"
        Me.ToolTip1.SetToolTip(Me.btnSearchCountry, "Search for Country")
        Me.btnSearchCountry.UseVisualStyleBackColor = True
        '
        'btnNewPic
        '
        Me.btnNewPic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewPic.Image = CType(resources.GetObject("btnNewPic.Image"), System.Drawing.Image)
        Me.btnNewPic.Location = New System.Drawing.Point(6, 229)
        Me.btnNewPic.Name = "btnNewPic"
        Me.btnNewPic.Size = New System.Drawing.Size(25, 27)
        Me.btnNewPic.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnNewPic, "Insert new picture from a diskfile")
        Me.btnNewPic.UseVisualStyleBackColor = True
        '
        'btnDeletePic
        '
        Me.btnDeletePic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeletePic.Image = CType(resources.GetObject("btnDeletePic.Image"), System.Drawing.Image)
        Me.btnDeletePic.Location = New System.Drawing.Point(37, 230)
        Me.btnDeletePic.Name = "btnDeletePic"
        Me.btnDeletePic.Size = New System.Drawing.Size(23, 26)
        Me.btnDeletePic.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnDeletePic, "Delete shown picture")
        Me.btnDeletePic.UseVisualStyleBackColor = True
        '
        'btnCutPic
        '
        Me.btnCutPic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCutPic.Image = CType(resources.GetObject("btnCutPic.Image"), System.Drawing.Image)
        Me.btnCutPic.Location = New System.Drawing.Point(121, 229)
        Me.btnCutPic.Name = "btnCutPic"
        Me.btnCutPic.Size = New System.Drawing.Size(22, 25)
        Me.btnCutPic.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnCutPic, "Cut the shown picture")
        Me.btnCutPic.UseVisualStyleBackColor = True
        '
        'btnPastePic
        '
        Me.btnPastePic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPastePic.Image = CType(resources.GetObject("btnPastePic.Image"), System.Drawing.Image)
        Me.btnPastePic.Location = New System.Drawing.Point(144, 230)
        Me.btnPastePic.Name = "btnPastePic"
        Me.btnPastePic.Size = New System.Drawing.Size(29, 24)
        Me.btnPastePic.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnPastePic, "Paste a picture")
        Me.btnPastePic.UseVisualStyleBackColor = True
        '
        'btnCopyPic
        '
        Me.btnCopyPic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopyPic.Image = CType(resources.GetObject("btnCopyPic.Image"), System.Drawing.Image)
        Me.btnCopyPic.Location = New System.Drawing.Point(91, 230)
        Me.btnCopyPic.Name = "btnCopyPic"
        Me.btnCopyPic.Size = New System.Drawing.Size(24, 24)
        Me.btnCopyPic.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnCopyPic, "Copy shown picture")
        Me.btnCopyPic.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(152, 388)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(28, 26)
        Me.btnNew.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnNew, "Make a new Recipe")
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(186, 389)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(28, 25)
        Me.btnDelete.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete the marked Recipe")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(220, 387)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(32, 26)
        Me.btnPrint.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Make a selection for print-out")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEmail.Image = CType(resources.GetObject("btnEmail.Image"), System.Drawing.Image)
        Me.btnEmail.Location = New System.Drawing.Point(258, 387)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(31, 26)
        Me.btnEmail.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnEmail, "Send this Recipe on Email")
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'btnFindKeyword
        '
        Me.btnFindKeyword.Image = CType(resources.GetObject("btnFindKeyword.Image"), System.Drawing.Image)
        Me.btnFindKeyword.Location = New System.Drawing.Point(8, 130)
        Me.btnFindKeyword.Name = "btnFindKeyword"
        Me.btnFindKeyword.Size = New System.Drawing.Size(306, 40)
        Me.btnFindKeyword.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.btnFindKeyword, "Search for Recipes")
        Me.btnFindKeyword.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(8, 388)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(31, 26)
        Me.btnHelp.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Send this Recipe on Email")
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnExitFrame
        '
        Me.btnExitFrame.Image = CType(resources.GetObject("btnExitFrame.Image"), System.Drawing.Image)
        Me.btnExitFrame.Location = New System.Drawing.Point(320, 130)
        Me.btnExitFrame.Name = "btnExitFrame"
        Me.btnExitFrame.Size = New System.Drawing.Size(42, 40)
        Me.btnExitFrame.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.btnExitFrame, "Search for Recipes")
        Me.btnExitFrame.UseVisualStyleBackColor = True
        '
        'cmdItemPicShowScreen
        '
        Me.cmdItemPicShowScreen.Image = CType(resources.GetObject("cmdItemPicShowScreen.Image"), System.Drawing.Image)
        Me.cmdItemPicShowScreen.Location = New System.Drawing.Point(173, 230)
        Me.cmdItemPicShowScreen.Name = "cmdItemPicShowScreen"
        Me.cmdItemPicShowScreen.Size = New System.Drawing.Size(29, 23)
        Me.cmdItemPicShowScreen.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.cmdItemPicShowScreen, "Show picture full-screen")
        Me.cmdItemPicShowScreen.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.AliceBlue
        Me.Frame1.Controls.Add(Me.lstTypeID_0)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.btnSearchType)
        Me.Frame1.Controls.Add(Me.btnSearchCountry)
        Me.Frame1.Controls.Add(Me.cboRecipeType_0)
        Me.Frame1.Controls.Add(Me.cboRecipeCountry_0)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Location = New System.Drawing.Point(12, 73)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(300, 106)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Recipe Selections:"
        '
        'lstTypeID_0
        '
        Me.lstTypeID_0.FormattingEnabled = True
        Me.lstTypeID_0.Location = New System.Drawing.Point(15, 73)
        Me.lstTypeID_0.Name = "lstTypeID_0"
        Me.lstTypeID_0.Size = New System.Drawing.Size(111, 17)
        Me.lstTypeID_0.TabIndex = 63
        Me.lstTypeID_0.Visible = False
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(3, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 12)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Country:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSearchType
        '
        Me.btnSearchType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchType.Location = New System.Drawing.Point(174, 68)
        Me.btnSearchType.Name = "btnSearchType"
        Me.btnSearchType.Size = New System.Drawing.Size(120, 21)
        Me.btnSearchType.TabIndex = 25
        Me.btnSearchType.Text = "Show Type"
        Me.btnSearchType.UseVisualStyleBackColor = True
        '
        'cboRecipeType_0
        '
        Me.cboRecipeType_0.FormattingEnabled = True
        Me.cboRecipeType_0.Location = New System.Drawing.Point(6, 69)
        Me.cboRecipeType_0.Name = "cboRecipeType_0"
        Me.cboRecipeType_0.Size = New System.Drawing.Size(162, 21)
        Me.cboRecipeType_0.TabIndex = 22
        '
        'cboRecipeCountry_0
        '
        Me.cboRecipeCountry_0.FormattingEnabled = True
        Me.cboRecipeCountry_0.Location = New System.Drawing.Point(6, 30)
        Me.cboRecipeCountry_0.Name = "cboRecipeCountry_0"
        Me.cboRecipeCountry_0.Size = New System.Drawing.Size(162, 21)
        Me.cboRecipeCountry_0.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(3, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 14)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Recipe Type:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameSearch
        '
        Me.FrameSearch.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.FrameSearch.Controls.Add(Me.btnExitFrame)
        Me.FrameSearch.Controls.Add(Me.btnFindKeyword)
        Me.FrameSearch.Controls.Add(Me.RadioButton2)
        Me.FrameSearch.Controls.Add(Me.RadioButton1)
        Me.FrameSearch.Controls.Add(Me.Label12)
        Me.FrameSearch.Controls.Add(Me.txtSearch)
        Me.FrameSearch.Location = New System.Drawing.Point(20, 214)
        Me.FrameSearch.Name = "FrameSearch"
        Me.FrameSearch.Size = New System.Drawing.Size(370, 182)
        Me.FrameSearch.TabIndex = 64
        Me.FrameSearch.TabStop = False
        Me.FrameSearch.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(16, 91)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(295, 21)
        Me.RadioButton2.TabIndex = 67
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Search Recipe Name"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(16, 64)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(308, 21)
        Me.RadioButton1.TabIndex = 66
        Me.RadioButton1.Text = "Search in Ingredients"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "Search for:"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(16, 35)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(346, 20)
        Me.txtSearch.TabIndex = 64
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame2.Controls.Add(Me.txtFromFind)
        Me.Frame2.Controls.Add(Me.btnHelp)
        Me.Frame2.Controls.Add(Me.btnEmail)
        Me.Frame2.Controls.Add(Me.btnPrint)
        Me.Frame2.Controls.Add(Me.btnDelete)
        Me.Frame2.Controls.Add(Me.btnNew)
        Me.Frame2.Controls.Add(Me.lstRecipeID)
        Me.Frame2.Controls.Add(Me.lstRecipes)
        Me.Frame2.Location = New System.Drawing.Point(12, 185)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(300, 421)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Recipes in Database:"
        '
        'txtFromFind
        '
        Me.txtFromFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFromFind.Location = New System.Drawing.Point(96, 392)
        Me.txtFromFind.Name = "txtFromFind"
        Me.txtFromFind.Size = New System.Drawing.Size(30, 20)
        Me.txtFromFind.TabIndex = 9
        Me.txtFromFind.Visible = False
        '
        'lstRecipeID
        '
        Me.lstRecipeID.FormattingEnabled = True
        Me.lstRecipeID.Location = New System.Drawing.Point(232, 15)
        Me.lstRecipeID.Name = "lstRecipeID"
        Me.lstRecipeID.Size = New System.Drawing.Size(57, 368)
        Me.lstRecipeID.TabIndex = 3
        Me.lstRecipeID.Visible = False
        '
        'lstRecipes
        '
        Me.lstRecipes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstRecipes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstRecipes.DisplayMember = "(Name)"
        Me.lstRecipes.FormattingEnabled = True
        Me.lstRecipes.HorizontalScrollbar = True
        Me.lstRecipes.Location = New System.Drawing.Point(11, 14)
        Me.lstRecipes.Name = "lstRecipes"
        Me.lstRecipes.Size = New System.Drawing.Size(278, 366)
        Me.lstRecipes.TabIndex = 2
        '
        'Frame5
        '
        Me.Frame5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame5.Controls.Add(Me.cmdItemPicShowScreen)
        Me.Frame5.Controls.Add(Me.txtPhotographer)
        Me.Frame5.Controls.Add(Me.btnCopyPic)
        Me.Frame5.Controls.Add(Me.btnPastePic)
        Me.Frame5.Controls.Add(Me.btnCutPic)
        Me.Frame5.Controls.Add(Me.btnDeletePic)
        Me.Frame5.Controls.Add(Me.btnNewPic)
        Me.Frame5.Controls.Add(Me.Picture2)
        Me.Frame5.Controls.Add(Me.Picture1)
        Me.Frame5.Location = New System.Drawing.Point(868, 344)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(211, 262)
        Me.Frame5.TabIndex = 14
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Recipe Picture:"
        '
        'txtPhotographer
        '
        Me.txtPhotographer.Location = New System.Drawing.Point(6, 204)
        Me.txtPhotographer.MaxLength = 50
        Me.txtPhotographer.Name = "txtPhotographer"
        Me.txtPhotographer.Size = New System.Drawing.Size(194, 20)
        Me.txtPhotographer.TabIndex = 52
        Me.txtPhotographer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture2
        '
        Me.Picture2.Location = New System.Drawing.Point(20, 24)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(40, 36)
        Me.Picture2.TabIndex = 3
        Me.Picture2.TabStop = False
        Me.Picture2.Visible = False
        '
        'Picture1
        '
        Me.Picture1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(7, 19)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(193, 179)
        Me.Picture1.TabIndex = 2
        Me.Picture1.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame4.Controls.Add(Me.txtNotes)
        Me.Frame4.Location = New System.Drawing.Point(868, 8)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(214, 225)
        Me.Frame4.TabIndex = 15
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Recipe Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(11, 19)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(197, 200)
        Me.txtNotes.TabIndex = 0
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.Controls.Add(Me.FrameSearch)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.FrameFavourites)
        Me.Frame3.Controls.Add(Me.txtDiff)
        Me.Frame3.Controls.Add(Me.btnFavourite)
        Me.Frame3.Controls.Add(Me.btnSearchAuthor)
        Me.Frame3.Controls.Add(Me.txtServes)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.picRecipe)
        Me.Frame3.Controls.Add(Me.btnMenu)
        Me.Frame3.Controls.Add(Me.lstTypeID_1)
        Me.Frame3.Controls.Add(Me.Check1)
        Me.Frame3.Controls.Add(Me.btnSearch)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.txtPreparation)
        Me.Frame3.Controls.Add(Me.btnWine)
        Me.Frame3.Controls.Add(Me.txtCounter)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.txtIngredients)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.txtAuthor)
        Me.Frame3.Controls.Add(Me.txtName)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Controls.Add(Me.cboRecipeType_1)
        Me.Frame3.Controls.Add(Me.cboRecipeCountry_1)
        Me.Frame3.Controls.Add(Me.txtTypeID)
        Me.Frame3.Location = New System.Drawing.Point(320, 12)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(541, 598)
        Me.Frame3.TabIndex = 16
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Recipe Data:"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(298, 276)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 20)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "Difficulties:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrameFavourites
        '
        Me.FrameFavourites.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrameFavourites.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.FrameFavourites.Controls.Add(Me.cmdCancel)
        Me.FrameFavourites.Controls.Add(Me.cmdShowSelection)
        Me.FrameFavourites.Controls.Add(Me.chkFavo3)
        Me.FrameFavourites.Controls.Add(Me.chkFavo2)
        Me.FrameFavourites.Controls.Add(Me.chkFavo1)
        Me.FrameFavourites.Location = New System.Drawing.Point(239, 12)
        Me.FrameFavourites.Name = "FrameFavourites"
        Me.FrameFavourites.Size = New System.Drawing.Size(291, 133)
        Me.FrameFavourites.TabIndex = 18
        Me.FrameFavourites.TabStop = False
        Me.FrameFavourites.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(14, 102)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(117, 22)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdShowSelection
        '
        Me.cmdShowSelection.Location = New System.Drawing.Point(149, 102)
        Me.cmdShowSelection.Name = "cmdShowSelection"
        Me.cmdShowSelection.Size = New System.Drawing.Size(128, 22)
        Me.cmdShowSelection.TabIndex = 3
        Me.cmdShowSelection.Text = "&Show Selection"
        Me.cmdShowSelection.UseVisualStyleBackColor = True
        '
        'chkFavo3
        '
        Me.chkFavo3.AutoSize = True
        Me.chkFavo3.Location = New System.Drawing.Point(14, 67)
        Me.chkFavo3.Name = "chkFavo3"
        Me.chkFavo3.Size = New System.Drawing.Size(150, 17)
        Me.chkFavo3.TabIndex = 2
        Me.chkFavo3.Text = "All Favourites This Country"
        Me.chkFavo3.UseVisualStyleBackColor = True
        '
        'chkFavo2
        '
        Me.chkFavo2.AutoSize = True
        Me.chkFavo2.Checked = True
        Me.chkFavo2.Location = New System.Drawing.Point(14, 47)
        Me.chkFavo2.Name = "chkFavo2"
        Me.chkFavo2.Size = New System.Drawing.Size(175, 17)
        Me.chkFavo2.TabIndex = 1
        Me.chkFavo2.TabStop = True
        Me.chkFavo2.Text = "All Favourites This Recipe Type"
        Me.chkFavo2.UseVisualStyleBackColor = True
        '
        'chkFavo1
        '
        Me.chkFavo1.AutoSize = True
        Me.chkFavo1.Location = New System.Drawing.Point(14, 24)
        Me.chkFavo1.Name = "chkFavo1"
        Me.chkFavo1.Size = New System.Drawing.Size(118, 17)
        Me.chkFavo1.TabIndex = 0
        Me.chkFavo1.Text = "Show All Favourites"
        Me.chkFavo1.UseVisualStyleBackColor = True
        '
        'txtDiff
        '
        Me.txtDiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiff.Location = New System.Drawing.Point(401, 276)
        Me.txtDiff.MaxLength = 25
        Me.txtDiff.Name = "txtDiff"
        Me.txtDiff.Size = New System.Drawing.Size(130, 20)
        Me.txtDiff.TabIndex = 71
        '
        'btnFavourite
        '
        Me.btnFavourite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFavourite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFavourite.Location = New System.Drawing.Point(398, 61)
        Me.btnFavourite.Name = "btnFavourite"
        Me.btnFavourite.Size = New System.Drawing.Size(131, 27)
        Me.btnFavourite.TabIndex = 70
        Me.btnFavourite.Text = "&Favourites"
        Me.btnFavourite.UseVisualStyleBackColor = True
        '
        'btnSearchAuthor
        '
        Me.btnSearchAuthor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchAuthor.Image = CType(resources.GetObject("btnSearchAuthor.Image"), System.Drawing.Image)
        Me.btnSearchAuthor.Location = New System.Drawing.Point(499, 121)
        Me.btnSearchAuthor.Name = "btnSearchAuthor"
        Me.btnSearchAuthor.Size = New System.Drawing.Size(30, 24)
        Me.btnSearchAuthor.TabIndex = 69
        Me.btnSearchAuthor.UseVisualStyleBackColor = True
        '
        'txtServes
        '
        Me.txtServes.Location = New System.Drawing.Point(112, 279)
        Me.txtServes.Name = "txtServes"
        Me.txtServes.Size = New System.Drawing.Size(50, 20)
        Me.txtServes.TabIndex = 68
        Me.txtServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(168, 280)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(213, 17)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "(If zero (0) the serves = unspecified)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRecipe
        '
        Me.picRecipe.Location = New System.Drawing.Point(193, 279)
        Me.picRecipe.Name = "picRecipe"
        Me.picRecipe.Size = New System.Drawing.Size(35, 34)
        Me.picRecipe.TabIndex = 66
        Me.picRecipe.TabStop = False
        Me.picRecipe.Visible = False
        '
        'btnMenu
        '
        Me.btnMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu.Location = New System.Drawing.Point(255, 301)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(135, 28)
        Me.btnMenu.TabIndex = 65
        Me.btnMenu.Text = "&Add To Menu"
        Me.btnMenu.UseVisualStyleBackColor = True
        '
        'lstTypeID_1
        '
        Me.lstTypeID_1.FormattingEnabled = True
        Me.lstTypeID_1.Location = New System.Drawing.Point(171, 69)
        Me.lstTypeID_1.Name = "lstTypeID_1"
        Me.lstTypeID_1.Size = New System.Drawing.Size(56, 17)
        Me.lstTypeID_1.TabIndex = 61
        Me.lstTypeID_1.Visible = False
        '
        'Check1
        '
        Me.Check1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check1.AutoSize = True
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check1.ForeColor = System.Drawing.Color.Black
        Me.Check1.Location = New System.Drawing.Point(401, 36)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(92, 17)
        Me.Check1.TabIndex = 60
        Me.Check1.Text = "Favourite  dish"
        Me.Check1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check1.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(9, 209)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(62, 61)
        Me.btnSearch.TabIndex = 59
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(9, 316)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(252, 17)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "Preparation Instructions:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPreparation
        '
        Me.txtPreparation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPreparation.Location = New System.Drawing.Point(9, 336)
        Me.txtPreparation.Multiline = True
        Me.txtPreparation.Name = "txtPreparation"
        Me.txtPreparation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPreparation.Size = New System.Drawing.Size(521, 254)
        Me.txtPreparation.TabIndex = 56
        '
        'btnWine
        '
        Me.btnWine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWine.Location = New System.Drawing.Point(396, 301)
        Me.btnWine.Name = "btnWine"
        Me.btnWine.Size = New System.Drawing.Size(136, 29)
        Me.btnWine.TabIndex = 55
        Me.btnWine.Text = "&Wine Suggestion"
        Me.btnWine.UseVisualStyleBackColor = True
        '
        'txtCounter
        '
        Me.txtCounter.Enabled = False
        Me.txtCounter.Location = New System.Drawing.Point(492, 95)
        Me.txtCounter.Name = "txtCounter"
        Me.txtCounter.Size = New System.Drawing.Size(37, 20)
        Me.txtCounter.TabIndex = 54
        Me.txtCounter.Visible = False
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(9, 275)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 20)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Serves:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(6, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 20)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Ingredients:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIngredients
        '
        Me.txtIngredients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIngredients.Location = New System.Drawing.Point(111, 151)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(420, 119)
        Me.txtIngredients.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(9, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 15)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Author:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(6, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 15)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Recipe Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAuthor
        '
        Me.txtAuthor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAuthor.Location = New System.Drawing.Point(112, 122)
        Me.txtAuthor.MaxLength = 50
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(381, 20)
        Me.txtAuthor.TabIndex = 46
        '
        'txtName
        '
        Me.txtName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(112, 96)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(420, 20)
        Me.txtName.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(4, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 20)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Recipe Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(9, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 20)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Country:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRecipeType_1
        '
        Me.cboRecipeType_1.FormattingEnabled = True
        Me.cboRecipeType_1.Location = New System.Drawing.Point(112, 65)
        Me.cboRecipeType_1.Name = "cboRecipeType_1"
        Me.cboRecipeType_1.Size = New System.Drawing.Size(126, 21)
        Me.cboRecipeType_1.TabIndex = 40
        '
        'cboRecipeCountry_1
        '
        Me.cboRecipeCountry_1.FormattingEnabled = True
        Me.cboRecipeCountry_1.Location = New System.Drawing.Point(111, 34)
        Me.cboRecipeCountry_1.Name = "cboRecipeCountry_1"
        Me.cboRecipeCountry_1.Size = New System.Drawing.Size(127, 21)
        Me.cboRecipeCountry_1.TabIndex = 39
        '
        'txtTypeID
        '
        Me.txtTypeID.Enabled = False
        Me.txtTypeID.Location = New System.Drawing.Point(244, 66)
        Me.txtTypeID.Name = "txtTypeID"
        Me.txtTypeID.Size = New System.Drawing.Size(37, 20)
        Me.txtTypeID.TabIndex = 73
        Me.txtTypeID.Visible = False
        '
        'Cmd1
        '
        Me.Cmd1.FileName = "OpenFileDialog1"
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.btnStat)
        Me.Frame6.Controls.Add(Me.cboLanguage)
        Me.Frame6.Location = New System.Drawing.Point(12, 7)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(300, 60)
        Me.Frame6.TabIndex = 17
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Database:"
        '
        'btnStat
        '
        Me.btnStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStat.Location = New System.Drawing.Point(169, 27)
        Me.btnStat.Name = "btnStat"
        Me.btnStat.Size = New System.Drawing.Size(120, 20)
        Me.btnStat.TabIndex = 44
        Me.btnStat.Text = "0"
        Me.btnStat.UseVisualStyleBackColor = True
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(8, 26)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(155, 21)
        Me.cboLanguage.TabIndex = 43
        '
        'Frame7
        '
        Me.Frame7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame7.Controls.Add(Me.Label14)
        Me.Frame7.Controls.Add(Me.txtSub)
        Me.Frame7.Controls.Add(Me.Label13)
        Me.Frame7.Controls.Add(Me.txtCook)
        Me.Frame7.Controls.Add(Me.Label3)
        Me.Frame7.Controls.Add(Me.txtPrep)
        Me.Frame7.Location = New System.Drawing.Point(868, 239)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(211, 102)
        Me.Frame7.TabIndex = 19
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Cook Time (minutes):"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(53, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 11)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Sub. time:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSub
        '
        Me.txtSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSub.Location = New System.Drawing.Point(156, 75)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(44, 20)
        Me.txtSub.TabIndex = 45
        Me.txtSub.Text = "0"
        Me.txtSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(53, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 11)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Cook. time:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCook
        '
        Me.txtCook.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCook.Location = New System.Drawing.Point(156, 49)
        Me.txtCook.Name = "txtCook"
        Me.txtCook.Size = New System.Drawing.Size(44, 20)
        Me.txtCook.TabIndex = 43
        Me.txtCook.Text = "0"
        Me.txtCook.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(51, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 11)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Prep. time:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrep
        '
        Me.txtPrep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrep.Location = New System.Drawing.Point(156, 22)
        Me.txtPrep.Name = "txtPrep"
        Me.txtPrep.Size = New System.Drawing.Size(44, 20)
        Me.txtPrep.TabIndex = 0
        Me.txtPrep.Text = "0"
        Me.txtPrep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1091, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recipes"
        Me.Frame1.ResumeLayout(False)
        Me.FrameSearch.ResumeLayout(False)
        Me.FrameSearch.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.FrameFavourites.ResumeLayout(False)
        Me.FrameFavourites.PerformLayout()
        CType(Me.picRecipe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
