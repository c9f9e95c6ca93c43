Partial Class frmWineyards
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWineyards))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lstRegion = New System.Windows.Forms.ListBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.cboRegion = New System.Windows.Forms.ComboBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.Tab1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.btnStartPrinting = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Option0 = New System.Windows.Forms.RadioButton
        Me.cboRegion1_1 = New System.Windows.Forms.ListBox
        Me.txtRegionID = New System.Windows.Forms.TextBox
        Me.btnConnectInternet = New System.Windows.Forms.Button
        Me.btnConnectMail = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtYard7 = New System.Windows.Forms.TextBox
        Me.txtYard6 = New System.Windows.Forms.TextBox
        Me.txtYard5 = New System.Windows.Forms.TextBox
        Me.txtYard4 = New System.Windows.Forms.TextBox
        Me.txtYard3 = New System.Windows.Forms.TextBox
        Me.txtYard2 = New System.Windows.Forms.TextBox
        Me.txtYard1 = New System.Windows.Forms.TextBox
        Me.txtYard0 = New System.Windows.Forms.TextBox
        Me.cboRegion1 = New System.Windows.Forms.ComboBox
        Me.cboCountry1 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtYard20 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnMail3 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboCurrency2 = New System.Windows.Forms.ComboBox
        Me.Check3 = New System.Windows.Forms.CheckBox
        Me.txtYard19 = New System.Windows.Forms.TextBox
        Me.txtYard18 = New System.Windows.Forms.TextBox
        Me.txtYard17 = New System.Windows.Forms.TextBox
        Me.txtYard16 = New System.Windows.Forms.TextBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.btnMail2 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboCurrency1 = New System.Windows.Forms.ComboBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.txtYard15 = New System.Windows.Forms.TextBox
        Me.txtYard14 = New System.Windows.Forms.TextBox
        Me.txtYard13 = New System.Windows.Forms.TextBox
        Me.txtYard12 = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.btnMail1 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboCurrency0 = New System.Windows.Forms.ComboBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.txtYard11 = New System.Windows.Forms.TextBox
        Me.txtYard10 = New System.Windows.Forms.TextBox
        Me.txtYard9 = New System.Windows.Forms.TextBox
        Me.txtYard8 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnPaste = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnDeletePic = New System.Windows.Forms.Button
        Me.btnNewPic = New System.Windows.Forms.Button
        Me.List2_1 = New System.Windows.Forms.ListBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.txtPic1 = New System.Windows.Forms.TextBox
        Me.List2 = New System.Windows.Forms.ListBox
        Me.txtPic0 = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnCopyMap = New System.Windows.Forms.Button
        Me.btnPasteMap = New System.Windows.Forms.Button
        Me.btnNewMap = New System.Windows.Forms.Button
        Me.btnDelMap = New System.Windows.Forms.Button
        Me.Picture2 = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.List3_1 = New System.Windows.Forms.ListBox
        Me.List3 = New System.Windows.Forms.ListBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        'Frame1
        Me.Frame1.Controls.Add(Me.lstRegion)
        Me.Frame1.Controls.Add(Me.List1_1)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.List1)
        Me.Frame1.Controls.Add(Me.cboRegion)
        Me.Frame1.Controls.Add(Me.cboCountry)
        Me.Frame1.Location = New System.Drawing.Point(13, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(183, 495)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        'lstRegion
        Me.lstRegion.FormattingEnabled = True
        Me.lstRegion.Location = New System.Drawing.Point(56, 77)
        Me.lstRegion.Name = "lstRegion"
        Me.lstRegion.Size = New System.Drawing.Size(102, 17)
        Me.lstRegion.TabIndex = 7
        Me.lstRegion.Visible = False
        'List1_1
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(127, 121)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(46, 368)
        Me.List1_1.TabIndex = 6
        Me.List1_1.Visible = False
        'Label3
        Me.Label3.Location = New System.Drawing.Point(7, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(169, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Wineyards:"
        'Label2
        Me.Label2.Location = New System.Drawing.Point(10, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Wine Region:"
        'Label1
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Country:"
        'List1
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(10, 121)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(166, 368)
        Me.List1.TabIndex = 2
        'cboRegion
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(10, 74)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(167, 21)
        Me.cboRegion.TabIndex = 1
        'cboCountry
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(10, 32)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(167, 21)
        Me.cboCountry.TabIndex = 0
        'Tab1
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.Tab1.Controls.Add(Me.TabPage5)
        Me.Tab1.Location = New System.Drawing.Point(206, 22)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(404, 458)
        Me.Tab1.TabIndex = 1
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(396, 432)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Information"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Frame5)
        Me.GroupBox1.Controls.Add(Me.cboRegion1_1)
        Me.GroupBox1.Controls.Add(Me.txtRegionID)
        Me.GroupBox1.Controls.Add(Me.btnConnectInternet)
        Me.GroupBox1.Controls.Add(Me.btnConnectMail)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtYard7)
        Me.GroupBox1.Controls.Add(Me.txtYard6)
        Me.GroupBox1.Controls.Add(Me.txtYard5)
        Me.GroupBox1.Controls.Add(Me.txtYard4)
        Me.GroupBox1.Controls.Add(Me.txtYard3)
        Me.GroupBox1.Controls.Add(Me.txtYard2)
        Me.GroupBox1.Controls.Add(Me.txtYard1)
        Me.GroupBox1.Controls.Add(Me.txtYard0)
        Me.GroupBox1.Controls.Add(Me.cboRegion1)
        Me.GroupBox1.Controls.Add(Me.cboCountry1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 415)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        'Frame5
        Me.Frame5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Frame5.Controls.Add(Me.btnStartPrinting)
        Me.Frame5.Controls.Add(Me.GroupBox3)
        Me.Frame5.Controls.Add(Me.GroupBox2)
        Me.Frame5.Location = New System.Drawing.Point(0, 188)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(197, 227)
        Me.Frame5.TabIndex = 22
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Print Options:"
        Me.Frame5.Visible = False
        'btnStartPrinting
        Me.btnStartPrinting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartPrinting.Location = New System.Drawing.Point(7, 179)
        Me.btnStartPrinting.Name = "btnStartPrinting"
        Me.btnStartPrinting.Size = New System.Drawing.Size(183, 38)
        Me.btnStartPrinting.TabIndex = 3
        Me.btnStartPrinting.Text = "Start Printing"
        Me.btnStartPrinting.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Option3)
        Me.GroupBox3.Controls.Add(Me.Option2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 77)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        'Option3
        Me.Option3.AutoSize = True
        Me.Option3.Location = New System.Drawing.Point(15, 42)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(144, 17)
        Me.Option3.TabIndex = 2
        Me.Option3.TabStop = True
        Me.Option3.Text = "Use MS Word for printing"
        Me.Option3.UseVisualStyleBackColor = True
        'Option2
        Me.Option2.AutoSize = True
        Me.Option2.Checked = True
        Me.Option2.Location = New System.Drawing.Point(15, 19)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(158, 17)
        Me.Option2.TabIndex = 1
        Me.Option2.TabStop = True
        Me.Option2.Text = "Use Windows default printer"
        Me.Option2.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Option1)
        Me.GroupBox2.Controls.Add(Me.Option0)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 71)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        'Option1
        Me.Option1.AutoSize = True
        Me.Option1.Location = New System.Drawing.Point(15, 41)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(112, 17)
        Me.Option1.TabIndex = 1
        Me.Option1.TabStop = True
        Me.Option1.Text = "Print all Wineyards"
        Me.Option1.UseVisualStyleBackColor = True
        'Option0
        Me.Option0.AutoSize = True
        Me.Option0.Checked = True
        Me.Option0.Location = New System.Drawing.Point(15, 18)
        Me.Option0.Name = "Option0"
        Me.Option0.Size = New System.Drawing.Size(113, 17)
        Me.Option0.TabIndex = 0
        Me.Option0.TabStop = True
        Me.Option0.Text = "Print this Wineyard"
        Me.Option0.UseVisualStyleBackColor = True
        'cboRegion1_1
        Me.cboRegion1_1.FormattingEnabled = True
        Me.cboRegion1_1.Location = New System.Drawing.Point(147, 48)
        Me.cboRegion1_1.Name = "cboRegion1_1"
        Me.cboRegion1_1.Size = New System.Drawing.Size(102, 17)
        Me.cboRegion1_1.TabIndex = 23
        Me.cboRegion1_1.Visible = False
        'txtRegionID
        Me.txtRegionID.Location = New System.Drawing.Point(295, 48)
        Me.txtRegionID.Name = "txtRegionID"
        Me.txtRegionID.Size = New System.Drawing.Size(64, 20)
        Me.txtRegionID.TabIndex = 22
        Me.txtRegionID.Visible = False
        'btnConnectInternet
        Me.btnConnectInternet.Enabled = False
        Me.btnConnectInternet.Image = CType(resources.GetObject("btnConnectInternet.Image"), System.Drawing.Image)
        Me.btnConnectInternet.Location = New System.Drawing.Point(355, 388)
        Me.btnConnectInternet.Name = "btnConnectInternet"
        Me.btnConnectInternet.Size = New System.Drawing.Size(19, 27)
        Me.btnConnectInternet.TabIndex = 21
        Me.btnConnectInternet.UseVisualStyleBackColor = True
        'btnConnectMail
        Me.btnConnectMail.Enabled = False
        Me.btnConnectMail.Image = CType(resources.GetObject("btnConnectMail.Image"), System.Drawing.Image)
        Me.btnConnectMail.Location = New System.Drawing.Point(355, 357)
        Me.btnConnectMail.Name = "btnConnectMail"
        Me.btnConnectMail.Size = New System.Drawing.Size(19, 25)
        Me.btnConnectMail.TabIndex = 20
        Me.btnConnectMail.Text = "Send Mail to this Wineyard"
        Me.btnConnectMail.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.Location = New System.Drawing.Point(6, 389)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Internet URL:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label12
        Me.Label12.Location = New System.Drawing.Point(6, 363)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Email Address:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label11
        Me.Label11.Location = New System.Drawing.Point(6, 328)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 18)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Fax No.:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.Location = New System.Drawing.Point(6, 302)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 18)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Phone No.:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label9
        Me.Label9.Location = New System.Drawing.Point(6, 276)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 18)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Contact Person:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label8
        Me.Label8.Location = New System.Drawing.Point(6, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Address:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.Location = New System.Drawing.Point(6, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 44)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Wineyard Description:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Me.Label6.Location = New System.Drawing.Point(6, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Yard Name:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.Location = New System.Drawing.Point(6, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Wine Region:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Country:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtYard7
        Me.txtYard7.Location = New System.Drawing.Point(122, 389)
        Me.txtYard7.Name = "txtYard7"
        Me.txtYard7.Size = New System.Drawing.Size(232, 20)
        Me.txtYard7.TabIndex = 9
        'txtYard6
        Me.txtYard6.Location = New System.Drawing.Point(122, 363)
        Me.txtYard6.Name = "txtYard6"
        Me.txtYard6.Size = New System.Drawing.Size(232, 20)
        Me.txtYard6.TabIndex = 8
        'txtYard5
        Me.txtYard5.Location = New System.Drawing.Point(122, 328)
        Me.txtYard5.Name = "txtYard5"
        Me.txtYard5.Size = New System.Drawing.Size(162, 20)
        Me.txtYard5.TabIndex = 7
        'txtYard4
        Me.txtYard4.Location = New System.Drawing.Point(122, 302)
        Me.txtYard4.Name = "txtYard4"
        Me.txtYard4.Size = New System.Drawing.Size(162, 20)
        Me.txtYard4.TabIndex = 6
        'txtYard3
        Me.txtYard3.Location = New System.Drawing.Point(122, 276)
        Me.txtYard3.Name = "txtYard3"
        Me.txtYard3.Size = New System.Drawing.Size(238, 20)
        Me.txtYard3.TabIndex = 5
        'txtYard2
        Me.txtYard2.Location = New System.Drawing.Point(122, 203)
        Me.txtYard2.Multiline = True
        Me.txtYard2.Name = "txtYard2"
        Me.txtYard2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtYard2.Size = New System.Drawing.Size(238, 67)
        Me.txtYard2.TabIndex = 4
        'txtYard1
        Me.txtYard1.Location = New System.Drawing.Point(122, 109)
        Me.txtYard1.Multiline = True
        Me.txtYard1.Name = "txtYard1"
        Me.txtYard1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtYard1.Size = New System.Drawing.Size(238, 88)
        Me.txtYard1.TabIndex = 3
        'txtYard0
        Me.txtYard0.Location = New System.Drawing.Point(122, 83)
        Me.txtYard0.Name = "txtYard0"
        Me.txtYard0.Size = New System.Drawing.Size(238, 20)
        Me.txtYard0.TabIndex = 2
        'cboRegion1
        Me.cboRegion1.FormattingEnabled = True
        Me.cboRegion1.Location = New System.Drawing.Point(122, 46)
        Me.cboRegion1.Name = "cboRegion1"
        Me.cboRegion1.Size = New System.Drawing.Size(163, 21)
        Me.cboRegion1.TabIndex = 1
        'cboCountry1
        Me.cboCountry1.FormattingEnabled = True
        Me.cboCountry1.Location = New System.Drawing.Point(122, 19)
        Me.cboCountry1.Name = "cboCountry1"
        Me.cboCountry1.Size = New System.Drawing.Size(163, 21)
        Me.cboCountry1.TabIndex = 0
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.Frame4)
        Me.TabPage2.Controls.Add(Me.Frame3)
        Me.TabPage2.Controls.Add(Me.Frame2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(396, 432)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Facility"
        'Frame4
        Me.Frame4.Controls.Add(Me.Label24)
        Me.Frame4.Controls.Add(Me.txtYard20)
        Me.Frame4.Controls.Add(Me.Label29)
        Me.Frame4.Controls.Add(Me.btnMail3)
        Me.Frame4.Controls.Add(Me.Label25)
        Me.Frame4.Controls.Add(Me.Label26)
        Me.Frame4.Controls.Add(Me.Label27)
        Me.Frame4.Controls.Add(Me.Label28)
        Me.Frame4.Controls.Add(Me.cboCurrency2)
        Me.Frame4.Controls.Add(Me.Check3)
        Me.Frame4.Controls.Add(Me.txtYard19)
        Me.Frame4.Controls.Add(Me.txtYard18)
        Me.Frame4.Controls.Add(Me.txtYard17)
        Me.Frame4.Controls.Add(Me.txtYard16)
        Me.Frame4.Location = New System.Drawing.Point(12, 288)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(374, 138)
        Me.Frame4.TabIndex = 2
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Tasting:"
        'Label24
        Me.Label24.Location = New System.Drawing.Point(4, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(170, 18)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "Booking office Email:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtYard20
        Me.txtYard20.Location = New System.Drawing.Point(180, 112)
        Me.txtYard20.Name = "txtYard20"
        Me.txtYard20.Size = New System.Drawing.Size(171, 20)
        Me.txtYard20.TabIndex = 30
        'Label29
        Me.Label29.Location = New System.Drawing.Point(251, 64)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 18)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "To"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnMail3
        Me.btnMail3.Enabled = False
        Me.btnMail3.Image = CType(resources.GetObject("btnMail3.Image"), System.Drawing.Image)
        Me.btnMail3.Location = New System.Drawing.Point(354, 112)
        Me.btnMail3.Name = "btnMail3"
        Me.btnMail3.Size = New System.Drawing.Size(17, 17)
        Me.btnMail3.TabIndex = 28
        Me.btnMail3.UseVisualStyleBackColor = True
        'Label25
        Me.Label25.Location = New System.Drawing.Point(4, 92)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(170, 18)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Booking office Telephone No.:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label26
        Me.Label26.Location = New System.Drawing.Point(7, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(167, 18)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "Time from:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label27
        Me.Label27.Location = New System.Drawing.Point(51, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(123, 18)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "Price a person:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label28
        Me.Label28.Location = New System.Drawing.Point(53, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(248, 18)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "Possibility of wine tasting ?"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboCurrency2
        Me.cboCurrency2.FormattingEnabled = True
        Me.cboCurrency2.Location = New System.Drawing.Point(256, 37)
        Me.cboCurrency2.Name = "cboCurrency2"
        Me.cboCurrency2.Size = New System.Drawing.Size(64, 21)
        Me.cboCurrency2.TabIndex = 22
        'Check3
        Me.Check3.AutoSize = True
        Me.Check3.Location = New System.Drawing.Point(307, 17)
        Me.Check3.Name = "Check3"
        Me.Check3.Size = New System.Drawing.Size(15, 14)
        Me.Check3.TabIndex = 21
        Me.Check3.UseVisualStyleBackColor = True
        'txtYard19
        Me.txtYard19.Location = New System.Drawing.Point(180, 90)
        Me.txtYard19.Name = "txtYard19"
        Me.txtYard19.Size = New System.Drawing.Size(171, 20)
        Me.txtYard19.TabIndex = 20
        'txtYard18
        Me.txtYard18.Location = New System.Drawing.Point(283, 62)
        Me.txtYard18.Name = "txtYard18"
        Me.txtYard18.Size = New System.Drawing.Size(70, 20)
        Me.txtYard18.TabIndex = 19
        'txtYard17
        Me.txtYard17.Location = New System.Drawing.Point(180, 64)
        Me.txtYard17.Name = "txtYard17"
        Me.txtYard17.Size = New System.Drawing.Size(68, 20)
        Me.txtYard17.TabIndex = 18
        'txtYard16
        Me.txtYard16.Location = New System.Drawing.Point(180, 40)
        Me.txtYard16.Name = "txtYard16"
        Me.txtYard16.Size = New System.Drawing.Size(70, 20)
        Me.txtYard16.TabIndex = 17
        'Frame3
        Me.Frame3.Controls.Add(Me.btnMail2)
        Me.Frame3.Controls.Add(Me.Label19)
        Me.Frame3.Controls.Add(Me.Label20)
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Controls.Add(Me.Label22)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Controls.Add(Me.cboCurrency1)
        Me.Frame3.Controls.Add(Me.Check2)
        Me.Frame3.Controls.Add(Me.txtYard15)
        Me.Frame3.Controls.Add(Me.txtYard14)
        Me.Frame3.Controls.Add(Me.txtYard13)
        Me.Frame3.Controls.Add(Me.txtYard12)
        Me.Frame3.Location = New System.Drawing.Point(12, 149)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(374, 133)
        Me.Frame3.TabIndex = 1
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Holidays:"
        'btnMail2
        Me.btnMail2.Enabled = False
        Me.btnMail2.Image = CType(resources.GetObject("btnMail2.Image"), System.Drawing.Image)
        Me.btnMail2.Location = New System.Drawing.Point(354, 104)
        Me.btnMail2.Name = "btnMail2"
        Me.btnMail2.Size = New System.Drawing.Size(17, 17)
        Me.btnMail2.TabIndex = 28
        Me.btnMail2.UseVisualStyleBackColor = True
        'Label19
        Me.Label19.Location = New System.Drawing.Point(4, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(170, 18)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "Booking office Email:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label20
        Me.Label20.Location = New System.Drawing.Point(4, 84)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(170, 18)
        Me.Label20.TabIndex = 26
        Me.Label20.Text = "Booking office fax no.:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label21
        Me.Label21.Location = New System.Drawing.Point(7, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(167, 18)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Booking office telephone no.:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label22
        Me.Label22.Location = New System.Drawing.Point(51, 37)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(123, 18)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Price a night:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label23
        Me.Label23.Location = New System.Drawing.Point(53, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(248, 18)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Possibility of Holidays ?"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboCurrency1
        Me.cboCurrency1.FormattingEnabled = True
        Me.cboCurrency1.Location = New System.Drawing.Point(256, 34)
        Me.cboCurrency1.Name = "cboCurrency1"
        Me.cboCurrency1.Size = New System.Drawing.Size(64, 21)
        Me.cboCurrency1.TabIndex = 22
        'Check2
        Me.Check2.AutoSize = True
        Me.Check2.Location = New System.Drawing.Point(307, 14)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(15, 14)
        Me.Check2.TabIndex = 21
        Me.Check2.UseVisualStyleBackColor = True
        'txtYard15
        Me.txtYard15.Location = New System.Drawing.Point(180, 102)
        Me.txtYard15.Name = "txtYard15"
        Me.txtYard15.Size = New System.Drawing.Size(171, 20)
        Me.txtYard15.TabIndex = 20
        'txtYard14
        Me.txtYard14.Location = New System.Drawing.Point(180, 82)
        Me.txtYard14.Name = "txtYard14"
        Me.txtYard14.Size = New System.Drawing.Size(186, 20)
        Me.txtYard14.TabIndex = 19
        'txtYard13
        Me.txtYard13.Location = New System.Drawing.Point(180, 61)
        Me.txtYard13.Name = "txtYard13"
        Me.txtYard13.Size = New System.Drawing.Size(186, 20)
        Me.txtYard13.TabIndex = 18
        'txtYard12
        Me.txtYard12.Location = New System.Drawing.Point(180, 37)
        Me.txtYard12.Name = "txtYard12"
        Me.txtYard12.Size = New System.Drawing.Size(70, 20)
        Me.txtYard12.TabIndex = 17
        'Frame2
        Me.Frame2.Controls.Add(Me.btnMail1)
        Me.Frame2.Controls.Add(Me.Label18)
        Me.Frame2.Controls.Add(Me.Label17)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.cboCurrency0)
        Me.Frame2.Controls.Add(Me.Check1)
        Me.Frame2.Controls.Add(Me.txtYard11)
        Me.Frame2.Controls.Add(Me.txtYard10)
        Me.Frame2.Controls.Add(Me.txtYard9)
        Me.Frame2.Controls.Add(Me.txtYard8)
        Me.Frame2.Location = New System.Drawing.Point(12, 13)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(374, 130)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Overnight Stay:"
        'btnMail1
        Me.btnMail1.Enabled = False
        Me.btnMail1.Image = CType(resources.GetObject("btnMail1.Image"), System.Drawing.Image)
        Me.btnMail1.Location = New System.Drawing.Point(356, 105)
        Me.btnMail1.Name = "btnMail1"
        Me.btnMail1.Size = New System.Drawing.Size(17, 17)
        Me.btnMail1.TabIndex = 16
        Me.btnMail1.UseVisualStyleBackColor = True
        'Label18
        Me.Label18.Location = New System.Drawing.Point(6, 103)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(170, 18)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Booking office Email:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label17
        Me.Label17.Location = New System.Drawing.Point(6, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(170, 18)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Booking office fax no.:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label16
        Me.Label16.Location = New System.Drawing.Point(9, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(167, 18)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Booking office telephone no.:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label15
        Me.Label15.Location = New System.Drawing.Point(53, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(123, 18)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Price a night:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.Location = New System.Drawing.Point(55, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(248, 18)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Possibility of overnight stay ?"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cboCurrency0
        Me.cboCurrency0.FormattingEnabled = True
        Me.cboCurrency0.Location = New System.Drawing.Point(258, 35)
        Me.cboCurrency0.Name = "cboCurrency0"
        Me.cboCurrency0.Size = New System.Drawing.Size(64, 21)
        Me.cboCurrency0.TabIndex = 5
        'Check1
        Me.Check1.AutoSize = True
        Me.Check1.Location = New System.Drawing.Point(309, 15)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(15, 14)
        Me.Check1.TabIndex = 4
        Me.Check1.UseVisualStyleBackColor = True
        'txtYard11
        Me.txtYard11.Location = New System.Drawing.Point(182, 103)
        Me.txtYard11.Name = "txtYard11"
        Me.txtYard11.Size = New System.Drawing.Size(171, 20)
        Me.txtYard11.TabIndex = 3
        'txtYard10
        Me.txtYard10.Location = New System.Drawing.Point(182, 83)
        Me.txtYard10.Name = "txtYard10"
        Me.txtYard10.Size = New System.Drawing.Size(186, 20)
        Me.txtYard10.TabIndex = 2
        'txtYard9
        Me.txtYard9.Location = New System.Drawing.Point(182, 62)
        Me.txtYard9.Name = "txtYard9"
        Me.txtYard9.Size = New System.Drawing.Size(186, 20)
        Me.txtYard9.TabIndex = 1
        'txtYard8
        Me.txtYard8.Location = New System.Drawing.Point(182, 38)
        Me.txtYard8.Name = "txtYard8"
        Me.txtYard8.Size = New System.Drawing.Size(70, 20)
        Me.txtYard8.TabIndex = 0
        'TabPage3
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(396, 432)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Pictures"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.btnCopy)
        Me.GroupBox5.Controls.Add(Me.btnPaste)
        Me.GroupBox5.Controls.Add(Me.btnOpen)
        Me.GroupBox5.Controls.Add(Me.btnDeletePic)
        Me.GroupBox5.Controls.Add(Me.btnNewPic)
        Me.GroupBox5.Controls.Add(Me.List2_1)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Picture1)
        Me.GroupBox5.Controls.Add(Me.txtPic1)
        Me.GroupBox5.Controls.Add(Me.List2)
        Me.GroupBox5.Controls.Add(Me.txtPic0)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(375, 410)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        'btnCopy
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.Location = New System.Drawing.Point(341, 369)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(29, 31)
        Me.btnCopy.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnCopy, "Copy a picture")
        Me.btnCopy.UseVisualStyleBackColor = True
        'btnPaste
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.Location = New System.Drawing.Point(313, 369)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(29, 31)
        Me.btnPaste.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.btnPaste, "Paste a picture")
        Me.btnPaste.UseVisualStyleBackColor = True
        'btnOpen
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.Location = New System.Drawing.Point(284, 369)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(29, 31)
        Me.btnOpen.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.btnOpen, "Import a picture from disk")
        Me.btnOpen.UseVisualStyleBackColor = True
        'btnDeletePic
        Me.btnDeletePic.Image = CType(resources.GetObject("btnDeletePic.Image"), System.Drawing.Image)
        Me.btnDeletePic.Location = New System.Drawing.Point(255, 369)
        Me.btnDeletePic.Name = "btnDeletePic"
        Me.btnDeletePic.Size = New System.Drawing.Size(29, 31)
        Me.btnDeletePic.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.btnDeletePic, "Delete this Picture record")
        Me.btnDeletePic.UseVisualStyleBackColor = True
        'btnNewPic
        Me.btnNewPic.Image = CType(resources.GetObject("btnNewPic.Image"), System.Drawing.Image)
        Me.btnNewPic.Location = New System.Drawing.Point(227, 369)
        Me.btnNewPic.Name = "btnNewPic"
        Me.btnNewPic.Size = New System.Drawing.Size(29, 31)
        Me.btnNewPic.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.btnNewPic, "New Picture")
        Me.btnNewPic.UseVisualStyleBackColor = True
        'List2_1
        Me.List2_1.FormattingEnabled = True
        Me.List2_1.Location = New System.Drawing.Point(313, 34)
        Me.List2_1.Name = "List2_1"
        Me.List2_1.Size = New System.Drawing.Size(56, 329)
        Me.List2_1.TabIndex = 16
        Me.List2_1.Visible = False
        'Label32
        Me.Label32.Location = New System.Drawing.Point(223, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(146, 18)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Pictures"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label31
        Me.Label31.Location = New System.Drawing.Point(9, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 18)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "Picture Description:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label30
        Me.Label30.Location = New System.Drawing.Point(9, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 18)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Picture Name:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Picture1
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(12, 245)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(200, 156)
        Me.Picture1.TabIndex = 3
        Me.Picture1.TabStop = False
        'txtPic1
        Me.txtPic1.Location = New System.Drawing.Point(12, 73)
        Me.txtPic1.Multiline = True
        Me.txtPic1.Name = "txtPic1"
        Me.txtPic1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPic1.Size = New System.Drawing.Size(201, 166)
        Me.txtPic1.TabIndex = 2
        'List2
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(226, 34)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(143, 329)
        Me.List2.TabIndex = 1
        'txtPic0
        Me.txtPic0.Location = New System.Drawing.Point(12, 33)
        Me.txtPic0.Name = "txtPic0"
        Me.txtPic0.Size = New System.Drawing.Size(201, 20)
        Me.txtPic0.TabIndex = 0
        'TabPage4
        Me.TabPage4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage4.Controls.Add(Me.btnCopyMap)
        Me.TabPage4.Controls.Add(Me.btnPasteMap)
        Me.TabPage4.Controls.Add(Me.btnNewMap)
        Me.TabPage4.Controls.Add(Me.btnDelMap)
        Me.TabPage4.Controls.Add(Me.Picture2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(396, 432)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Map"
        'btnCopyMap
        Me.btnCopyMap.Image = CType(resources.GetObject("btnCopyMap.Image"), System.Drawing.Image)
        Me.btnCopyMap.Location = New System.Drawing.Point(356, 398)
        Me.btnCopyMap.Name = "btnCopyMap"
        Me.btnCopyMap.Size = New System.Drawing.Size(29, 31)
        Me.btnCopyMap.TabIndex = 23
        Me.btnCopyMap.UseVisualStyleBackColor = True
        'btnPasteMap
        Me.btnPasteMap.Image = CType(resources.GetObject("btnPasteMap.Image"), System.Drawing.Image)
        Me.btnPasteMap.Location = New System.Drawing.Point(328, 398)
        Me.btnPasteMap.Name = "btnPasteMap"
        Me.btnPasteMap.Size = New System.Drawing.Size(29, 31)
        Me.btnPasteMap.TabIndex = 22
        Me.btnPasteMap.UseVisualStyleBackColor = True
        'btnNewMap
        Me.btnNewMap.Image = CType(resources.GetObject("btnNewMap.Image"), System.Drawing.Image)
        Me.btnNewMap.Location = New System.Drawing.Point(299, 398)
        Me.btnNewMap.Name = "btnNewMap"
        Me.btnNewMap.Size = New System.Drawing.Size(29, 31)
        Me.btnNewMap.TabIndex = 21
        Me.btnNewMap.UseVisualStyleBackColor = True
        'btnDelMap
        Me.btnDelMap.Image = CType(resources.GetObject("btnDelMap.Image"), System.Drawing.Image)
        Me.btnDelMap.Location = New System.Drawing.Point(270, 398)
        Me.btnDelMap.Name = "btnDelMap"
        Me.btnDelMap.Size = New System.Drawing.Size(29, 31)
        Me.btnDelMap.TabIndex = 20
        Me.btnDelMap.UseVisualStyleBackColor = True
        'Picture2
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2.Location = New System.Drawing.Point(6, 6)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(379, 386)
        Me.Picture2.TabIndex = 0
        Me.Picture2.TabStop = False
        'TabPage5
        Me.TabPage5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.List3_1)
        Me.TabPage5.Controls.Add(Me.List3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(396, 432)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Registred Wines"
        'Label34
        Me.Label34.Location = New System.Drawing.Point(228, 25)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 18)
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "Wine Type:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label33
        Me.Label33.Location = New System.Drawing.Point(11, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 18)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "Wine Name:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'List3_1
        Me.List3_1.FormattingEnabled = True
        Me.List3_1.Location = New System.Drawing.Point(231, 46)
        Me.List3_1.Name = "List3_1"
        Me.List3_1.Size = New System.Drawing.Size(159, 368)
        Me.List3_1.TabIndex = 1
        'List3
        Me.List3.FormattingEnabled = True
        Me.List3.Location = New System.Drawing.Point(14, 46)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(211, 368)
        Me.List3.TabIndex = 0
        'btnPrint
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(276, 482)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(29, 31)
        Me.btnPrint.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Print Wineyards")
        Me.btnPrint.UseVisualStyleBackColor = True
        'btnDelete
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(241, 482)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(29, 31)
        Me.btnDelete.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete selected Wineyard")
        Me.btnDelete.UseVisualStyleBackColor = True
        'btnNew
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(206, 482)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(29, 31)
        Me.btnNew.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnNew, "Make a new Wineyard")
        Me.btnNew.UseVisualStyleBackColor = True
        'btnHelp
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(581, 482)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(29, 31)
        Me.btnHelp.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnHelp, "Help")
        Me.btnHelp.UseVisualStyleBackColor = True
        'Cmd1
        Me.Cmd1.FileName = "OpenFileDialog1"
        'frmWineyards
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(625, 521)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWineyards"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wineyards"
        Me.Frame1.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
