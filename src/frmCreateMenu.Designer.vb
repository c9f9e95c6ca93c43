<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmCreateMenu
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents lstSnacks_0 As System.Windows.Forms.ListBox
	Public WithEvents lstDinner_0 As System.Windows.Forms.ListBox
	Public WithEvents lstLunch_0 As System.Windows.Forms.ListBox
	Public WithEvents lstBreakfast_0 As System.Windows.Forms.ListBox
	Public WithEvents Option1_3 As System.Windows.Forms.RadioButton
	Public WithEvents Option1_2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents Option1_0 As System.Windows.Forms.RadioButton
	Public WithEvents lstSnacks_1 As System.Windows.Forms.ListBox
	Public WithEvents lstDinner_1 As System.Windows.Forms.ListBox
	Public WithEvents lstLunch_1 As System.Windows.Forms.ListBox
	Public WithEvents lstBreakfast_1 As System.Windows.Forms.ListBox
	Public WithEvents Label1_4 As System.Windows.Forms.Label
	Public WithEvents Label1_3 As System.Windows.Forms.Label
	Public WithEvents Label1_2 As System.Windows.Forms.Label
	Public WithEvents Label1_1 As System.Windows.Forms.Label
	Public WithEvents lstRecipe_1 As System.Windows.Forms.ListBox
	Public WithEvents lstRecipe_0 As System.Windows.Forms.ListBox
	Public WithEvents lstCategory As System.Windows.Forms.ListBox
	Public WithEvents btnTransferRecipe As System.Windows.Forms.Button
	Public WithEvents lblDate As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateMenu))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lstSnacks = New System.Windows.Forms.ListBox()
		Me.lstDinner = New System.Windows.Forms.ListBox()
		Me.lstLunch = New System.Windows.Forms.ListBox()
		Me.lstBreakfast = New System.Windows.Forms.ListBox()
		Me.lstRecipe = New System.Windows.Forms.ListBox()
		Me.btnTransferRecipe = New System.Windows.Forms.Button()
		Me.List1 = New System.Windows.Forms.ListBox()
		Me.lstCategory = New System.Windows.Forms.ListBox()
		Me.lblDate = New System.Windows.Forms.Label()
		Me.MonthView = New System.Windows.Forms.MonthCalendar()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.lstBreakfast_1 = New System.Windows.Forms.ListBox()
		Me.chkBreakfast = New System.Windows.Forms.CheckBox()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.lstLunch_1 = New System.Windows.Forms.ListBox()
		Me.chkLunch = New System.Windows.Forms.CheckBox()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.lstDinner_1 = New System.Windows.Forms.ListBox()
		Me.chkDinner = New System.Windows.Forms.CheckBox()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.lstSnacks_1 = New System.Windows.Forms.ListBox()
		Me.chkSnacks = New System.Windows.Forms.CheckBox()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.lstCatagory_1 = New System.Windows.Forms.ListBox()
		Me.lstCatagory = New System.Windows.Forms.ListBox()
		Me.Frame6 = New System.Windows.Forms.GroupBox()
		Me.lstRecipe_1 = New System.Windows.Forms.ListBox()
		Me.List2 = New System.Windows.Forms.ListBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Frame10 = New System.Windows.Forms.GroupBox()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.txtIngredients = New System.Windows.Forms.TextBox()
		Me.List2_1 = New System.Windows.Forms.ListBox()
		Me.cmdSavemenu = New System.Windows.Forms.Button()
		Me.cmdDeleteMenu = New System.Windows.Forms.Button()
		Me.cmdHelp = New System.Windows.Forms.Button()
		Me.cmdPrint = New System.Windows.Forms.Button()
		Me.cmdNewMenu = New System.Windows.Forms.Button()
		Me.Frame7 = New System.Windows.Forms.GroupBox()
		Me.Frame9 = New System.Windows.Forms.GroupBox()
		Me.CheckBox4 = New System.Windows.Forms.CheckBox()
		Me.CheckBox3 = New System.Windows.Forms.CheckBox()
		Me.Frame8 = New System.Windows.Forms.GroupBox()
		Me.CheckBox2 = New System.Windows.Forms.CheckBox()
		Me.CheckBox1 = New System.Windows.Forms.CheckBox()
		Me.cmdStartPrint = New System.Windows.Forms.Button()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame9.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.SuspendLayout()
		'
		'lstSnacks
		'
		Me.lstSnacks.BackColor = System.Drawing.SystemColors.Window
		Me.lstSnacks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstSnacks.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSnacks.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSnacks.FormattingEnabled = True
		Me.lstSnacks.Location = New System.Drawing.Point(6, 27)
		Me.lstSnacks.Name = "lstSnacks"
		Me.lstSnacks.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSnacks.Size = New System.Drawing.Size(195, 171)
		Me.lstSnacks.TabIndex = 16
		Me.ToolTip1.SetToolTip(Me.lstSnacks, "dbl click to remove Recipe")
		'
		'lstDinner
		'
		Me.lstDinner.BackColor = System.Drawing.SystemColors.Window
		Me.lstDinner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstDinner.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstDinner.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstDinner.FormattingEnabled = True
		Me.lstDinner.Location = New System.Drawing.Point(6, 27)
		Me.lstDinner.Name = "lstDinner"
		Me.lstDinner.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstDinner.Size = New System.Drawing.Size(153, 171)
		Me.lstDinner.TabIndex = 14
		Me.ToolTip1.SetToolTip(Me.lstDinner, "dbl click to remove Recipe")
		'
		'lstLunch
		'
		Me.lstLunch.BackColor = System.Drawing.SystemColors.Window
		Me.lstLunch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstLunch.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstLunch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstLunch.FormattingEnabled = True
		Me.lstLunch.Location = New System.Drawing.Point(6, 27)
		Me.lstLunch.Name = "lstLunch"
		Me.lstLunch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstLunch.Size = New System.Drawing.Size(174, 171)
		Me.lstLunch.TabIndex = 15
		Me.ToolTip1.SetToolTip(Me.lstLunch, "dbl click to remove Recipe")
		'
		'lstBreakfast
		'
		Me.lstBreakfast.BackColor = System.Drawing.SystemColors.Window
		Me.lstBreakfast.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstBreakfast.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstBreakfast.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstBreakfast.FormattingEnabled = True
		Me.lstBreakfast.Location = New System.Drawing.Point(6, 27)
		Me.lstBreakfast.Name = "lstBreakfast"
		Me.lstBreakfast.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstBreakfast.Size = New System.Drawing.Size(186, 171)
		Me.lstBreakfast.TabIndex = 13
		Me.ToolTip1.SetToolTip(Me.lstBreakfast, "dbl click to remove Recipe")
		'
		'lstRecipe
		'
		Me.lstRecipe.BackColor = System.Drawing.SystemColors.Window
		Me.lstRecipe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstRecipe.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstRecipe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstRecipe.FormattingEnabled = True
		Me.lstRecipe.Location = New System.Drawing.Point(6, 26)
		Me.lstRecipe.Name = "lstRecipe"
		Me.lstRecipe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstRecipe.Size = New System.Drawing.Size(348, 197)
		Me.lstRecipe.TabIndex = 23
		Me.ToolTip1.SetToolTip(Me.lstRecipe, "Select, then right click to see Ingredients")
		'
		'btnTransferRecipe
		'
		Me.btnTransferRecipe.BackColor = System.Drawing.SystemColors.Control
		Me.btnTransferRecipe.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnTransferRecipe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnTransferRecipe.Image = CType(resources.GetObject("btnTransferRecipe.Image"), System.Drawing.Image)
		Me.btnTransferRecipe.Location = New System.Drawing.Point(8, 249)
		Me.btnTransferRecipe.Name = "btnTransferRecipe"
		Me.btnTransferRecipe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnTransferRecipe.Size = New System.Drawing.Size(786, 49)
		Me.btnTransferRecipe.TabIndex = 9
		Me.btnTransferRecipe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.btnTransferRecipe, "Transfere Recipe")
		Me.btnTransferRecipe.UseVisualStyleBackColor = False
		'
		'List1
		'
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.Location = New System.Drawing.Point(8, 40)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(97, 418)
		Me.List1.Sorted = True
		Me.List1.TabIndex = 34
		'
		'lstCategory
		'
		Me.lstCategory.BackColor = System.Drawing.SystemColors.Window
		Me.lstCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstCategory.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstCategory.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstCategory.Location = New System.Drawing.Point(8, 32)
		Me.lstCategory.Name = "lstCategory"
		Me.lstCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstCategory.Size = New System.Drawing.Size(177, 171)
		Me.lstCategory.Sorted = True
		Me.lstCategory.TabIndex = 12
		'
		'lblDate
		'
		Me.lblDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblDate.Location = New System.Drawing.Point(8, 301)
		Me.lblDate.Name = "lblDate"
		Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDate.Size = New System.Drawing.Size(786, 15)
		Me.lblDate.TabIndex = 10
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'MonthView
		'
		Me.MonthView.Location = New System.Drawing.Point(627, 38)
		Me.MonthView.Name = "MonthView"
		Me.MonthView.TabIndex = 11
		'
		'Frame1
		'
		Me.Frame1.Controls.Add(Me.lstBreakfast_1)
		Me.Frame1.Controls.Add(Me.chkBreakfast)
		Me.Frame1.Controls.Add(Me.lstBreakfast)
		Me.Frame1.Location = New System.Drawing.Point(8, 324)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(201, 206)
		Me.Frame1.TabIndex = 17
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Breakfast:"
		'
		'lstBreakfast_1
		'
		Me.lstBreakfast_1.FormattingEnabled = True
		Me.lstBreakfast_1.Location = New System.Drawing.Point(143, 27)
		Me.lstBreakfast_1.Name = "lstBreakfast_1"
		Me.lstBreakfast_1.Size = New System.Drawing.Size(49, 173)
		Me.lstBreakfast_1.TabIndex = 19
		Me.lstBreakfast_1.Visible = False
		'
		'chkBreakfast
		'
		Me.chkBreakfast.AutoSize = True
		Me.chkBreakfast.Location = New System.Drawing.Point(177, 0)
		Me.chkBreakfast.Name = "chkBreakfast"
		Me.chkBreakfast.Size = New System.Drawing.Size(15, 14)
		Me.chkBreakfast.TabIndex = 18
		Me.chkBreakfast.UseVisualStyleBackColor = True
		'
		'Frame2
		'
		Me.Frame2.Controls.Add(Me.lstLunch_1)
		Me.Frame2.Controls.Add(Me.chkLunch)
		Me.Frame2.Controls.Add(Me.lstLunch)
		Me.Frame2.Location = New System.Drawing.Point(216, 324)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(191, 206)
		Me.Frame2.TabIndex = 18
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Lunch:"
		'
		'lstLunch_1
		'
		Me.lstLunch_1.FormattingEnabled = True
		Me.lstLunch_1.Location = New System.Drawing.Point(124, 27)
		Me.lstLunch_1.Name = "lstLunch_1"
		Me.lstLunch_1.Size = New System.Drawing.Size(56, 173)
		Me.lstLunch_1.TabIndex = 20
		Me.lstLunch_1.Visible = False
		'
		'chkLunch
		'
		Me.chkLunch.AutoSize = True
		Me.chkLunch.Location = New System.Drawing.Point(165, 0)
		Me.chkLunch.Name = "chkLunch"
		Me.chkLunch.Size = New System.Drawing.Size(15, 14)
		Me.chkLunch.TabIndex = 19
		Me.chkLunch.UseVisualStyleBackColor = True
		'
		'Frame3
		'
		Me.Frame3.Controls.Add(Me.lstDinner_1)
		Me.Frame3.Controls.Add(Me.chkDinner)
		Me.Frame3.Controls.Add(Me.lstDinner)
		Me.Frame3.Location = New System.Drawing.Point(417, 324)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(171, 206)
		Me.Frame3.TabIndex = 20
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Dinner:"
		'
		'lstDinner_1
		'
		Me.lstDinner_1.FormattingEnabled = True
		Me.lstDinner_1.Location = New System.Drawing.Point(104, 27)
		Me.lstDinner_1.Name = "lstDinner_1"
		Me.lstDinner_1.Size = New System.Drawing.Size(55, 173)
		Me.lstDinner_1.TabIndex = 21
		Me.lstDinner_1.Visible = False
		'
		'chkDinner
		'
		Me.chkDinner.AutoSize = True
		Me.chkDinner.Checked = True
		Me.chkDinner.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDinner.Location = New System.Drawing.Point(144, 0)
		Me.chkDinner.Name = "chkDinner"
		Me.chkDinner.Size = New System.Drawing.Size(15, 14)
		Me.chkDinner.TabIndex = 20
		Me.chkDinner.UseVisualStyleBackColor = True
		'
		'Frame4
		'
		Me.Frame4.Controls.Add(Me.lstSnacks_1)
		Me.Frame4.Controls.Add(Me.chkSnacks)
		Me.Frame4.Controls.Add(Me.lstSnacks)
		Me.Frame4.Location = New System.Drawing.Point(594, 324)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(207, 206)
		Me.Frame4.TabIndex = 21
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Snacks:"
		'
		'lstSnacks_1
		'
		Me.lstSnacks_1.FormattingEnabled = True
		Me.lstSnacks_1.Location = New System.Drawing.Point(146, 27)
		Me.lstSnacks_1.Name = "lstSnacks_1"
		Me.lstSnacks_1.Size = New System.Drawing.Size(55, 173)
		Me.lstSnacks_1.TabIndex = 21
		Me.lstSnacks_1.Visible = False
		'
		'chkSnacks
		'
		Me.chkSnacks.AutoSize = True
		Me.chkSnacks.Location = New System.Drawing.Point(186, 0)
		Me.chkSnacks.Name = "chkSnacks"
		Me.chkSnacks.Size = New System.Drawing.Size(15, 14)
		Me.chkSnacks.TabIndex = 20
		Me.chkSnacks.UseVisualStyleBackColor = True
		'
		'Frame5
		'
		Me.Frame5.Controls.Add(Me.lstCatagory_1)
		Me.Frame5.Controls.Add(Me.lstCatagory)
		Me.Frame5.Location = New System.Drawing.Point(8, 11)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(250, 232)
		Me.Frame5.TabIndex = 22
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Category:"
		'
		'lstCatagory_1
		'
		Me.lstCatagory_1.FormattingEnabled = True
		Me.lstCatagory_1.Location = New System.Drawing.Point(208, 27)
		Me.lstCatagory_1.Name = "lstCatagory_1"
		Me.lstCatagory_1.Size = New System.Drawing.Size(36, 199)
		Me.lstCatagory_1.TabIndex = 25
		Me.lstCatagory_1.Visible = False
		'
		'lstCatagory
		'
		Me.lstCatagory.FormattingEnabled = True
		Me.lstCatagory.Location = New System.Drawing.Point(7, 27)
		Me.lstCatagory.Name = "lstCatagory"
		Me.lstCatagory.Size = New System.Drawing.Size(237, 199)
		Me.lstCatagory.TabIndex = 24
		'
		'Frame6
		'
		Me.Frame6.Controls.Add(Me.lstRecipe)
		Me.Frame6.Controls.Add(Me.lstRecipe_1)
		Me.Frame6.Location = New System.Drawing.Point(264, 12)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Size = New System.Drawing.Size(360, 231)
		Me.Frame6.TabIndex = 23
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Recipes:"
		'
		'lstRecipe_1
		'
		Me.lstRecipe_1.FormattingEnabled = True
		Me.lstRecipe_1.Location = New System.Drawing.Point(295, 26)
		Me.lstRecipe_1.Name = "lstRecipe_1"
		Me.lstRecipe_1.Size = New System.Drawing.Size(59, 199)
		Me.lstRecipe_1.TabIndex = 24
		Me.lstRecipe_1.Visible = False
		'
		'List2
		'
		Me.List2.FormattingEnabled = True
		Me.List2.Location = New System.Drawing.Point(801, 39)
		Me.List2.Name = "List2"
		Me.List2.Size = New System.Drawing.Size(119, 485)
		Me.List2.TabIndex = 28
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(804, 19)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(115, 15)
		Me.Label2.TabIndex = 29
		Me.Label2.Text = "Registred Menus:"
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.Color.LightGoldenrodYellow
		Me.Frame10.Controls.Add(Me.cmdExit)
		Me.Frame10.Controls.Add(Me.txtIngredients)
		Me.Frame10.Location = New System.Drawing.Point(423, 11)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.Size = New System.Drawing.Size(309, 312)
		Me.Frame10.TabIndex = 30
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Ingredients:"
		Me.Frame10.Visible = False
		'
		'cmdExit
		'
		Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.Location = New System.Drawing.Point(258, 290)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(40, 20)
		Me.cmdExit.TabIndex = 1
		Me.cmdExit.Text = "&Exit"
		Me.cmdExit.UseVisualStyleBackColor = True
		'
		'txtIngredients
		'
		Me.txtIngredients.Location = New System.Drawing.Point(11, 23)
		Me.txtIngredients.Multiline = True
		Me.txtIngredients.Name = "txtIngredients"
		Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtIngredients.Size = New System.Drawing.Size(287, 261)
		Me.txtIngredients.TabIndex = 0
		'
		'List2_1
		'
		Me.List2_1.FormattingEnabled = True
		Me.List2_1.Location = New System.Drawing.Point(876, 39)
		Me.List2_1.Name = "List2_1"
		Me.List2_1.Size = New System.Drawing.Size(37, 485)
		Me.List2_1.TabIndex = 31
		Me.List2_1.Visible = False
		'
		'cmdSavemenu
		'
		Me.cmdSavemenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSavemenu.Image = CType(resources.GetObject("cmdSavemenu.Image"), System.Drawing.Image)
		Me.cmdSavemenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdSavemenu.Location = New System.Drawing.Point(327, 533)
		Me.cmdSavemenu.Name = "cmdSavemenu"
		Me.cmdSavemenu.Size = New System.Drawing.Size(261, 38)
		Me.cmdSavemenu.TabIndex = 32
		Me.cmdSavemenu.Text = "Save Menu"
		Me.cmdSavemenu.UseVisualStyleBackColor = True
		'
		'cmdDeleteMenu
		'
		Me.cmdDeleteMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDeleteMenu.Image = CType(resources.GetObject("cmdDeleteMenu.Image"), System.Drawing.Image)
		Me.cmdDeleteMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdDeleteMenu.Location = New System.Drawing.Point(594, 533)
		Me.cmdDeleteMenu.Name = "cmdDeleteMenu"
		Me.cmdDeleteMenu.Size = New System.Drawing.Size(195, 39)
		Me.cmdDeleteMenu.TabIndex = 33
		Me.cmdDeleteMenu.Text = "Delete Menu"
		Me.cmdDeleteMenu.UseVisualStyleBackColor = True
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.Location = New System.Drawing.Point(8, 532)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(54, 39)
		Me.cmdHelp.TabIndex = 34
		Me.cmdHelp.UseVisualStyleBackColor = True
		'
		'cmdPrint
		'
		Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
		Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdPrint.Location = New System.Drawing.Point(795, 532)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.Size = New System.Drawing.Size(124, 39)
		Me.cmdPrint.TabIndex = 35
		Me.cmdPrint.Text = "Print"
		Me.cmdPrint.UseVisualStyleBackColor = True
		'
		'cmdNewMenu
		'
		Me.cmdNewMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNewMenu.Image = CType(resources.GetObject("cmdNewMenu.Image"), System.Drawing.Image)
		Me.cmdNewMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdNewMenu.Location = New System.Drawing.Point(79, 533)
		Me.cmdNewMenu.Name = "cmdNewMenu"
		Me.cmdNewMenu.Size = New System.Drawing.Size(242, 38)
		Me.cmdNewMenu.TabIndex = 36
		Me.cmdNewMenu.Text = "New Menu"
		Me.cmdNewMenu.UseVisualStyleBackColor = True
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.Color.LightGoldenrodYellow
		Me.Frame7.Controls.Add(Me.Frame9)
		Me.Frame7.Controls.Add(Me.Frame8)
		Me.Frame7.Controls.Add(Me.cmdStartPrint)
		Me.Frame7.Location = New System.Drawing.Point(685, 310)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Size = New System.Drawing.Size(234, 220)
		Me.Frame7.TabIndex = 37
		Me.Frame7.TabStop = False
		Me.Frame7.Visible = False
		'
		'Frame9
		'
		Me.Frame9.Controls.Add(Me.CheckBox4)
		Me.Frame9.Controls.Add(Me.CheckBox3)
		Me.Frame9.Location = New System.Drawing.Point(6, 102)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.Size = New System.Drawing.Size(216, 75)
		Me.Frame9.TabIndex = 3
		Me.Frame9.TabStop = False
		Me.Frame9.Text = "Printer Options:"
		'
		'CheckBox4
		'
		Me.CheckBox4.AutoSize = True
		Me.CheckBox4.Location = New System.Drawing.Point(14, 47)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.Size = New System.Drawing.Size(93, 17)
		Me.CheckBox4.TabIndex = 1
		Me.CheckBox4.Text = "Use MS Word"
		Me.CheckBox4.UseVisualStyleBackColor = True
		'
		'CheckBox3
		'
		Me.CheckBox3.AutoSize = True
		Me.CheckBox3.Location = New System.Drawing.Point(14, 24)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.Size = New System.Drawing.Size(162, 17)
		Me.CheckBox3.TabIndex = 0
		Me.CheckBox3.Text = "Use Windows Default Printer"
		Me.CheckBox3.UseVisualStyleBackColor = True
		'
		'Frame8
		'
		Me.Frame8.Controls.Add(Me.CheckBox2)
		Me.Frame8.Controls.Add(Me.CheckBox1)
		Me.Frame8.Location = New System.Drawing.Point(6, 19)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.Size = New System.Drawing.Size(216, 72)
		Me.Frame8.TabIndex = 2
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Print Options:"
		'
		'CheckBox2
		'
		Me.CheckBox2.AutoSize = True
		Me.CheckBox2.Location = New System.Drawing.Point(14, 52)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.Size = New System.Drawing.Size(114, 17)
		Me.CheckBox2.TabIndex = 3
		Me.CheckBox2.Text = "Print marked menu"
		Me.CheckBox2.UseVisualStyleBackColor = True
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.Location = New System.Drawing.Point(14, 29)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(108, 17)
		Me.CheckBox1.TabIndex = 2
		Me.CheckBox1.Text = "Print shopping list"
		Me.CheckBox1.UseVisualStyleBackColor = True
		'
		'cmdStartPrint
		'
		Me.cmdStartPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdStartPrint.Location = New System.Drawing.Point(6, 183)
		Me.cmdStartPrint.Name = "cmdStartPrint"
		Me.cmdStartPrint.Size = New System.Drawing.Size(216, 31)
		Me.cmdStartPrint.TabIndex = 4
		Me.cmdStartPrint.Text = "&Start Printing"
		Me.cmdStartPrint.UseVisualStyleBackColor = True
		'
		'frmCreateMenu
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.AliceBlue
		Me.ClientSize = New System.Drawing.Size(925, 576)
		Me.Controls.Add(Me.Frame7)
		Me.Controls.Add(Me.Frame10)
		Me.Controls.Add(Me.cmdNewMenu)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdDeleteMenu)
		Me.Controls.Add(Me.cmdSavemenu)
		Me.Controls.Add(Me.List2_1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.List2)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.btnTransferRecipe)
		Me.Controls.Add(Me.lblDate)
		Me.Controls.Add(Me.MonthView)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 3)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCreateMenu"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Create Menu"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame10.ResumeLayout(False)
		Me.Frame10.PerformLayout()
		Me.Frame7.ResumeLayout(False)
		Me.Frame9.ResumeLayout(False)
		Me.Frame9.PerformLayout()
		Me.Frame8.ResumeLayout(False)
		Me.Frame8.PerformLayout()
		Me.ResumeLayout(False)
	End Sub
	Friend WithEvents MonthView As System.Windows.Forms.MonthCalendar
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents chkBreakfast As System.Windows.Forms.CheckBox
	Friend WithEvents lstBreakfast As System.Windows.Forms.ListBox
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents chkLunch As System.Windows.Forms.CheckBox
	Friend WithEvents lstLunch As System.Windows.Forms.ListBox
	Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
	Friend WithEvents lstDinner As System.Windows.Forms.ListBox
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents lstSnacks As System.Windows.Forms.ListBox
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents chkDinner As System.Windows.Forms.CheckBox
	Friend WithEvents chkSnacks As System.Windows.Forms.CheckBox
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
	Friend WithEvents lstCatagory_1 As System.Windows.Forms.ListBox
	Friend WithEvents lstCatagory As System.Windows.Forms.ListBox
	Friend WithEvents lstRecipe As System.Windows.Forms.ListBox
	Friend WithEvents List2 As System.Windows.Forms.ListBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Frame10 As System.Windows.Forms.GroupBox
	Friend WithEvents txtIngredients As System.Windows.Forms.TextBox
	Friend WithEvents cmdExit As System.Windows.Forms.Button
	Friend WithEvents List2_1 As System.Windows.Forms.ListBox
	Friend WithEvents cmdSavemenu As System.Windows.Forms.Button
	Friend WithEvents cmdDeleteMenu As System.Windows.Forms.Button
	Friend WithEvents cmdHelp As System.Windows.Forms.Button
	Friend WithEvents cmdPrint As System.Windows.Forms.Button
	Friend WithEvents cmdNewMenu As System.Windows.Forms.Button
	Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
	Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
	Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents cmdStartPrint As System.Windows.Forms.Button
#End Region
End Class
