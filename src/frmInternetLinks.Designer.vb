Partial Class frmInternetLinks
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInternetLinks))
        Me.Tab1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnConnect = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.txtType1 = New System.Windows.Forms.TextBox
        Me.txtGroup1 = New System.Windows.Forms.TextBox
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.chckWord = New System.Windows.Forms.CheckBox
        Me.chckDefault = New System.Windows.Forms.CheckBox
        Me.radPrintAll = New System.Windows.Forms.RadioButton
        Me.radPrintShown = New System.Windows.Forms.RadioButton
        Me.btnStartPrint = New System.Windows.Forms.Button
        Me.lstType1 = New System.Windows.Forms.ListBox
        Me.ListGroup1 = New System.Windows.Forms.ListBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnOpenWeb = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnFavourites = New System.Windows.Forms.Button
        Me.Text1_2 = New System.Windows.Forms.TextBox
        Me.Text1_6 = New System.Windows.Forms.TextBox
        Me.Text1_5 = New System.Windows.Forms.TextBox
        Me.Text1_4 = New System.Windows.Forms.TextBox
        Me.Text1_3 = New System.Windows.Forms.TextBox
        Me.Text1_1 = New System.Windows.Forms.TextBox
        Me.Text1_0 = New System.Windows.Forms.TextBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboCountry_1 = New System.Windows.Forms.ComboBox
        Me.cboLanguage_1 = New System.Windows.Forms.ComboBox
        Me.cboType_1 = New System.Windows.Forms.ComboBox
        Me.cboGroup_1 = New System.Windows.Forms.ComboBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lstType0 = New System.Windows.Forms.ListBox
        Me.listGroup0 = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch_1 = New System.Windows.Forms.Button
        Me.btnSearch_0 = New System.Windows.Forms.Button
        Me.cboCountry_0 = New System.Windows.Forms.ComboBox
        Me.cboLanguage_0 = New System.Windows.Forms.ComboBox
        Me.cboType_0 = New System.Windows.Forms.ComboBox
        Me.cboGroup_0 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.lstType_1 = New System.Windows.Forms.ListBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnNewType = New System.Windows.Forms.Button
        Me.btnDeleteType = New System.Windows.Forms.Button
        Me.lstType = New System.Windows.Forms.ListBox
        Me.txtType_1 = New System.Windows.Forms.TextBox
        Me.txtType_0 = New System.Windows.Forms.TextBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnNewGroup = New System.Windows.Forms.Button
        Me.btnDeleteGroup = New System.Windows.Forms.Button
        Me.txtGroup_1 = New System.Windows.Forms.TextBox
        Me.txtGroup_0 = New System.Windows.Forms.TextBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.lstGroup_1 = New System.Windows.Forms.ListBox
        Me.lstGroup = New System.Windows.Forms.ListBox
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Location = New System.Drawing.Point(10, 13)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(869, 592)
        Me.Tab1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.btnNew)
        Me.TabPage1.Controls.Add(Me.btnDelete)
        Me.TabPage1.Controls.Add(Me.btnPrint)
        Me.TabPage1.Controls.Add(Me.btnConnect)
        Me.TabPage1.Controls.Add(Me.Frame3)
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(861, 566)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Internet Links"
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(707, 539)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(30, 27)
        Me.btnNew.TabIndex = 28
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(743, 539)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(30, 27)
        Me.btnDelete.TabIndex = 27
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(779, 539)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(30, 27)
        Me.btnPrint.TabIndex = 26
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Image = CType(resources.GetObject("btnConnect.Image"), System.Drawing.Image)
        Me.btnConnect.Location = New System.Drawing.Point(815, 539)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(30, 27)
        Me.btnConnect.TabIndex = 25
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.txtType1)
        Me.Frame3.Controls.Add(Me.txtGroup1)
        Me.Frame3.Controls.Add(Me.Frame7)
        Me.Frame3.Controls.Add(Me.lstType1)
        Me.Frame3.Controls.Add(Me.ListGroup1)
        Me.Frame3.Controls.Add(Me.Label17)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.btnOpenWeb)
        Me.Frame3.Controls.Add(Me.btnHelp)
        Me.Frame3.Controls.Add(Me.btnFavourites)
        Me.Frame3.Controls.Add(Me.Text1_2)
        Me.Frame3.Controls.Add(Me.Text1_6)
        Me.Frame3.Controls.Add(Me.Text1_5)
        Me.Frame3.Controls.Add(Me.Text1_4)
        Me.Frame3.Controls.Add(Me.Text1_3)
        Me.Frame3.Controls.Add(Me.Text1_1)
        Me.Frame3.Controls.Add(Me.Text1_0)
        Me.Frame3.Controls.Add(Me.Check2)
        Me.Frame3.Controls.Add(Me.Check1)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.cboCountry_1)
        Me.Frame3.Controls.Add(Me.cboLanguage_1)
        Me.Frame3.Controls.Add(Me.cboType_1)
        Me.Frame3.Controls.Add(Me.cboGroup_1)
        Me.Frame3.Location = New System.Drawing.Point(294, 14)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(551, 522)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        '
        'txtType1
        '
        Me.txtType1.Location = New System.Drawing.Point(486, 39)
        Me.txtType1.Name = "txtType1"
        Me.txtType1.Size = New System.Drawing.Size(30, 20)
        Me.txtType1.TabIndex = 40
        Me.txtType1.Visible = False
        '
        'txtGroup1
        '
        Me.txtGroup1.Location = New System.Drawing.Point(486, 20)
        Me.txtGroup1.Name = "txtGroup1"
        Me.txtGroup1.Size = New System.Drawing.Size(30, 20)
        Me.txtGroup1.TabIndex = 39
        Me.txtGroup1.Visible = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Frame7.Controls.Add(Me.Frame8)
        Me.Frame7.Controls.Add(Me.radPrintAll)
        Me.Frame7.Controls.Add(Me.radPrintShown)
        Me.Frame7.Controls.Add(Me.btnStartPrint)
        Me.Frame7.Location = New System.Drawing.Point(353, 339)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(198, 183)
        Me.Frame7.TabIndex = 38
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Print options:"
        Me.Frame7.Visible = False
        '
        'Frame8
        '
        Me.Frame8.Controls.Add(Me.chckWord)
        Me.Frame8.Controls.Add(Me.chckDefault)
        Me.Frame8.Location = New System.Drawing.Point(9, 73)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(178, 73)
        Me.Frame8.TabIndex = 3
        Me.Frame8.TabStop = False
        '
        'chckWord
        '
        Me.chckWord.AutoSize = True
        Me.chckWord.Location = New System.Drawing.Point(13, 41)
        Me.chckWord.Name = "chckWord"
        Me.chckWord.Size = New System.Drawing.Size(123, 17)
        Me.chckWord.TabIndex = 1
        Me.chckWord.Text = "Print using MS Word"
        Me.chckWord.UseVisualStyleBackColor = True
        '
        'chckDefault
        '
        Me.chckDefault.AutoSize = True
        Me.chckDefault.Checked = True
        Me.chckDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chckDefault.Location = New System.Drawing.Point(13, 18)
        Me.chckDefault.Name = "chckDefault"
        Me.chckDefault.Size = New System.Drawing.Size(142, 17)
        Me.chckDefault.TabIndex = 0
        Me.chckDefault.Text = "Print using default printer"
        Me.chckDefault.UseVisualStyleBackColor = True
        '
        'radPrintAll
        '
        Me.radPrintAll.AutoSize = True
        Me.radPrintAll.Location = New System.Drawing.Point(20, 50)
        Me.radPrintAll.Name = "radPrintAll"
        Me.radPrintAll.Size = New System.Drawing.Size(127, 17)
        Me.radPrintAll.TabIndex = 2
        Me.radPrintAll.Text = "Print All Internet Links"
        Me.radPrintAll.UseVisualStyleBackColor = True
        '
        'radPrintShown
        '
        Me.radPrintShown.AutoSize = True
        Me.radPrintShown.Checked = True
        Me.radPrintShown.Location = New System.Drawing.Point(20, 27)
        Me.radPrintShown.Name = "radPrintShown"
        Me.radPrintShown.Size = New System.Drawing.Size(105, 17)
        Me.radPrintShown.TabIndex = 1
        Me.radPrintShown.TabStop = True
        Me.radPrintShown.Text = "Print Shown Link"
        Me.radPrintShown.UseVisualStyleBackColor = True
        '
        'btnStartPrint
        '
        Me.btnStartPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartPrint.Location = New System.Drawing.Point(9, 152)
        Me.btnStartPrint.Name = "btnStartPrint"
        Me.btnStartPrint.Size = New System.Drawing.Size(178, 22)
        Me.btnStartPrint.TabIndex = 0
        Me.btnStartPrint.Text = "&Start printing"
        Me.btnStartPrint.UseVisualStyleBackColor = True
        '
        'lstType1
        '
        Me.lstType1.FormattingEnabled = True
        Me.lstType1.Location = New System.Drawing.Point(390, 43)
        Me.lstType1.Name = "lstType1"
        Me.lstType1.Size = New System.Drawing.Size(79, 17)
        Me.lstType1.TabIndex = 36
        Me.lstType1.Visible = False
        '
        'ListGroup1
        '
        Me.ListGroup1.FormattingEnabled = True
        Me.ListGroup1.Location = New System.Drawing.Point(390, 23)
        Me.ListGroup1.Name = "ListGroup1"
        Me.ListGroup1.Size = New System.Drawing.Size(79, 17)
        Me.ListGroup1.TabIndex = 35
        Me.ListGroup1.Visible = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(413, 235)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(123, 15)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Used last Date:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(413, 196)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(123, 14)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "In Database:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 276)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(183, 15)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Link Note:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 235)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(183, 15)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Link Password:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 15)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Link User Name:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(183, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Link URL:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(183, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Link Name:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(40, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(183, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Use program browser ?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(40, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(183, 18)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Favourite Link ?"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOpenWeb
        '
        Me.btnOpenWeb.Image = CType(resources.GetObject("btnOpenWeb.Image"), System.Drawing.Image)
        Me.btnOpenWeb.Location = New System.Drawing.Point(519, 172)
        Me.btnOpenWeb.Name = "btnOpenWeb"
        Me.btnOpenWeb.Size = New System.Drawing.Size(26, 21)
        Me.btnOpenWeb.TabIndex = 25
        Me.btnOpenWeb.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(193, 19)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(30, 27)
        Me.btnHelp.TabIndex = 24
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnFavourites
        '
        Me.btnFavourites.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFavourites.Location = New System.Drawing.Point(15, 17)
        Me.btnFavourites.Name = "btnFavourites"
        Me.btnFavourites.Size = New System.Drawing.Size(169, 30)
        Me.btnFavourites.TabIndex = 23
        Me.btnFavourites.Text = "Show Favourites"
        Me.btnFavourites.UseVisualStyleBackColor = True
        '
        'Text1_2
        '
        Me.Text1_2.Location = New System.Drawing.Point(19, 293)
        Me.Text1_2.Multiline = True
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1_2.Size = New System.Drawing.Size(517, 214)
        Me.Text1_2.TabIndex = 22
        '
        'Text1_6
        '
        Me.Text1_6.Location = New System.Drawing.Point(413, 253)
        Me.Text1_6.Name = "Text1_6"
        Me.Text1_6.Size = New System.Drawing.Size(123, 20)
        Me.Text1_6.TabIndex = 21
        Me.Text1_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text1_5
        '
        Me.Text1_5.Location = New System.Drawing.Point(413, 212)
        Me.Text1_5.Name = "Text1_5"
        Me.Text1_5.Size = New System.Drawing.Size(123, 20)
        Me.Text1_5.TabIndex = 20
        Me.Text1_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text1_4
        '
        Me.Text1_4.Location = New System.Drawing.Point(19, 253)
        Me.Text1_4.Name = "Text1_4"
        Me.Text1_4.Size = New System.Drawing.Size(374, 20)
        Me.Text1_4.TabIndex = 19
        '
        'Text1_3
        '
        Me.Text1_3.Location = New System.Drawing.Point(19, 212)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Size = New System.Drawing.Size(374, 20)
        Me.Text1_3.TabIndex = 18
        '
        'Text1_1
        '
        Me.Text1_1.Location = New System.Drawing.Point(19, 172)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(494, 20)
        Me.Text1_1.TabIndex = 17
        '
        'Text1_0
        '
        Me.Text1_0.Location = New System.Drawing.Point(19, 130)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Size = New System.Drawing.Size(374, 20)
        Me.Text1_0.TabIndex = 16
        '
        'Check2
        '
        Me.Check2.AutoSize = True
        Me.Check2.Location = New System.Drawing.Point(19, 85)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(15, 14)
        Me.Check2.TabIndex = 15
        Me.Check2.UseVisualStyleBackColor = True
        '
        'Check1
        '
        Me.Check1.AutoSize = True
        Me.Check1.Location = New System.Drawing.Point(19, 62)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(15, 14)
        Me.Check1.TabIndex = 14
        Me.Check1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(298, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Country:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(298, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Language:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(298, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Type:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(298, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 17)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Group:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCountry_1
        '
        Me.cboCountry_1.FormattingEnabled = True
        Me.cboCountry_1.Location = New System.Drawing.Point(390, 79)
        Me.cboCountry_1.Name = "cboCountry_1"
        Me.cboCountry_1.Size = New System.Drawing.Size(146, 21)
        Me.cboCountry_1.TabIndex = 7
        '
        'cboLanguage_1
        '
        Me.cboLanguage_1.FormattingEnabled = True
        Me.cboLanguage_1.Location = New System.Drawing.Point(390, 59)
        Me.cboLanguage_1.Name = "cboLanguage_1"
        Me.cboLanguage_1.Size = New System.Drawing.Size(146, 21)
        Me.cboLanguage_1.TabIndex = 6
        '
        'cboType_1
        '
        Me.cboType_1.FormattingEnabled = True
        Me.cboType_1.Location = New System.Drawing.Point(390, 39)
        Me.cboType_1.Name = "cboType_1"
        Me.cboType_1.Size = New System.Drawing.Size(146, 21)
        Me.cboType_1.TabIndex = 5
        '
        'cboGroup_1
        '
        Me.cboGroup_1.FormattingEnabled = True
        Me.cboGroup_1.Location = New System.Drawing.Point(390, 19)
        Me.cboGroup_1.Name = "cboGroup_1"
        Me.cboGroup_1.Size = New System.Drawing.Size(146, 21)
        Me.cboGroup_1.TabIndex = 4
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.List1_1)
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.Location = New System.Drawing.Point(10, 156)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(278, 404)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Links in database:"
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(204, 30)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(57, 368)
        Me.List1_1.TabIndex = 1
        Me.List1_1.Visible = False
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(6, 30)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(266, 368)
        Me.List1.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lstType0)
        Me.Frame1.Controls.Add(Me.listGroup0)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.btnSearch_1)
        Me.Frame1.Controls.Add(Me.btnSearch_0)
        Me.Frame1.Controls.Add(Me.cboCountry_0)
        Me.Frame1.Controls.Add(Me.cboLanguage_0)
        Me.Frame1.Controls.Add(Me.cboType_0)
        Me.Frame1.Controls.Add(Me.cboGroup_0)
        Me.Frame1.Location = New System.Drawing.Point(10, 14)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(278, 136)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'lstType0
        '
        Me.lstType0.FormattingEnabled = True
        Me.lstType0.Location = New System.Drawing.Point(106, 48)
        Me.lstType0.Name = "lstType0"
        Me.lstType0.Size = New System.Drawing.Size(115, 17)
        Me.lstType0.TabIndex = 11
        Me.lstType0.Visible = False
        '
        'listGroup0
        '
        Me.listGroup0.FormattingEnabled = True
        Me.listGroup0.Location = New System.Drawing.Point(106, 20)
        Me.listGroup0.Name = "listGroup0"
        Me.listGroup0.Size = New System.Drawing.Size(117, 17)
        Me.listGroup0.TabIndex = 10
        Me.listGroup0.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Country:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Language:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Group:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearch_1
        '
        Me.btnSearch_1.Image = CType(resources.GetObject("btnSearch_1.Image"), System.Drawing.Image)
        Me.btnSearch_1.Location = New System.Drawing.Point(252, 101)
        Me.btnSearch_1.Name = "btnSearch_1"
        Me.btnSearch_1.Size = New System.Drawing.Size(26, 21)
        Me.btnSearch_1.TabIndex = 5
        Me.btnSearch_1.UseVisualStyleBackColor = True
        '
        'btnSearch_0
        '
        Me.btnSearch_0.Image = CType(resources.GetObject("btnSearch_0.Image"), System.Drawing.Image)
        Me.btnSearch_0.Location = New System.Drawing.Point(252, 74)
        Me.btnSearch_0.Name = "btnSearch_0"
        Me.btnSearch_0.Size = New System.Drawing.Size(26, 21)
        Me.btnSearch_0.TabIndex = 4
        Me.btnSearch_0.UseVisualStyleBackColor = True
        '
        'cboCountry_0
        '
        Me.cboCountry_0.FormattingEnabled = True
        Me.cboCountry_0.Location = New System.Drawing.Point(104, 101)
        Me.cboCountry_0.Name = "cboCountry_0"
        Me.cboCountry_0.Size = New System.Drawing.Size(146, 21)
        Me.cboCountry_0.TabIndex = 3
        '
        'cboLanguage_0
        '
        Me.cboLanguage_0.FormattingEnabled = True
        Me.cboLanguage_0.Location = New System.Drawing.Point(104, 74)
        Me.cboLanguage_0.Name = "cboLanguage_0"
        Me.cboLanguage_0.Size = New System.Drawing.Size(146, 21)
        Me.cboLanguage_0.TabIndex = 2
        '
        'cboType_0
        '
        Me.cboType_0.FormattingEnabled = True
        Me.cboType_0.Location = New System.Drawing.Point(104, 47)
        Me.cboType_0.Name = "cboType_0"
        Me.cboType_0.Size = New System.Drawing.Size(146, 21)
        Me.cboType_0.TabIndex = 1
        '
        'cboGroup_0
        '
        Me.cboGroup_0.FormattingEnabled = True
        Me.cboGroup_0.Location = New System.Drawing.Point(104, 20)
        Me.cboGroup_0.Name = "cboGroup_0"
        Me.cboGroup_0.Size = New System.Drawing.Size(146, 21)
        Me.cboGroup_0.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.Frame6)
        Me.TabPage2.Controls.Add(Me.Frame5)
        Me.TabPage2.Controls.Add(Me.Frame4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(861, 566)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Link Group / Link Type"
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.lstType_1)
        Me.Frame6.Controls.Add(Me.Label21)
        Me.Frame6.Controls.Add(Me.Label20)
        Me.Frame6.Controls.Add(Me.btnNewType)
        Me.Frame6.Controls.Add(Me.btnDeleteType)
        Me.Frame6.Controls.Add(Me.lstType)
        Me.Frame6.Controls.Add(Me.txtType_1)
        Me.Frame6.Controls.Add(Me.txtType_0)
        Me.Frame6.Location = New System.Drawing.Point(270, 177)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(574, 376)
        Me.Frame6.TabIndex = 2
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Link Types for Group:"
        '
        'lstType_1
        '
        Me.lstType_1.FormattingEnabled = True
        Me.lstType_1.Location = New System.Drawing.Point(524, 28)
        Me.lstType_1.Name = "lstType_1"
        Me.lstType_1.Size = New System.Drawing.Size(30, 329)
        Me.lstType_1.TabIndex = 35
        Me.lstType_1.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(22, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(183, 15)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Your Language Type Text:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(22, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(183, 15)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "The English Type Text:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNewType
        '
        Me.btnNewType.Image = CType(resources.GetObject("btnNewType.Image"), System.Drawing.Image)
        Me.btnNewType.Location = New System.Drawing.Point(25, 134)
        Me.btnNewType.Name = "btnNewType"
        Me.btnNewType.Size = New System.Drawing.Size(30, 27)
        Me.btnNewType.TabIndex = 32
        Me.btnNewType.UseVisualStyleBackColor = True
        '
        'btnDeleteType
        '
        Me.btnDeleteType.Image = CType(resources.GetObject("btnDeleteType.Image"), System.Drawing.Image)
        Me.btnDeleteType.Location = New System.Drawing.Point(61, 134)
        Me.btnDeleteType.Name = "btnDeleteType"
        Me.btnDeleteType.Size = New System.Drawing.Size(30, 27)
        Me.btnDeleteType.TabIndex = 31
        Me.btnDeleteType.UseVisualStyleBackColor = True
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(414, 26)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(147, 342)
        Me.lstType.TabIndex = 4
        '
        'txtType_1
        '
        Me.txtType_1.Location = New System.Drawing.Point(25, 98)
        Me.txtType_1.Name = "txtType_1"
        Me.txtType_1.Size = New System.Drawing.Size(383, 20)
        Me.txtType_1.TabIndex = 3
        '
        'txtType_0
        '
        Me.txtType_0.Location = New System.Drawing.Point(25, 53)
        Me.txtType_0.Name = "txtType_0"
        Me.txtType_0.Size = New System.Drawing.Size(383, 20)
        Me.txtType_0.TabIndex = 2
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Label19)
        Me.Frame5.Controls.Add(Me.Label18)
        Me.Frame5.Controls.Add(Me.btnNewGroup)
        Me.Frame5.Controls.Add(Me.btnDeleteGroup)
        Me.Frame5.Controls.Add(Me.txtGroup_1)
        Me.Frame5.Controls.Add(Me.txtGroup_0)
        Me.Frame5.Location = New System.Drawing.Point(270, 18)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(574, 139)
        Me.Frame5.TabIndex = 1
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Data- Link Groups:"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(61, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(183, 15)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Your Language Group Text:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(61, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(183, 15)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "The English Group Text:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNewGroup
        '
        Me.btnNewGroup.Image = CType(resources.GetObject("btnNewGroup.Image"), System.Drawing.Image)
        Me.btnNewGroup.Location = New System.Drawing.Point(488, 86)
        Me.btnNewGroup.Name = "btnNewGroup"
        Me.btnNewGroup.Size = New System.Drawing.Size(30, 27)
        Me.btnNewGroup.TabIndex = 30
        Me.btnNewGroup.UseVisualStyleBackColor = True
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.Image = CType(resources.GetObject("btnDeleteGroup.Image"), System.Drawing.Image)
        Me.btnDeleteGroup.Location = New System.Drawing.Point(524, 86)
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Size = New System.Drawing.Size(30, 27)
        Me.btnDeleteGroup.TabIndex = 29
        Me.btnDeleteGroup.UseVisualStyleBackColor = True
        '
        'txtGroup_1
        '
        Me.txtGroup_1.Location = New System.Drawing.Point(64, 94)
        Me.txtGroup_1.Name = "txtGroup_1"
        Me.txtGroup_1.Size = New System.Drawing.Size(383, 20)
        Me.txtGroup_1.TabIndex = 1
        '
        'txtGroup_0
        '
        Me.txtGroup_0.Location = New System.Drawing.Point(64, 53)
        Me.txtGroup_0.Name = "txtGroup_0"
        Me.txtGroup_0.Size = New System.Drawing.Size(383, 20)
        Me.txtGroup_0.TabIndex = 0
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.lstGroup_1)
        Me.Frame4.Controls.Add(Me.lstGroup)
        Me.Frame4.Location = New System.Drawing.Point(13, 18)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(242, 535)
        Me.Frame4.TabIndex = 0
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Link Groups:"
        '
        'lstGroup_1
        '
        Me.lstGroup_1.FormattingEnabled = True
        Me.lstGroup_1.Location = New System.Drawing.Point(164, 25)
        Me.lstGroup_1.Name = "lstGroup_1"
        Me.lstGroup_1.Size = New System.Drawing.Size(61, 498)
        Me.lstGroup_1.TabIndex = 1
        Me.lstGroup_1.Visible = False
        '
        'lstGroup
        '
        Me.lstGroup.FormattingEnabled = True
        Me.lstGroup.Location = New System.Drawing.Point(11, 25)
        Me.lstGroup.Name = "lstGroup"
        Me.lstGroup.Size = New System.Drawing.Size(214, 498)
        Me.lstGroup.TabIndex = 0
        '
        'frmInternetLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(891, 617)
        Me.Controls.Add(Me.Tab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInternetLinks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Internet Links"
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
