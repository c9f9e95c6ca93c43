Partial Class frmWines
    Inherits System.Windows.Forms.Form
#Region "Windows-Form-Designer"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWines))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lstRegion_0 = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdType = New System.Windows.Forms.Button
        Me.cboType_0 = New System.Windows.Forms.ComboBox
        Me.cmdLanguage = New System.Windows.Forms.Button
        Me.cmdBrand = New System.Windows.Forms.Button
        Me.cmdRegion = New System.Windows.Forms.Button
        Me.cmdCountry = New System.Windows.Forms.Button
        Me.cboBrand_0 = New System.Windows.Forms.ComboBox
        Me.cboRegion_0 = New System.Windows.Forms.ComboBox
        Me.cboCountry_0 = New System.Windows.Forms.ComboBox
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdWinePicShowScreen = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtWineyardID = New System.Windows.Forms.TextBox
        Me.lstRegion_1 = New System.Windows.Forms.ListBox
        Me.txtWineRegion = New System.Windows.Forms.TextBox
        Me.btnPastePic = New System.Windows.Forms.Button
        Me.List2_1 = New System.Windows.Forms.ListBox
        Me.lstSupplier = New System.Windows.Forms.ListBox
        Me.txtWineCounter = New System.Windows.Forms.TextBox
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.cmdWinery = New System.Windows.Forms.Button
        Me.btnShow = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnCopyPic = New System.Windows.Forms.Button
        Me.btnDeletePic = New System.Windows.Forms.Button
        Me.btnNewPic = New System.Windows.Forms.Button
        Me.txtWineText5 = New System.Windows.Forms.TextBox
        Me.txtSupplierID = New System.Windows.Forms.TextBox
        Me.cboSupplier = New System.Windows.Forms.ComboBox
        Me.txtWineText4 = New System.Windows.Forms.TextBox
        Me.Text1_3 = New System.Windows.Forms.TextBox
        Me.Text1_2 = New System.Windows.Forms.TextBox
        Me.Text1_1 = New System.Windows.Forms.TextBox
        Me.btnDeleteLanguage = New System.Windows.Forms.Button
        Me.btnNewLanguage = New System.Windows.Forms.Button
        Me.List2 = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtWineText3 = New System.Windows.Forms.TextBox
        Me.txtWineText2 = New System.Windows.Forms.TextBox
        Me.txtPriceDate = New System.Windows.Forms.TextBox
        Me.cboBottleDim = New System.Windows.Forms.ComboBox
        Me.cboCurrency = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtWineText1 = New System.Windows.Forms.TextBox
        Me.txtWineText0 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.cboWineyard = New System.Windows.Forms.ComboBox
        Me.cboType_1 = New System.Windows.Forms.ComboBox
        Me.cboBrand_1 = New System.Windows.Forms.ComboBox
        Me.cboRegion_1 = New System.Windows.Forms.ComboBox
        Me.cboCountry_1 = New System.Windows.Forms.ComboBox
        Me.cboLanguageText = New System.Windows.Forms.ComboBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdMail = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lstRegion_0)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.cmdType)
        Me.Frame1.Controls.Add(Me.cboType_0)
        Me.Frame1.Controls.Add(Me.cmdLanguage)
        Me.Frame1.Controls.Add(Me.cmdBrand)
        Me.Frame1.Controls.Add(Me.cmdRegion)
        Me.Frame1.Controls.Add(Me.cmdCountry)
        Me.Frame1.Controls.Add(Me.cboBrand_0)
        Me.Frame1.Controls.Add(Me.cboRegion_0)
        Me.Frame1.Controls.Add(Me.cboCountry_0)
        Me.Frame1.Controls.Add(Me.cboLanguage)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.Location = New System.Drawing.Point(15, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(295, 216)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Options:"
        '
        'lstRegion_0
        '
        Me.lstRegion_0.FormattingEnabled = True
        Me.lstRegion_0.Location = New System.Drawing.Point(12, 107)
        Me.lstRegion_0.Name = "lstRegion_0"
        Me.lstRegion_0.Size = New System.Drawing.Size(131, 17)
        Me.lstRegion_0.TabIndex = 82
        Me.lstRegion_0.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Type:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Brand:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Region:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Country:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Language:"
        '
        'cmdType
        '
        Me.cmdType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdType.Image = CType(resources.GetObject("cmdType.Image"), System.Drawing.Image)
        Me.cmdType.Location = New System.Drawing.Point(224, 182)
        Me.cmdType.Name = "cmdType"
        Me.cmdType.Size = New System.Drawing.Size(65, 21)
        Me.cmdType.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.cmdType, "Show all wines from selected Type")
        Me.cmdType.UseVisualStyleBackColor = True
        '
        'cboType_0
        '
        Me.cboType_0.FormattingEnabled = True
        Me.cboType_0.Location = New System.Drawing.Point(6, 183)
        Me.cboType_0.Name = "cboType_0"
        Me.cboType_0.Size = New System.Drawing.Size(212, 21)
        Me.cboType_0.TabIndex = 21
        '
        'cmdLanguage
        '
        Me.cmdLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLanguage.Location = New System.Drawing.Point(224, 30)
        Me.cmdLanguage.Name = "cmdLanguage"
        Me.cmdLanguage.Size = New System.Drawing.Size(65, 22)
        Me.cmdLanguage.TabIndex = 20
        Me.cmdLanguage.Text = "0"
        Me.ToolTip1.SetToolTip(Me.cmdLanguage, "Show Wine Statistic")
        Me.cmdLanguage.UseVisualStyleBackColor = True
        '
        'cmdBrand
        '
        Me.cmdBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrand.Image = CType(resources.GetObject("cmdBrand.Image"), System.Drawing.Image)
        Me.cmdBrand.Location = New System.Drawing.Point(224, 144)
        Me.cmdBrand.Name = "cmdBrand"
        Me.cmdBrand.Size = New System.Drawing.Size(65, 21)
        Me.cmdBrand.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cmdBrand, "Show all wines from selected Brand")
        Me.cmdBrand.UseVisualStyleBackColor = True
        '
        'cmdRegion
        '
        Me.cmdRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegion.Image = CType(resources.GetObject("cmdRegion.Image"), System.Drawing.Image)
        Me.cmdRegion.Location = New System.Drawing.Point(224, 103)
        Me.cmdRegion.Name = "cmdRegion"
        Me.cmdRegion.Size = New System.Drawing.Size(65, 21)
        Me.cmdRegion.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmdRegion, "Show all wines from selected Region")
        Me.cmdRegion.UseVisualStyleBackColor = True
        '
        'cmdCountry
        '
        Me.cmdCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCountry.Image = CType(resources.GetObject("cmdCountry.Image"), System.Drawing.Image)
        Me.cmdCountry.Location = New System.Drawing.Point(224, 70)
        Me.cmdCountry.Name = "cmdCountry"
        Me.cmdCountry.Size = New System.Drawing.Size(65, 21)
        Me.cmdCountry.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmdCountry, "Show all wines from selected Country")
        Me.cmdCountry.UseVisualStyleBackColor = True
        '
        'cboBrand_0
        '
        Me.cboBrand_0.FormattingEnabled = True
        Me.cboBrand_0.Location = New System.Drawing.Point(6, 147)
        Me.cboBrand_0.Name = "cboBrand_0"
        Me.cboBrand_0.Size = New System.Drawing.Size(212, 21)
        Me.cboBrand_0.TabIndex = 16
        '
        'cboRegion_0
        '
        Me.cboRegion_0.FormattingEnabled = True
        Me.cboRegion_0.Location = New System.Drawing.Point(6, 107)
        Me.cboRegion_0.Name = "cboRegion_0"
        Me.cboRegion_0.Size = New System.Drawing.Size(212, 21)
        Me.cboRegion_0.TabIndex = 15
        '
        'cboCountry_0
        '
        Me.cboCountry_0.FormattingEnabled = True
        Me.cboCountry_0.Location = New System.Drawing.Point(6, 70)
        Me.cboCountry_0.Name = "cboCountry_0"
        Me.cboCountry_0.Size = New System.Drawing.Size(212, 21)
        Me.cboCountry_0.TabIndex = 14
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(6, 30)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(212, 21)
        Me.cboLanguage.TabIndex = 13
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame2.Controls.Add(Me.List1_1)
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.Location = New System.Drawing.Point(15, 224)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(295, 360)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Wine List:"
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(158, 25)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(76, 329)
        Me.List1_1.TabIndex = 3
        Me.List1_1.Visible = False
        '
        'List1
        '
        Me.List1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.List1.FormattingEnabled = True
        Me.List1.HorizontalScrollbar = True
        Me.List1.Location = New System.Drawing.Point(6, 25)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(283, 329)
        Me.List1.TabIndex = 2
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.Controls.Add(Me.cmdWinePicShowScreen)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.txtWineyardID)
        Me.Frame3.Controls.Add(Me.lstRegion_1)
        Me.Frame3.Controls.Add(Me.txtWineRegion)
        Me.Frame3.Controls.Add(Me.btnPastePic)
        Me.Frame3.Controls.Add(Me.List2_1)
        Me.Frame3.Controls.Add(Me.lstSupplier)
        Me.Frame3.Controls.Add(Me.txtWineCounter)
        Me.Frame3.Controls.Add(Me.cmdSearch)
        Me.Frame3.Controls.Add(Me.Text4)
        Me.Frame3.Controls.Add(Me.cmdWinery)
        Me.Frame3.Controls.Add(Me.btnShow)
        Me.Frame3.Controls.Add(Me.Label25)
        Me.Frame3.Controls.Add(Me.Label24)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Controls.Add(Me.Label22)
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Controls.Add(Me.Label20)
        Me.Frame3.Controls.Add(Me.Label19)
        Me.Frame3.Controls.Add(Me.Label18)
        Me.Frame3.Controls.Add(Me.Label17)
        Me.Frame3.Controls.Add(Me.btnCopyPic)
        Me.Frame3.Controls.Add(Me.btnDeletePic)
        Me.Frame3.Controls.Add(Me.btnNewPic)
        Me.Frame3.Controls.Add(Me.txtWineText5)
        Me.Frame3.Controls.Add(Me.txtSupplierID)
        Me.Frame3.Controls.Add(Me.cboSupplier)
        Me.Frame3.Controls.Add(Me.txtWineText4)
        Me.Frame3.Controls.Add(Me.Text1_3)
        Me.Frame3.Controls.Add(Me.Text1_2)
        Me.Frame3.Controls.Add(Me.Text1_1)
        Me.Frame3.Controls.Add(Me.btnDeleteLanguage)
        Me.Frame3.Controls.Add(Me.btnNewLanguage)
        Me.Frame3.Controls.Add(Me.List2)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.txtWineText3)
        Me.Frame3.Controls.Add(Me.txtWineText2)
        Me.Frame3.Controls.Add(Me.txtPriceDate)
        Me.Frame3.Controls.Add(Me.cboBottleDim)
        Me.Frame3.Controls.Add(Me.cboCurrency)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.txtWineText1)
        Me.Frame3.Controls.Add(Me.txtWineText0)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.cboWineyard)
        Me.Frame3.Controls.Add(Me.cboType_1)
        Me.Frame3.Controls.Add(Me.cboBrand_1)
        Me.Frame3.Controls.Add(Me.cboRegion_1)
        Me.Frame3.Controls.Add(Me.cboCountry_1)
        Me.Frame3.Controls.Add(Me.cboLanguageText)
        Me.Frame3.Controls.Add(Me.Picture1)
        Me.Frame3.Location = New System.Drawing.Point(316, 2)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(690, 609)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "The Wine:"
        '
        'cmdWinePicShowScreen
        '
        Me.cmdWinePicShowScreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdWinePicShowScreen.Image = CType(resources.GetObject("cmdWinePicShowScreen.Image"), System.Drawing.Image)
        Me.cmdWinePicShowScreen.Location = New System.Drawing.Point(173, 573)
        Me.cmdWinePicShowScreen.Name = "cmdWinePicShowScreen"
        Me.cmdWinePicShowScreen.Size = New System.Drawing.Size(25, 23)
        Me.cmdWinePicShowScreen.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.cmdWinePicShowScreen, "Show Picture natural size")
        Me.cmdWinePicShowScreen.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(18, 273)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 18)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Wine Description:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(18, 239)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 18)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Botle Quantity:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWineyardID
        '
        Me.txtWineyardID.Location = New System.Drawing.Point(6, 69)
        Me.txtWineyardID.Name = "txtWineyardID"
        Me.txtWineyardID.Size = New System.Drawing.Size(53, 20)
        Me.txtWineyardID.TabIndex = 82
        Me.txtWineyardID.Text = "0"
        Me.txtWineyardID.Visible = False
        '
        'lstRegion_1
        '
        Me.lstRegion_1.FormattingEnabled = True
        Me.lstRegion_1.Location = New System.Drawing.Point(188, 74)
        Me.lstRegion_1.Name = "lstRegion_1"
        Me.lstRegion_1.Size = New System.Drawing.Size(131, 17)
        Me.lstRegion_1.TabIndex = 81
        Me.lstRegion_1.Visible = False
        '
        'txtWineRegion
        '
        Me.txtWineRegion.Location = New System.Drawing.Point(6, 43)
        Me.txtWineRegion.Name = "txtWineRegion"
        Me.txtWineRegion.Size = New System.Drawing.Size(53, 20)
        Me.txtWineRegion.TabIndex = 80
        Me.txtWineRegion.Text = "0"
        Me.txtWineRegion.Visible = False
        '
        'btnPastePic
        '
        Me.btnPastePic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPastePic.Image = CType(resources.GetObject("btnPastePic.Image"), System.Drawing.Image)
        Me.btnPastePic.Location = New System.Drawing.Point(173, 546)
        Me.btnPastePic.Name = "btnPastePic"
        Me.btnPastePic.Size = New System.Drawing.Size(25, 28)
        Me.btnPastePic.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.btnPastePic, "Paste a Picture from the Clipboard")
        Me.btnPastePic.UseVisualStyleBackColor = True
        '
        'List2_1
        '
        Me.List2_1.FormattingEnabled = True
        Me.List2_1.Location = New System.Drawing.Point(634, 24)
        Me.List2_1.Name = "List2_1"
        Me.List2_1.Size = New System.Drawing.Size(38, 43)
        Me.List2_1.TabIndex = 78
        Me.List2_1.Visible = False
        '
        'lstSupplier
        '
        Me.lstSupplier.FormattingEnabled = True
        Me.lstSupplier.Location = New System.Drawing.Point(491, 584)
        Me.lstSupplier.Name = "lstSupplier"
        Me.lstSupplier.Size = New System.Drawing.Size(110, 17)
        Me.lstSupplier.TabIndex = 77
        Me.lstSupplier.Visible = False
        '
        'txtWineCounter
        '
        Me.txtWineCounter.Location = New System.Drawing.Point(6, 16)
        Me.txtWineCounter.Name = "txtWineCounter"
        Me.txtWineCounter.Size = New System.Drawing.Size(53, 20)
        Me.txtWineCounter.TabIndex = 76
        Me.txtWineCounter.Text = "0"
        Me.txtWineCounter.Visible = False
        '
        'cmdSearch
        '
        Me.cmdSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
        Me.cmdSearch.Location = New System.Drawing.Point(331, 579)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(28, 23)
        Me.cmdSearch.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.cmdSearch, "Connect to the suppliers Internet site")
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'Text4
        '
        Me.Text4.Location = New System.Drawing.Point(185, 158)
        Me.Text4.MaxLength = 80
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(309, 20)
        Me.Text4.TabIndex = 74
        '
        'cmdWinery
        '
        Me.cmdWinery.Image = CType(resources.GetObject("cmdWinery.Image"), System.Drawing.Image)
        Me.cmdWinery.Location = New System.Drawing.Point(500, 158)
        Me.cmdWinery.Name = "cmdWinery"
        Me.cmdWinery.Size = New System.Drawing.Size(28, 23)
        Me.cmdWinery.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.cmdWinery, "Show Wineries")
        Me.cmdWinery.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.Image = CType(resources.GetObject("btnShow.Image"), System.Drawing.Image)
        Me.btnShow.Location = New System.Drawing.Point(530, 158)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(28, 23)
        Me.btnShow.TabIndex = 72
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(650, 501)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(20, 13)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "g/l"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(650, 475)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 13)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "g/l"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(650, 449)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "% Vol"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(360, 563)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 18)
        Me.Label22.TabIndex = 67
        Me.Label22.Text = "Purchase No.:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Location = New System.Drawing.Point(442, 562)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(174, 18)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Supplier:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(360, 521)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(133, 18)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "Wine Author:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.Location = New System.Drawing.Point(431, 498)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 18)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Acid Contents:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(431, 472)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 18)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "Sugar Contents:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(431, 448)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 18)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Alcohol Contents:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCopyPic
        '
        Me.btnCopyPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopyPic.Image = CType(resources.GetObject("btnCopyPic.Image"), System.Drawing.Image)
        Me.btnCopyPic.Location = New System.Drawing.Point(173, 518)
        Me.btnCopyPic.Name = "btnCopyPic"
        Me.btnCopyPic.Size = New System.Drawing.Size(25, 28)
        Me.btnCopyPic.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.btnCopyPic, "Copy shown picture to the Clipboard")
        Me.btnCopyPic.UseVisualStyleBackColor = True
        '
        'btnDeletePic
        '
        Me.btnDeletePic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeletePic.Image = CType(resources.GetObject("btnDeletePic.Image"), System.Drawing.Image)
        Me.btnDeletePic.Location = New System.Drawing.Point(173, 491)
        Me.btnDeletePic.Name = "btnDeletePic"
        Me.btnDeletePic.Size = New System.Drawing.Size(25, 28)
        Me.btnDeletePic.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.btnDeletePic, "Delete shown Picture")
        Me.btnDeletePic.UseVisualStyleBackColor = True
        '
        'btnNewPic
        '
        Me.btnNewPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewPic.Image = CType(resources.GetObject("btnNewPic.Image"), System.Drawing.Image)
        Me.btnNewPic.Location = New System.Drawing.Point(173, 464)
        Me.btnNewPic.Name = "btnNewPic"
        Me.btnNewPic.Size = New System.Drawing.Size(25, 28)
        Me.btnNewPic.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.btnNewPic, "Import a Picture from Disk")
        Me.btnNewPic.UseVisualStyleBackColor = True
        '
        'txtWineText5
        '
        Me.txtWineText5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWineText5.Location = New System.Drawing.Point(360, 581)
        Me.txtWineText5.Name = "txtWineText5"
        Me.txtWineText5.Size = New System.Drawing.Size(72, 20)
        Me.txtWineText5.TabIndex = 56
        Me.txtWineText5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSupplierID
        '
        Me.txtSupplierID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSupplierID.Location = New System.Drawing.Point(252, 580)
        Me.txtSupplierID.Name = "txtSupplierID"
        Me.txtSupplierID.Size = New System.Drawing.Size(73, 20)
        Me.txtSupplierID.TabIndex = 55
        Me.txtSupplierID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSupplierID.Visible = False
        '
        'cboSupplier
        '
        Me.cboSupplier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSupplier.FormattingEnabled = True
        Me.cboSupplier.Location = New System.Drawing.Point(442, 580)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(230, 21)
        Me.cboSupplier.TabIndex = 54
        '
        'txtWineText4
        '
        Me.txtWineText4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWineText4.Location = New System.Drawing.Point(360, 542)
        Me.txtWineText4.MaxLength = 100
        Me.txtWineText4.Name = "txtWineText4"
        Me.txtWineText4.Size = New System.Drawing.Size(312, 20)
        Me.txtWineText4.TabIndex = 53
        '
        'Text1_3
        '
        Me.Text1_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text1_3.Location = New System.Drawing.Point(599, 498)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Size = New System.Drawing.Size(45, 20)
        Me.Text1_3.TabIndex = 52
        Me.Text1_3.Text = "0"
        Me.Text1_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text1_2
        '
        Me.Text1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text1_2.Location = New System.Drawing.Point(599, 472)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Size = New System.Drawing.Size(45, 20)
        Me.Text1_2.TabIndex = 51
        Me.Text1_2.Text = "0"
        Me.Text1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text1_1
        '
        Me.Text1_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text1_1.Location = New System.Drawing.Point(599, 446)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(45, 20)
        Me.Text1_1.TabIndex = 50
        Me.Text1_1.Text = "0"
        Me.Text1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDeleteLanguage
        '
        Me.btnDeleteLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteLanguage.Location = New System.Drawing.Point(411, 107)
        Me.btnDeleteLanguage.Name = "btnDeleteLanguage"
        Me.btnDeleteLanguage.Size = New System.Drawing.Size(260, 24)
        Me.btnDeleteLanguage.TabIndex = 49
        Me.btnDeleteLanguage.Text = "Delete Language"
        Me.btnDeleteLanguage.UseVisualStyleBackColor = True
        '
        'btnNewLanguage
        '
        Me.btnNewLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewLanguage.Location = New System.Drawing.Point(411, 76)
        Me.btnNewLanguage.Name = "btnNewLanguage"
        Me.btnNewLanguage.Size = New System.Drawing.Size(260, 24)
        Me.btnNewLanguage.TabIndex = 48
        Me.btnNewLanguage.Text = "New Language"
        Me.btnNewLanguage.UseVisualStyleBackColor = True
        '
        'List2
        '
        Me.List2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(412, 23)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(260, 43)
        Me.List2.TabIndex = 47
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(173, 420)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(146, 18)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Wine Blend:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWineText3
        '
        Me.txtWineText3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWineText3.Location = New System.Drawing.Point(326, 420)
        Me.txtWineText3.MaxLength = 150
        Me.txtWineText3.Name = "txtWineText3"
        Me.txtWineText3.Size = New System.Drawing.Size(347, 20)
        Me.txtWineText3.TabIndex = 45
        '
        'txtWineText2
        '
        Me.txtWineText2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWineText2.Location = New System.Drawing.Point(184, 265)
        Me.txtWineText2.Multiline = True
        Me.txtWineText2.Name = "txtWineText2"
        Me.txtWineText2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWineText2.Size = New System.Drawing.Size(489, 149)
        Me.txtWineText2.TabIndex = 43
        '
        'txtPriceDate
        '
        Me.txtPriceDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPriceDate.Location = New System.Drawing.Point(572, 212)
        Me.txtPriceDate.Name = "txtPriceDate"
        Me.txtPriceDate.Size = New System.Drawing.Size(101, 20)
        Me.txtPriceDate.TabIndex = 42
        Me.txtPriceDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboBottleDim
        '
        Me.cboBottleDim.FormattingEnabled = True
        Me.cboBottleDim.Location = New System.Drawing.Point(265, 238)
        Me.cboBottleDim.Name = "cboBottleDim"
        Me.cboBottleDim.Size = New System.Drawing.Size(76, 21)
        Me.cboBottleDim.TabIndex = 41
        '
        'cboCurrency
        '
        Me.cboCurrency.FormattingEnabled = True
        Me.cboCurrency.Location = New System.Drawing.Point(265, 211)
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.Size = New System.Drawing.Size(76, 21)
        Me.cboCurrency.TabIndex = 40
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(18, 213)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 18)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Price a Botle:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWineText1
        '
        Me.txtWineText1.Location = New System.Drawing.Point(184, 237)
        Me.txtWineText1.Name = "txtWineText1"
        Me.txtWineText1.Size = New System.Drawing.Size(75, 20)
        Me.txtWineText1.TabIndex = 37
        Me.txtWineText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWineText0
        '
        Me.txtWineText0.Location = New System.Drawing.Point(184, 211)
        Me.txtWineText0.Name = "txtWineText0"
        Me.txtWineText0.Size = New System.Drawing.Size(75, 20)
        Me.txtWineText0.TabIndex = 36
        Me.txtWineText0.Text = "0"
        Me.txtWineText0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(18, 187)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 18)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Wine Name:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(18, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 18)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Wineyard:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(18, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 18)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Wine Type:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(18, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 18)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Wine Brand:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(18, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 18)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Wine Region:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 18)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Wine Country:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 18)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Wine Text Language:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text1
        '
        Me.Text1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(184, 185)
        Me.Text1.MaxLength = 100
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(489, 22)
        Me.Text1.TabIndex = 28
        '
        'cboWineyard
        '
        Me.cboWineyard.FormattingEnabled = True
        Me.cboWineyard.Location = New System.Drawing.Point(184, 158)
        Me.cboWineyard.Name = "cboWineyard"
        Me.cboWineyard.Size = New System.Drawing.Size(312, 21)
        Me.cboWineyard.TabIndex = 27
        Me.cboWineyard.Visible = False
        '
        'cboType_1
        '
        Me.cboType_1.FormattingEnabled = True
        Me.cboType_1.Location = New System.Drawing.Point(184, 129)
        Me.cboType_1.MaxLength = 50
        Me.cboType_1.Name = "cboType_1"
        Me.cboType_1.Size = New System.Drawing.Size(192, 21)
        Me.cboType_1.TabIndex = 26
        '
        'cboBrand_1
        '
        Me.cboBrand_1.FormattingEnabled = True
        Me.cboBrand_1.Location = New System.Drawing.Point(184, 100)
        Me.cboBrand_1.Name = "cboBrand_1"
        Me.cboBrand_1.Size = New System.Drawing.Size(192, 21)
        Me.cboBrand_1.TabIndex = 25
        '
        'cboRegion_1
        '
        Me.cboRegion_1.FormattingEnabled = True
        Me.cboRegion_1.Location = New System.Drawing.Point(184, 73)
        Me.cboRegion_1.MaxLength = 50
        Me.cboRegion_1.Name = "cboRegion_1"
        Me.cboRegion_1.Size = New System.Drawing.Size(192, 21)
        Me.cboRegion_1.TabIndex = 24
        '
        'cboCountry_1
        '
        Me.cboCountry_1.FormattingEnabled = True
        Me.cboCountry_1.Location = New System.Drawing.Point(184, 46)
        Me.cboCountry_1.MaxLength = 50
        Me.cboCountry_1.Name = "cboCountry_1"
        Me.cboCountry_1.Size = New System.Drawing.Size(192, 21)
        Me.cboCountry_1.TabIndex = 23
        '
        'cboLanguageText
        '
        Me.cboLanguageText.FormattingEnabled = True
        Me.cboLanguageText.Location = New System.Drawing.Point(184, 19)
        Me.cboLanguageText.Name = "cboLanguageText"
        Me.cboLanguageText.Size = New System.Drawing.Size(192, 21)
        Me.cboLanguageText.TabIndex = 22
        '
        'Picture1
        '
        Me.Picture1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(21, 234)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(146, 366)
        Me.Picture1.TabIndex = 58
        Me.Picture1.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(15, 590)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(26, 23)
        Me.cmdHelp.TabIndex = 22
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdMail
        '
        Me.cmdMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMail.Image = CType(resources.GetObject("cmdMail.Image"), System.Drawing.Image)
        Me.cmdMail.Location = New System.Drawing.Point(284, 588)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(26, 23)
        Me.cmdMail.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmdMail, "Mail this Wine information")
        Me.cmdMail.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(252, 589)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(26, 23)
        Me.cmdPrint.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "Print Wine information")
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(218, 589)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(26, 23)
        Me.cmdDelete.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "Delete shown Wine information")
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(186, 589)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(26, 23)
        Me.cmdNew.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmdNew, "Make a new Wine information record")
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'Cmd1
        '
        Me.Cmd1.FileName = "OpenFileDialog1"
        '
        'frmWines
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1018, 623)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdMail)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "frmWines"
        Me.Text = "Wines"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
