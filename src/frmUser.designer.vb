<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUser))
    Me.Tab1 = New System.Windows.Forms.TabControl
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.Frame1 = New System.Windows.Forms.GroupBox
    Me.Label27 = New System.Windows.Forms.Label
    Me.Text19 = New System.Windows.Forms.TextBox
    Me.lblWarning = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.Check5 = New System.Windows.Forms.CheckBox
    Me.Check1 = New System.Windows.Forms.CheckBox
    Me.cboCurrency = New System.Windows.Forms.ComboBox
    Me.cboLanguagePrint = New System.Windows.Forms.ComboBox
    Me.cboLanguageScreen = New System.Windows.Forms.ComboBox
    Me.Text8 = New System.Windows.Forms.TextBox
    Me.Text7 = New System.Windows.Forms.TextBox
    Me.Text6 = New System.Windows.Forms.TextBox
    Me.Text5 = New System.Windows.Forms.TextBox
    Me.Text4 = New System.Windows.Forms.TextBox
    Me.Text3 = New System.Windows.Forms.TextBox
    Me.Text2 = New System.Windows.Forms.TextBox
    Me.Text1 = New System.Windows.Forms.TextBox
    Me.Text0 = New System.Windows.Forms.TextBox
    Me.TabPage2 = New System.Windows.Forms.TabPage
    Me.Frame2 = New System.Windows.Forms.GroupBox
    Me.Label20 = New System.Windows.Forms.Label
    Me.Check2 = New System.Windows.Forms.CheckBox
    Me.Label19 = New System.Windows.Forms.Label
    Me.Label18 = New System.Windows.Forms.Label
    Me.Label17 = New System.Windows.Forms.Label
    Me.Label16 = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.btnSearch4 = New System.Windows.Forms.Button
    Me.btnSearch3 = New System.Windows.Forms.Button
    Me.btnSearch2 = New System.Windows.Forms.Button
    Me.btnSearch1 = New System.Windows.Forms.Button
    Me.btnSearch0 = New System.Windows.Forms.Button
    Me.Text15 = New System.Windows.Forms.TextBox
    Me.Text14 = New System.Windows.Forms.TextBox
    Me.Text13 = New System.Windows.Forms.TextBox
    Me.Text12 = New System.Windows.Forms.TextBox
    Me.Text11 = New System.Windows.Forms.TextBox
    Me.TabPage3 = New System.Windows.Forms.TabPage
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Text18 = New System.Windows.Forms.TextBox
    Me.Label26 = New System.Windows.Forms.Label
    Me.Label25 = New System.Windows.Forms.Label
    Me.Label24 = New System.Windows.Forms.Label
    Me.Text17 = New System.Windows.Forms.TextBox
    Me.Text16 = New System.Windows.Forms.TextBox
    Me.Frame3 = New System.Windows.Forms.GroupBox
    Me.Label23 = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label21 = New System.Windows.Forms.Label
    Me.Check4 = New System.Windows.Forms.CheckBox
    Me.Text10 = New System.Windows.Forms.TextBox
    Me.Text9 = New System.Windows.Forms.TextBox
    Me.CMD1 = New System.Windows.Forms.OpenFileDialog
    Me.btnHelp = New System.Windows.Forms.Button
    Me.Tab1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    Me.Frame2.SuspendLayout()
    Me.TabPage3.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.Frame3.SuspendLayout()
    Me.SuspendLayout()
    '
    'Tab1
    '
    Me.Tab1.Controls.Add(Me.TabPage1)
    Me.Tab1.Controls.Add(Me.TabPage2)
    Me.Tab1.Controls.Add(Me.TabPage3)
    Me.Tab1.Location = New System.Drawing.Point(11, 14)
    Me.Tab1.Name = "Tab1"
    Me.Tab1.SelectedIndex = 0
    Me.Tab1.Size = New System.Drawing.Size(601, 397)
    Me.Tab1.TabIndex = 0
    '
    'TabPage1
    '
    Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
    Me.TabPage1.Controls.Add(Me.Frame1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(593, 371)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "User Information"
    '
    'Frame1
    '
    Me.Frame1.Controls.Add(Me.btnHelp)
    Me.Frame1.Controls.Add(Me.Label27)
    Me.Frame1.Controls.Add(Me.Text19)
    Me.Frame1.Controls.Add(Me.lblWarning)
    Me.Frame1.Controls.Add(Me.Label14)
    Me.Frame1.Controls.Add(Me.Label13)
    Me.Frame1.Controls.Add(Me.Label12)
    Me.Frame1.Controls.Add(Me.Label10)
    Me.Frame1.Controls.Add(Me.Label9)
    Me.Frame1.Controls.Add(Me.Label8)
    Me.Frame1.Controls.Add(Me.Label7)
    Me.Frame1.Controls.Add(Me.Label6)
    Me.Frame1.Controls.Add(Me.Label5)
    Me.Frame1.Controls.Add(Me.Label4)
    Me.Frame1.Controls.Add(Me.Label3)
    Me.Frame1.Controls.Add(Me.Label2)
    Me.Frame1.Controls.Add(Me.Label1)
    Me.Frame1.Controls.Add(Me.Check5)
    Me.Frame1.Controls.Add(Me.Check1)
    Me.Frame1.Controls.Add(Me.cboCurrency)
    Me.Frame1.Controls.Add(Me.cboLanguagePrint)
    Me.Frame1.Controls.Add(Me.cboLanguageScreen)
    Me.Frame1.Controls.Add(Me.Text8)
    Me.Frame1.Controls.Add(Me.Text7)
    Me.Frame1.Controls.Add(Me.Text6)
    Me.Frame1.Controls.Add(Me.Text5)
    Me.Frame1.Controls.Add(Me.Text4)
    Me.Frame1.Controls.Add(Me.Text3)
    Me.Frame1.Controls.Add(Me.Text2)
    Me.Frame1.Controls.Add(Me.Text1)
    Me.Frame1.Controls.Add(Me.Text0)
    Me.Frame1.Location = New System.Drawing.Point(6, 12)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(573, 352)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = False
    '
    'Label27
    '
    Me.Label27.Location = New System.Drawing.Point(48, 135)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(189, 18)
    Me.Label27.TabIndex = 32
    Me.Label27.Text = "County:"
    Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Text19
    '
    Me.Text19.Location = New System.Drawing.Point(246, 135)
    Me.Text19.MaxLength = 50
    Me.Text19.Name = "Text19"
    Me.Text19.Size = New System.Drawing.Size(185, 20)
    Me.Text19.TabIndex = 31
    '
    'lblWarning
    '
    Me.lblWarning.Location = New System.Drawing.Point(437, 120)
    Me.lblWarning.Name = "lblWarning"
    Me.lblWarning.Size = New System.Drawing.Size(130, 220)
    Me.lblWarning.TabIndex = 30
    Me.lblWarning.Text = "Please take a moment to fill inn all relevant fields. The information is stored i" & _
        "n the Main database and keept secret without revealing the stored information to" & _
        "wards third party."
    '
    'Label14
    '
    Me.Label14.Location = New System.Drawing.Point(48, 324)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(189, 18)
    Me.Label14.TabIndex = 29
    Me.Label14.Text = "Use MS Outlook for sending Email ?::"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label13
    '
    Me.Label13.Location = New System.Drawing.Point(48, 303)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(189, 18)
    Me.Label13.TabIndex = 28
    Me.Label13.Text = "Use MS Word for Printing ?:"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label12
    '
    Me.Label12.Location = New System.Drawing.Point(48, 267)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(189, 18)
    Me.Label12.TabIndex = 27
    Me.Label12.Text = "Used Currency:"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label10
    '
    Me.Label10.Location = New System.Drawing.Point(48, 240)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(189, 18)
    Me.Label10.TabIndex = 25
    Me.Label10.Text = "Language on Print:"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label9
    '
    Me.Label9.Location = New System.Drawing.Point(48, 220)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(189, 18)
    Me.Label9.TabIndex = 24
    Me.Label9.Text = "Language on Screen:"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label8
    '
    Me.Label8.Location = New System.Drawing.Point(48, 196)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(189, 18)
    Me.Label8.TabIndex = 23
    Me.Label8.Text = "Fax Number:"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label7
    '
    Me.Label7.Location = New System.Drawing.Point(48, 175)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(189, 18)
    Me.Label7.TabIndex = 22
    Me.Label7.Text = "Phone Number:"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(51, 155)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(189, 18)
    Me.Label6.TabIndex = 21
    Me.Label6.Text = "Country:"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(48, 115)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(189, 18)
    Me.Label5.TabIndex = 20
    Me.Label5.Text = "Town:"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(48, 97)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(189, 18)
    Me.Label4.TabIndex = 19
    Me.Label4.Text = "Postal Code:"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(51, 67)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(189, 18)
    Me.Label3.TabIndex = 18
    Me.Label3.Text = "Address:"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(48, 40)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(189, 18)
    Me.Label2.TabIndex = 17
    Me.Label2.Text = "Last Name:"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(48, 20)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(189, 18)
    Me.Label1.TabIndex = 16
    Me.Label1.Text = "First Name:"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Check5
    '
    Me.Check5.AutoSize = True
    Me.Check5.Location = New System.Drawing.Point(247, 327)
    Me.Check5.Name = "Check5"
    Me.Check5.Size = New System.Drawing.Size(15, 14)
    Me.Check5.TabIndex = 14
    Me.Check5.UseVisualStyleBackColor = True
    '
    'Check1
    '
    Me.Check1.AutoSize = True
    Me.Check1.Location = New System.Drawing.Point(247, 307)
    Me.Check1.Name = "Check1"
    Me.Check1.Size = New System.Drawing.Size(15, 14)
    Me.Check1.TabIndex = 13
    Me.Check1.UseVisualStyleBackColor = True
    '
    'cboCurrency
    '
    Me.cboCurrency.FormattingEnabled = True
    Me.cboCurrency.Location = New System.Drawing.Point(246, 264)
    Me.cboCurrency.Name = "cboCurrency"
    Me.cboCurrency.Size = New System.Drawing.Size(123, 21)
    Me.cboCurrency.TabIndex = 12
    '
    'cboLanguagePrint
    '
    Me.cboLanguagePrint.FormattingEnabled = True
    Me.cboLanguagePrint.Location = New System.Drawing.Point(246, 237)
    Me.cboLanguagePrint.Name = "cboLanguagePrint"
    Me.cboLanguagePrint.Size = New System.Drawing.Size(185, 21)
    Me.cboLanguagePrint.TabIndex = 10
    '
    'cboLanguageScreen
    '
    Me.cboLanguageScreen.FormattingEnabled = True
    Me.cboLanguageScreen.Location = New System.Drawing.Point(246, 217)
    Me.cboLanguageScreen.Name = "cboLanguageScreen"
    Me.cboLanguageScreen.Size = New System.Drawing.Size(185, 21)
    Me.cboLanguageScreen.TabIndex = 9
    '
    'Text8
    '
    Me.Text8.Location = New System.Drawing.Point(246, 196)
    Me.Text8.MaxLength = 50
    Me.Text8.Name = "Text8"
    Me.Text8.Size = New System.Drawing.Size(185, 20)
    Me.Text8.TabIndex = 8
    '
    'Text7
    '
    Me.Text7.Location = New System.Drawing.Point(246, 175)
    Me.Text7.MaxLength = 50
    Me.Text7.Name = "Text7"
    Me.Text7.Size = New System.Drawing.Size(185, 20)
    Me.Text7.TabIndex = 7
    '
    'Text6
    '
    Me.Text6.Location = New System.Drawing.Point(246, 155)
    Me.Text6.MaxLength = 50
    Me.Text6.Name = "Text6"
    Me.Text6.Size = New System.Drawing.Size(185, 20)
    Me.Text6.TabIndex = 6
    '
    'Text5
    '
    Me.Text5.Location = New System.Drawing.Point(246, 115)
    Me.Text5.MaxLength = 30
    Me.Text5.Name = "Text5"
    Me.Text5.Size = New System.Drawing.Size(185, 20)
    Me.Text5.TabIndex = 5
    '
    'Text4
    '
    Me.Text4.Location = New System.Drawing.Point(246, 95)
    Me.Text4.MaxLength = 10
    Me.Text4.Name = "Text4"
    Me.Text4.Size = New System.Drawing.Size(132, 20)
    Me.Text4.TabIndex = 4
    '
    'Text3
    '
    Me.Text3.Location = New System.Drawing.Point(246, 75)
    Me.Text3.MaxLength = 30
    Me.Text3.Name = "Text3"
    Me.Text3.Size = New System.Drawing.Size(185, 20)
    Me.Text3.TabIndex = 3
    '
    'Text2
    '
    Me.Text2.Location = New System.Drawing.Point(246, 56)
    Me.Text2.MaxLength = 30
    Me.Text2.Name = "Text2"
    Me.Text2.Size = New System.Drawing.Size(185, 20)
    Me.Text2.TabIndex = 2
    '
    'Text1
    '
    Me.Text1.Location = New System.Drawing.Point(246, 38)
    Me.Text1.MaxLength = 30
    Me.Text1.Name = "Text1"
    Me.Text1.Size = New System.Drawing.Size(132, 20)
    Me.Text1.TabIndex = 1
    '
    'Text0
    '
    Me.Text0.Location = New System.Drawing.Point(246, 19)
    Me.Text0.MaxLength = 30
    Me.Text0.Name = "Text0"
    Me.Text0.Size = New System.Drawing.Size(132, 20)
    Me.Text0.TabIndex = 0
    '
    'TabPage2
    '
    Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
    Me.TabPage2.Controls.Add(Me.Frame2)
    Me.TabPage2.Location = New System.Drawing.Point(4, 22)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage2.Size = New System.Drawing.Size(593, 371)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Database Path"
    '
    'Frame2
    '
    Me.Frame2.Controls.Add(Me.Label20)
    Me.Frame2.Controls.Add(Me.Check2)
    Me.Frame2.Controls.Add(Me.Label19)
    Me.Frame2.Controls.Add(Me.Label18)
    Me.Frame2.Controls.Add(Me.Label17)
    Me.Frame2.Controls.Add(Me.Label16)
    Me.Frame2.Controls.Add(Me.Label15)
    Me.Frame2.Controls.Add(Me.btnSearch4)
    Me.Frame2.Controls.Add(Me.btnSearch3)
    Me.Frame2.Controls.Add(Me.btnSearch2)
    Me.Frame2.Controls.Add(Me.btnSearch1)
    Me.Frame2.Controls.Add(Me.btnSearch0)
    Me.Frame2.Controls.Add(Me.Text15)
    Me.Frame2.Controls.Add(Me.Text14)
    Me.Frame2.Controls.Add(Me.Text13)
    Me.Frame2.Controls.Add(Me.Text12)
    Me.Frame2.Controls.Add(Me.Text11)
    Me.Frame2.Location = New System.Drawing.Point(10, 9)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Size = New System.Drawing.Size(573, 348)
    Me.Frame2.TabIndex = 1
    Me.Frame2.TabStop = False
    '
    'Label20
    '
    Me.Label20.Location = New System.Drawing.Point(37, 170)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(189, 18)
    Me.Label20.TabIndex = 33
    Me.Label20.Text = "Show Links in Web-browser::"
    Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Check2
    '
    Me.Check2.AutoSize = True
    Me.Check2.Location = New System.Drawing.Point(235, 174)
    Me.Check2.Name = "Check2"
    Me.Check2.Size = New System.Drawing.Size(15, 14)
    Me.Check2.TabIndex = 32
    Me.Check2.UseVisualStyleBackColor = True
    '
    'Label19
    '
    Me.Label19.Location = New System.Drawing.Point(37, 140)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(189, 18)
    Me.Label19.TabIndex = 31
    Me.Label19.Text = "Path Wines:"
    Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label18
    '
    Me.Label18.Location = New System.Drawing.Point(37, 114)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(189, 18)
    Me.Label18.TabIndex = 30
    Me.Label18.Text = "Path Recipe Pictures:"
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label17
    '
    Me.Label17.Location = New System.Drawing.Point(37, 90)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(189, 18)
    Me.Label17.TabIndex = 29
    Me.Label17.Text = "Path Recipes:"
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label16
    '
    Me.Label16.Location = New System.Drawing.Point(37, 64)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(189, 18)
    Me.Label16.TabIndex = 28
    Me.Label16.Text = "Path Drinks:"
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label15
    '
    Me.Label15.Location = New System.Drawing.Point(37, 38)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(189, 18)
    Me.Label15.TabIndex = 27
    Me.Label15.Text = "Path Cigars:"
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'btnSearch4
    '
    Me.btnSearch4.Image = CType(resources.GetObject("btnSearch4.Image"), System.Drawing.Image)
    Me.btnSearch4.Location = New System.Drawing.Point(527, 140)
    Me.btnSearch4.Name = "btnSearch4"
    Me.btnSearch4.Size = New System.Drawing.Size(24, 20)
    Me.btnSearch4.TabIndex = 10
    Me.btnSearch4.UseVisualStyleBackColor = True
    '
    'btnSearch3
    '
    Me.btnSearch3.Image = CType(resources.GetObject("btnSearch3.Image"), System.Drawing.Image)
    Me.btnSearch3.Location = New System.Drawing.Point(527, 114)
    Me.btnSearch3.Name = "btnSearch3"
    Me.btnSearch3.Size = New System.Drawing.Size(24, 20)
    Me.btnSearch3.TabIndex = 9
    Me.btnSearch3.UseVisualStyleBackColor = True
    '
    'btnSearch2
    '
    Me.btnSearch2.Image = CType(resources.GetObject("btnSearch2.Image"), System.Drawing.Image)
    Me.btnSearch2.Location = New System.Drawing.Point(527, 88)
    Me.btnSearch2.Name = "btnSearch2"
    Me.btnSearch2.Size = New System.Drawing.Size(24, 20)
    Me.btnSearch2.TabIndex = 8
    Me.btnSearch2.UseVisualStyleBackColor = True
    '
    'btnSearch1
    '
    Me.btnSearch1.Image = CType(resources.GetObject("btnSearch1.Image"), System.Drawing.Image)
    Me.btnSearch1.Location = New System.Drawing.Point(527, 62)
    Me.btnSearch1.Name = "btnSearch1"
    Me.btnSearch1.Size = New System.Drawing.Size(24, 20)
    Me.btnSearch1.TabIndex = 7
    Me.btnSearch1.UseVisualStyleBackColor = True
    '
    'btnSearch0
    '
    Me.btnSearch0.Image = CType(resources.GetObject("btnSearch0.Image"), System.Drawing.Image)
    Me.btnSearch0.Location = New System.Drawing.Point(527, 36)
    Me.btnSearch0.Name = "btnSearch0"
    Me.btnSearch0.Size = New System.Drawing.Size(24, 20)
    Me.btnSearch0.TabIndex = 6
    Me.btnSearch0.UseVisualStyleBackColor = True
    '
    'Text15
    '
    Me.Text15.Location = New System.Drawing.Point(232, 140)
    Me.Text15.MaxLength = 150
    Me.Text15.Name = "Text15"
    Me.Text15.Size = New System.Drawing.Size(292, 20)
    Me.Text15.TabIndex = 5
    '
    'Text14
    '
    Me.Text14.Location = New System.Drawing.Point(232, 114)
    Me.Text14.MaxLength = 150
    Me.Text14.Name = "Text14"
    Me.Text14.Size = New System.Drawing.Size(292, 20)
    Me.Text14.TabIndex = 4
    '
    'Text13
    '
    Me.Text13.Location = New System.Drawing.Point(232, 88)
    Me.Text13.MaxLength = 150
    Me.Text13.Name = "Text13"
    Me.Text13.Size = New System.Drawing.Size(292, 20)
    Me.Text13.TabIndex = 3
    '
    'Text12
    '
    Me.Text12.Location = New System.Drawing.Point(232, 62)
    Me.Text12.MaxLength = 150
    Me.Text12.Name = "Text12"
    Me.Text12.Size = New System.Drawing.Size(292, 20)
    Me.Text12.TabIndex = 2
    '
    'Text11
    '
    Me.Text11.Location = New System.Drawing.Point(232, 36)
    Me.Text11.MaxLength = 150
    Me.Text11.Name = "Text11"
    Me.Text11.Size = New System.Drawing.Size(292, 20)
    Me.Text11.TabIndex = 1
    '
    'TabPage3
    '
    Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
    Me.TabPage3.Controls.Add(Me.GroupBox1)
    Me.TabPage3.Controls.Add(Me.Frame3)
    Me.TabPage3.Location = New System.Drawing.Point(4, 22)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage3.Size = New System.Drawing.Size(593, 371)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "Email Set-Up"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Text18)
    Me.GroupBox1.Controls.Add(Me.Label26)
    Me.GroupBox1.Controls.Add(Me.Label25)
    Me.GroupBox1.Controls.Add(Me.Label24)
    Me.GroupBox1.Controls.Add(Me.Text17)
    Me.GroupBox1.Controls.Add(Me.Text16)
    Me.GroupBox1.Location = New System.Drawing.Point(9, 212)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(573, 141)
    Me.GroupBox1.TabIndex = 2
    Me.GroupBox1.TabStop = False
    '
    'Text18
    '
    Me.Text18.Location = New System.Drawing.Point(247, 95)
    Me.Text18.Name = "Text18"
    Me.Text18.Size = New System.Drawing.Size(94, 20)
    Me.Text18.TabIndex = 37
    Me.Text18.Text = "25"
    Me.Text18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label26
    '
    Me.Label26.Location = New System.Drawing.Point(52, 43)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(189, 18)
    Me.Label26.TabIndex = 36
    Me.Label26.Text = "User Name:"
    Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label25
    '
    Me.Label25.Location = New System.Drawing.Point(52, 69)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(189, 18)
    Me.Label25.TabIndex = 35
    Me.Label25.Text = "Password:"
    Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label24
    '
    Me.Label24.Location = New System.Drawing.Point(6, 97)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(235, 18)
    Me.Label24.TabIndex = 34
    Me.Label24.Text = "SMPT port setting (25 is standard):"
    Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Text17
    '
    Me.Text17.Location = New System.Drawing.Point(247, 69)
    Me.Text17.MaxLength = 50
    Me.Text17.Name = "Text17"
    Me.Text17.Size = New System.Drawing.Size(292, 20)
    Me.Text17.TabIndex = 5
    '
    'Text16
    '
    Me.Text16.Location = New System.Drawing.Point(247, 43)
    Me.Text16.MaxLength = 50
    Me.Text16.Name = "Text16"
    Me.Text16.Size = New System.Drawing.Size(292, 20)
    Me.Text16.TabIndex = 4
    '
    'Frame3
    '
    Me.Frame3.Controls.Add(Me.Label23)
    Me.Frame3.Controls.Add(Me.Label22)
    Me.Frame3.Controls.Add(Me.Label21)
    Me.Frame3.Controls.Add(Me.Check4)
    Me.Frame3.Controls.Add(Me.Text10)
    Me.Frame3.Controls.Add(Me.Text9)
    Me.Frame3.Location = New System.Drawing.Point(9, 24)
    Me.Frame3.Name = "Frame3"
    Me.Frame3.Size = New System.Drawing.Size(573, 141)
    Me.Frame3.TabIndex = 1
    Me.Frame3.TabStop = False
    '
    'Label23
    '
    Me.Label23.Location = New System.Drawing.Point(6, 88)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(235, 18)
    Me.Label23.TabIndex = 33
    Me.Label23.Text = "SMPT Server requires loggin to sendEmail:"
    Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label22
    '
    Me.Label22.Location = New System.Drawing.Point(52, 55)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(189, 18)
    Me.Label22.TabIndex = 32
    Me.Label22.Text = "Mail (SMPT) Server:"
    Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label21
    '
    Me.Label21.Location = New System.Drawing.Point(52, 29)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(189, 18)
    Me.Label21.TabIndex = 31
    Me.Label21.Text = "Email:"
    Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Check4
    '
    Me.Check4.AutoSize = True
    Me.Check4.Location = New System.Drawing.Point(247, 92)
    Me.Check4.Name = "Check4"
    Me.Check4.Size = New System.Drawing.Size(15, 14)
    Me.Check4.TabIndex = 4
    Me.Check4.UseVisualStyleBackColor = True
    '
    'Text10
    '
    Me.Text10.Location = New System.Drawing.Point(247, 55)
    Me.Text10.MaxLength = 70
    Me.Text10.Name = "Text10"
    Me.Text10.Size = New System.Drawing.Size(292, 20)
    Me.Text10.TabIndex = 3
    '
    'Text9
    '
    Me.Text9.Location = New System.Drawing.Point(247, 29)
    Me.Text9.MaxLength = 70
    Me.Text9.Name = "Text9"
    Me.Text9.Size = New System.Drawing.Size(292, 20)
    Me.Text9.TabIndex = 2
    '
    'CMD1
    '
    Me.CMD1.FileName = "OpenFileDialog1"
    '
    'btnHelp
    '
    Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
    Me.btnHelp.Location = New System.Drawing.Point(533, 16)
    Me.btnHelp.Name = "btnHelp"
    Me.btnHelp.Size = New System.Drawing.Size(34, 32)
    Me.btnHelp.TabIndex = 9
    Me.btnHelp.UseVisualStyleBackColor = True
    '
    'frmUser
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.AliceBlue
    Me.ClientSize = New System.Drawing.Size(619, 418)
    Me.Controls.Add(Me.Tab1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmUser"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "User Set-Up Information"
    Me.Tab1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.Frame1.ResumeLayout(False)
    Me.Frame1.PerformLayout()
    Me.TabPage2.ResumeLayout(False)
    Me.Frame2.ResumeLayout(False)
    Me.Frame2.PerformLayout()
    Me.TabPage3.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.Frame3.ResumeLayout(False)
    Me.Frame3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Tab1 As System.Windows.Forms.TabControl
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
  Friend WithEvents cboCurrency As System.Windows.Forms.ComboBox
  Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
  Friend WithEvents cboLanguagePrint As System.Windows.Forms.ComboBox
  Friend WithEvents cboLanguageScreen As System.Windows.Forms.ComboBox
  Friend WithEvents Text8 As System.Windows.Forms.TextBox
  Friend WithEvents Text7 As System.Windows.Forms.TextBox
  Friend WithEvents Text6 As System.Windows.Forms.TextBox
  Friend WithEvents Text5 As System.Windows.Forms.TextBox
  Friend WithEvents Text4 As System.Windows.Forms.TextBox
  Friend WithEvents Text3 As System.Windows.Forms.TextBox
  Friend WithEvents Text2 As System.Windows.Forms.TextBox
  Friend WithEvents Text1 As System.Windows.Forms.TextBox
  Friend WithEvents Text0 As System.Windows.Forms.TextBox
  Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
  Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Check5 As System.Windows.Forms.CheckBox
  Friend WithEvents Check1 As System.Windows.Forms.CheckBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents btnSearch4 As System.Windows.Forms.Button
  Friend WithEvents btnSearch3 As System.Windows.Forms.Button
  Friend WithEvents btnSearch2 As System.Windows.Forms.Button
  Friend WithEvents btnSearch1 As System.Windows.Forms.Button
  Friend WithEvents btnSearch0 As System.Windows.Forms.Button
  Friend WithEvents Text15 As System.Windows.Forms.TextBox
  Friend WithEvents Text14 As System.Windows.Forms.TextBox
  Friend WithEvents Text13 As System.Windows.Forms.TextBox
  Friend WithEvents Text12 As System.Windows.Forms.TextBox
  Friend WithEvents Text11 As System.Windows.Forms.TextBox
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Check2 As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Text17 As System.Windows.Forms.TextBox
  Friend WithEvents Text16 As System.Windows.Forms.TextBox
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Check4 As System.Windows.Forms.CheckBox
  Friend WithEvents Text10 As System.Windows.Forms.TextBox
  Friend WithEvents Text9 As System.Windows.Forms.TextBox
  Friend WithEvents Text18 As System.Windows.Forms.TextBox
  Friend WithEvents Label26 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents CMD1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents lblWarning As System.Windows.Forms.Label
  Friend WithEvents Label27 As System.Windows.Forms.Label
  Friend WithEvents Text19 As System.Windows.Forms.TextBox
  Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
