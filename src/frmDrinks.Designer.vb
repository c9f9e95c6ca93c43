<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrinks
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrinks))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmdLanguage = New System.Windows.Forms.Button
        Me.cmdType = New System.Windows.Forms.Button
        Me.cmdGroup = New System.Windows.Forms.Button
        Me.cmdCountry = New System.Windows.Forms.Button
        Me.cmdStat = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboType_0 = New System.Windows.Forms.ComboBox
        Me.cboGroup_0 = New System.Windows.Forms.ComboBox
        Me.cboCountry_0 = New System.Windows.Forms.ComboBox
        Me.cboLanguage_0 = New System.Windows.Forms.ComboBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdMail = New System.Windows.Forms.Button
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdDrinksPicShowScreen = New System.Windows.Forms.Button
        Me.btnPaste = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdCopyPic = New System.Windows.Forms.Button
        Me.cmdDeletePic = New System.Windows.Forms.Button
        Me.cmdNewPic = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.cboType_1 = New System.Windows.Forms.ComboBox
        Me.cboGroup_1 = New System.Windows.Forms.ComboBox
        Me.cboCountry_1 = New System.Windows.Forms.ComboBox
        Me.cboLanguage_1 = New System.Windows.Forms.ComboBox
        Me.FrameSearch = New System.Windows.Forms.GroupBox
        Me.btnFindKeyword = New System.Windows.Forms.Button
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Frame1.Controls.Add(Me.cmdLanguage)
        Me.Frame1.Controls.Add(Me.cmdType)
        Me.Frame1.Controls.Add(Me.cmdGroup)
        Me.Frame1.Controls.Add(Me.cmdCountry)
        Me.Frame1.Controls.Add(Me.cmdStat)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.cboType_0)
        Me.Frame1.Controls.Add(Me.cboGroup_0)
        Me.Frame1.Controls.Add(Me.cboCountry_0)
        Me.Frame1.Controls.Add(Me.cboLanguage_0)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.Location = New System.Drawing.Point(7, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(295, 182)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Drinks Options:"
        '
        'cmdLanguage
        '
        Me.cmdLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLanguage.Image = CType(resources.GetObject("cmdLanguage.Image"), System.Drawing.Image)
        Me.cmdLanguage.Location = New System.Drawing.Point(176, 31)
        Me.cmdLanguage.Name = "cmdLanguage"
        Me.cmdLanguage.Size = New System.Drawing.Size(36, 21)
        Me.cmdLanguage.TabIndex = 12
        Me.cmdLanguage.UseVisualStyleBackColor = True
        '
        'cmdType
        '
        Me.cmdType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdType.Image = CType(resources.GetObject("cmdType.Image"), System.Drawing.Image)
        Me.cmdType.Location = New System.Drawing.Point(218, 147)
        Me.cmdType.Name = "cmdType"
        Me.cmdType.Size = New System.Drawing.Size(65, 21)
        Me.cmdType.TabIndex = 11
        Me.cmdType.UseVisualStyleBackColor = True
        '
        'cmdGroup
        '
        Me.cmdGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGroup.Image = CType(resources.GetObject("cmdGroup.Image"), System.Drawing.Image)
        Me.cmdGroup.Location = New System.Drawing.Point(218, 109)
        Me.cmdGroup.Name = "cmdGroup"
        Me.cmdGroup.Size = New System.Drawing.Size(65, 21)
        Me.cmdGroup.TabIndex = 10
        Me.cmdGroup.UseVisualStyleBackColor = True
        '
        'cmdCountry
        '
        Me.cmdCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCountry.Image = CType(resources.GetObject("cmdCountry.Image"), System.Drawing.Image)
        Me.cmdCountry.Location = New System.Drawing.Point(218, 72)
        Me.cmdCountry.Name = "cmdCountry"
        Me.cmdCountry.Size = New System.Drawing.Size(65, 21)
        Me.cmdCountry.TabIndex = 9
        Me.cmdCountry.UseVisualStyleBackColor = True
        '
        'cmdStat
        '
        Me.cmdStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStat.Location = New System.Drawing.Point(218, 32)
        Me.cmdStat.Name = "cmdStat"
        Me.cmdStat.Size = New System.Drawing.Size(65, 21)
        Me.cmdStat.TabIndex = 8
        Me.cmdStat.Text = "0"
        Me.cmdStat.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Drinks Type:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Drinks Group:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Drinks Country:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Drinks Language:"
        '
        'cboType_0
        '
        Me.cboType_0.FormattingEnabled = True
        Me.cboType_0.Location = New System.Drawing.Point(13, 147)
        Me.cboType_0.Name = "cboType_0"
        Me.cboType_0.Size = New System.Drawing.Size(195, 21)
        Me.cboType_0.TabIndex = 3
        '
        'cboGroup_0
        '
        Me.cboGroup_0.FormattingEnabled = True
        Me.cboGroup_0.Location = New System.Drawing.Point(13, 109)
        Me.cboGroup_0.Name = "cboGroup_0"
        Me.cboGroup_0.Size = New System.Drawing.Size(195, 21)
        Me.cboGroup_0.TabIndex = 2
        '
        'cboCountry_0
        '
        Me.cboCountry_0.FormattingEnabled = True
        Me.cboCountry_0.Location = New System.Drawing.Point(13, 72)
        Me.cboCountry_0.Name = "cboCountry_0"
        Me.cboCountry_0.Size = New System.Drawing.Size(195, 21)
        Me.cboCountry_0.TabIndex = 1
        '
        'cboLanguage_0
        '
        Me.cboLanguage_0.FormattingEnabled = True
        Me.cboLanguage_0.Location = New System.Drawing.Point(13, 32)
        Me.cboLanguage_0.Name = "cboLanguage_0"
        Me.cboLanguage_0.Size = New System.Drawing.Size(157, 21)
        Me.cboLanguage_0.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Frame2.Controls.Add(Me.cmdHelp)
        Me.Frame2.Controls.Add(Me.cmdMail)
        Me.Frame2.Controls.Add(Me.List1_1)
        Me.Frame2.Controls.Add(Me.cmdPrint)
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.Controls.Add(Me.cmdDelete)
        Me.Frame2.Controls.Add(Me.cmdNew)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.Location = New System.Drawing.Point(9, 200)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(293, 393)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Drinks in the Database:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(6, 365)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(26, 23)
        Me.cmdHelp.TabIndex = 17
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdMail
        '
        Me.cmdMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMail.Image = CType(resources.GetObject("cmdMail.Image"), System.Drawing.Image)
        Me.cmdMail.Location = New System.Drawing.Point(255, 364)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(26, 23)
        Me.cmdMail.TabIndex = 16
        Me.cmdMail.UseVisualStyleBackColor = True
        '
        'List1_1
        '
        Me.List1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(176, 19)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(105, 342)
        Me.List1_1.TabIndex = 1
        Me.List1_1.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(223, 365)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(26, 23)
        Me.cmdPrint.TabIndex = 15
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'List1
        '
        Me.List1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.FormattingEnabled = True
        Me.List1.HorizontalScrollbar = True
        Me.List1.Location = New System.Drawing.Point(7, 19)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(274, 342)
        Me.List1.TabIndex = 0
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(189, 365)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(26, 23)
        Me.cmdDelete.TabIndex = 14
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(157, 365)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(26, 23)
        Me.cmdNew.TabIndex = 13
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Frame3.Controls.Add(Me.cmdDrinksPicShowScreen)
        Me.Frame3.Controls.Add(Me.btnPaste)
        Me.Frame3.Controls.Add(Me.cmdSearch)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.cmdCopyPic)
        Me.Frame3.Controls.Add(Me.cmdDeletePic)
        Me.Frame3.Controls.Add(Me.cmdNewPic)
        Me.Frame3.Controls.Add(Me.Frame4)
        Me.Frame3.Controls.Add(Me.Text6)
        Me.Frame3.Controls.Add(Me.Text5)
        Me.Frame3.Controls.Add(Me.Text4)
        Me.Frame3.Controls.Add(Me.Text3)
        Me.Frame3.Controls.Add(Me.Text2)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.cboType_1)
        Me.Frame3.Controls.Add(Me.cboGroup_1)
        Me.Frame3.Controls.Add(Me.cboCountry_1)
        Me.Frame3.Controls.Add(Me.cboLanguage_1)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.Location = New System.Drawing.Point(312, 8)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(723, 585)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "The Drink"
        '
        'cmdDrinksPicShowScreen
        '
        Me.cmdDrinksPicShowScreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDrinksPicShowScreen.Image = CType(resources.GetObject("cmdDrinksPicShowScreen.Image"), System.Drawing.Image)
        Me.cmdDrinksPicShowScreen.Location = New System.Drawing.Point(643, 556)
        Me.cmdDrinksPicShowScreen.Name = "cmdDrinksPicShowScreen"
        Me.cmdDrinksPicShowScreen.Size = New System.Drawing.Size(25, 23)
        Me.cmdDrinksPicShowScreen.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.cmdDrinksPicShowScreen, "Show Picture natural size")
        Me.cmdDrinksPicShowScreen.UseVisualStyleBackColor = True
        '
        'btnPaste
        '
        Me.btnPaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.Location = New System.Drawing.Point(611, 556)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(26, 23)
        Me.btnPaste.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.btnPaste, "Paste Picture from the Clipboard")
        Me.btnPaste.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
        Me.cmdSearch.Location = New System.Drawing.Point(215, 32)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(61, 60)
        Me.cmdSearch.TabIndex = 25
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(512, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Notes:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Location = New System.Drawing.Point(282, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 15)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Author:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 387)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Preparations:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(5, 214)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Serves:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 242)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Ingredients:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Drinks Name:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Drinks Type:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Drinks Group:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Drinks Country:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Drinks Language:"
        '
        'cmdCopyPic
        '
        Me.cmdCopyPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCopyPic.Image = CType(resources.GetObject("cmdCopyPic.Image"), System.Drawing.Image)
        Me.cmdCopyPic.Location = New System.Drawing.Point(579, 556)
        Me.cmdCopyPic.Name = "cmdCopyPic"
        Me.cmdCopyPic.Size = New System.Drawing.Size(26, 23)
        Me.cmdCopyPic.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.cmdCopyPic, "Copy Picture to the Clipboard")
        Me.cmdCopyPic.UseVisualStyleBackColor = True
        '
        'cmdDeletePic
        '
        Me.cmdDeletePic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeletePic.Image = CType(resources.GetObject("cmdDeletePic.Image"), System.Drawing.Image)
        Me.cmdDeletePic.Location = New System.Drawing.Point(547, 556)
        Me.cmdDeletePic.Name = "cmdDeletePic"
        Me.cmdDeletePic.Size = New System.Drawing.Size(26, 23)
        Me.cmdDeletePic.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdDeletePic, "Delete this Picture")
        Me.cmdDeletePic.UseVisualStyleBackColor = True
        '
        'cmdNewPic
        '
        Me.cmdNewPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewPic.Image = CType(resources.GetObject("cmdNewPic.Image"), System.Drawing.Image)
        Me.cmdNewPic.Location = New System.Drawing.Point(515, 556)
        Me.cmdNewPic.Name = "cmdNewPic"
        Me.cmdNewPic.Size = New System.Drawing.Size(26, 23)
        Me.cmdNewPic.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cmdNewPic, "New Picture")
        Me.cmdNewPic.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Frame4.Controls.Add(Me.Picture1)
        Me.Frame4.Location = New System.Drawing.Point(515, 314)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(202, 236)
        Me.Frame4.TabIndex = 11
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Drinks Picture:"
        '
        'Picture1
        '
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(6, 21)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(190, 209)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = False
        '
        'Text6
        '
        Me.Text6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text6.Location = New System.Drawing.Point(515, 72)
        Me.Text6.Multiline = True
        Me.Text6.Name = "Text6"
        Me.Text6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text6.Size = New System.Drawing.Size(201, 236)
        Me.Text6.TabIndex = 10
        '
        'Text5
        '
        Me.Text5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text5.Location = New System.Drawing.Point(383, 31)
        Me.Text5.MaxLength = 100
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(333, 20)
        Me.Text5.TabIndex = 9
        '
        'Text4
        '
        Me.Text4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text4.Location = New System.Drawing.Point(6, 403)
        Me.Text4.Multiline = True
        Me.Text4.Name = "Text4"
        Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text4.Size = New System.Drawing.Size(493, 176)
        Me.Text4.TabIndex = 8
        '
        'Text3
        '
        Me.Text3.Location = New System.Drawing.Point(125, 211)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(64, 20)
        Me.Text3.TabIndex = 7
        Me.Text3.Text = "0"
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text2
        '
        Me.Text2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text2.Location = New System.Drawing.Point(6, 258)
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(490, 126)
        Me.Text2.TabIndex = 6
        '
        'Text1
        '
        Me.Text1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text1.Location = New System.Drawing.Point(9, 187)
        Me.Text1.MaxLength = 80
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(490, 20)
        Me.Text1.TabIndex = 5
        '
        'cboType_1
        '
        Me.cboType_1.FormattingEnabled = True
        Me.cboType_1.Location = New System.Drawing.Point(9, 147)
        Me.cboType_1.Name = "cboType_1"
        Me.cboType_1.Size = New System.Drawing.Size(195, 21)
        Me.cboType_1.TabIndex = 4
        '
        'cboGroup_1
        '
        Me.cboGroup_1.FormattingEnabled = True
        Me.cboGroup_1.Location = New System.Drawing.Point(9, 109)
        Me.cboGroup_1.Name = "cboGroup_1"
        Me.cboGroup_1.Size = New System.Drawing.Size(195, 21)
        Me.cboGroup_1.TabIndex = 3
        '
        'cboCountry_1
        '
        Me.cboCountry_1.FormattingEnabled = True
        Me.cboCountry_1.Location = New System.Drawing.Point(9, 72)
        Me.cboCountry_1.Name = "cboCountry_1"
        Me.cboCountry_1.Size = New System.Drawing.Size(195, 21)
        Me.cboCountry_1.TabIndex = 2
        '
        'cboLanguage_1
        '
        Me.cboLanguage_1.FormattingEnabled = True
        Me.cboLanguage_1.Location = New System.Drawing.Point(9, 32)
        Me.cboLanguage_1.Name = "cboLanguage_1"
        Me.cboLanguage_1.Size = New System.Drawing.Size(195, 21)
        Me.cboLanguage_1.TabIndex = 1
        '
        'FrameSearch
        '
        Me.FrameSearch.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.FrameSearch.Controls.Add(Me.btnFindKeyword)
        Me.FrameSearch.Controls.Add(Me.Option2)
        Me.FrameSearch.Controls.Add(Me.Option1)
        Me.FrameSearch.Controls.Add(Me.Label15)
        Me.FrameSearch.Controls.Add(Me.txtSearch)
        Me.FrameSearch.Location = New System.Drawing.Point(441, 8)
        Me.FrameSearch.Name = "FrameSearch"
        Me.FrameSearch.Size = New System.Drawing.Size(370, 195)
        Me.FrameSearch.TabIndex = 65
        Me.FrameSearch.TabStop = False
        Me.FrameSearch.Visible = False
        '
        'btnFindKeyword
        '
        Me.btnFindKeyword.Image = CType(resources.GetObject("btnFindKeyword.Image"), System.Drawing.Image)
        Me.btnFindKeyword.Location = New System.Drawing.Point(8, 130)
        Me.btnFindKeyword.Name = "btnFindKeyword"
        Me.btnFindKeyword.Size = New System.Drawing.Size(356, 53)
        Me.btnFindKeyword.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.btnFindKeyword, "Search for Recipes")
        Me.btnFindKeyword.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Checked = True
        Me.Option2.Location = New System.Drawing.Point(6, 87)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(127, 17)
        Me.Option2.TabIndex = 67
        Me.Option2.TabStop = True
        Me.Option2.Text = "Search Recipe Name"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Location = New System.Drawing.Point(6, 64)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(125, 17)
        Me.Option1.TabIndex = 66
        Me.Option1.Text = "Search in Ingredients"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "Search for:"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(6, 35)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(356, 20)
        Me.txtSearch.TabIndex = 64
        '
        'Cmd1
        '
        Me.Cmd1.FileName = "OpenFileDialog1"
        '
        'frmDrinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1047, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrameSearch)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDrinks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Drinks"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameSearch.ResumeLayout(False)
        Me.FrameSearch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboType_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGroup_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage_0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboType_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboGroup_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCopyPic As System.Windows.Forms.Button
    Friend WithEvents cmdDeletePic As System.Windows.Forms.Button
    Friend WithEvents cmdNewPic As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdMail As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdType As System.Windows.Forms.Button
    Friend WithEvents cmdGroup As System.Windows.Forms.Button
    Friend WithEvents cmdCountry As System.Windows.Forms.Button
    Friend WithEvents cmdStat As System.Windows.Forms.Button
    Friend WithEvents cmdLanguage As System.Windows.Forms.Button
    Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents FrameSearch As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindKeyword As System.Windows.Forms.Button
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdDrinksPicShowScreen As System.Windows.Forms.Button
End Class
