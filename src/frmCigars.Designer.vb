<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCigars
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
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboLanguage_0 = New System.Windows.Forms.ComboBox
        Me.cmdLanguage = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboCountry_0 = New System.Windows.Forms.ComboBox
        Me.cmdCountry = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboBrand_0 = New System.Windows.Forms.ComboBox
        Me.cmdBrand = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboGroup_0 = New System.Windows.Forms.ComboBox
        Me.cmdGroup = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboType_0 = New System.Windows.Forms.ComboBox
        Me.cmdType = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboLanguage_1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboCountry_1 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboBrand_1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboGroup_1 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboType_1 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboRating = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Text8 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Text9 = New System.Windows.Forms.TextBox
        Me.Text10 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Text11 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Text12 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Text13 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Text17 = New System.Windows.Forms.TextBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.cmdNewPic = New System.Windows.Forms.Button
        Me.btnPaste = New System.Windows.Forms.Button
        Me.cmdCopyPic = New System.Windows.Forms.Button
        Me.cmdDeletePic = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Text14 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Text15 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Text16 = New System.Windows.Forms.TextBox
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Frame1
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.cboLanguage_0)
        Me.Frame1.Controls.Add(Me.cmdLanguage)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.cboCountry_0)
        Me.Frame1.Controls.Add(Me.cmdCountry)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.cboBrand_0)
        Me.Frame1.Controls.Add(Me.cmdBrand)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.cboGroup_0)
        Me.Frame1.Controls.Add(Me.cmdGroup)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.cboType_0)
        Me.Frame1.Controls.Add(Me.cmdType)
        Me.Frame1.Location = New System.Drawing.Point(7, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(295, 232)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Cigar Options:"
        'Frame2
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.Controls.Add(Me.List1_1)
        Me.Frame2.Controls.Add(Me.cmdNew)
        Me.Frame2.Controls.Add(Me.cmdDelete)
        Me.Frame2.Controls.Add(Me.cmdTransfer)
        Me.Frame2.Controls.Add(Me.cmdHelp)
        Me.Frame2.Location = New System.Drawing.Point(7, 246)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(295, 352)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Cigars in the Database:"
        'Frame3
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.cboLanguage_1)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.cboCountry_1)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.cboBrand_1)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.cboGroup_1)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.cboType_1)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.cboRating)
        Me.Frame3.Controls.Add(Me.Label18)
        Me.Frame3.Controls.Add(Me.cboStore)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Text2)
        Me.Frame3.Controls.Add(Me.Text3)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Text4)
        Me.Frame3.Controls.Add(Me.Text5)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.Text6)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.Text7)
        Me.Frame3.Controls.Add(Me.Label17)
        Me.Frame3.Controls.Add(Me.Text8)
        Me.Frame3.Controls.Add(Me.Label19)
        Me.Frame3.Controls.Add(Me.Text9)
        Me.Frame3.Controls.Add(Me.Text10)
        Me.Frame3.Controls.Add(Me.Label20)
        Me.Frame3.Controls.Add(Me.Text11)
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Controls.Add(Me.Text12)
        Me.Frame3.Controls.Add(Me.Label22)
        Me.Frame3.Controls.Add(Me.Text13)
        Me.Frame3.Controls.Add(Me.Label26)
        Me.Frame3.Controls.Add(Me.Text17)
        Me.Frame3.Controls.Add(Me.Frame4)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Controls.Add(Me.Text14)
        Me.Frame3.Controls.Add(Me.Label24)
        Me.Frame3.Controls.Add(Me.Text15)
        Me.Frame3.Controls.Add(Me.Label25)
        Me.Frame3.Controls.Add(Me.Text16)
        Me.Frame3.Location = New System.Drawing.Point(310, 8)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(730, 590)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Cigar:"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cigar Language:"
        'cboLanguage_0
        Me.cboLanguage_0.Location = New System.Drawing.Point(13, 32)
        Me.cboLanguage_0.Name = "cboLanguage_0"
        Me.cboLanguage_0.Size = New System.Drawing.Size(220, 21)
        Me.cboLanguage_0.TabIndex = 1
        'cmdLanguage
        Me.cmdLanguage.Location = New System.Drawing.Point(240, 31)
        Me.cmdLanguage.Name = "cmdLanguage"
        Me.cmdLanguage.Size = New System.Drawing.Size(45, 21)
        Me.cmdLanguage.TabIndex = 2
        Me.cmdLanguage.Text = ">"
        Me.cmdLanguage.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Cigar Country:"
        'cboCountry_0
        Me.cboCountry_0.Location = New System.Drawing.Point(13, 72)
        Me.cboCountry_0.Name = "cboCountry_0"
        Me.cboCountry_0.Size = New System.Drawing.Size(220, 21)
        Me.cboCountry_0.TabIndex = 4
        'cmdCountry
        Me.cmdCountry.Location = New System.Drawing.Point(240, 71)
        Me.cmdCountry.Name = "cmdCountry"
        Me.cmdCountry.Size = New System.Drawing.Size(45, 21)
        Me.cmdCountry.TabIndex = 5
        Me.cmdCountry.Text = ">"
        Me.cmdCountry.UseVisualStyleBackColor = True
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Cigar Brand:"
        'cboBrand_0
        Me.cboBrand_0.Location = New System.Drawing.Point(13, 112)
        Me.cboBrand_0.Name = "cboBrand_0"
        Me.cboBrand_0.Size = New System.Drawing.Size(220, 21)
        Me.cboBrand_0.TabIndex = 7
        'cmdBrand
        Me.cmdBrand.Location = New System.Drawing.Point(240, 111)
        Me.cmdBrand.Name = "cmdBrand"
        Me.cmdBrand.Size = New System.Drawing.Size(45, 21)
        Me.cmdBrand.TabIndex = 8
        Me.cmdBrand.Text = ">"
        Me.cmdBrand.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Cigar Group:"
        'cboGroup_0
        Me.cboGroup_0.Location = New System.Drawing.Point(13, 152)
        Me.cboGroup_0.Name = "cboGroup_0"
        Me.cboGroup_0.Size = New System.Drawing.Size(220, 21)
        Me.cboGroup_0.TabIndex = 10
        'cmdGroup
        Me.cmdGroup.Location = New System.Drawing.Point(240, 151)
        Me.cmdGroup.Name = "cmdGroup"
        Me.cmdGroup.Size = New System.Drawing.Size(45, 21)
        Me.cmdGroup.TabIndex = 11
        Me.cmdGroup.Text = ">"
        Me.cmdGroup.UseVisualStyleBackColor = True
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Cigar Type:"
        'cboType_0
        Me.cboType_0.Location = New System.Drawing.Point(13, 192)
        Me.cboType_0.Name = "cboType_0"
        Me.cboType_0.Size = New System.Drawing.Size(220, 21)
        Me.cboType_0.TabIndex = 13
        'cmdType
        Me.cmdType.Location = New System.Drawing.Point(240, 191)
        Me.cmdType.Name = "cmdType"
        Me.cmdType.Size = New System.Drawing.Size(45, 21)
        Me.cmdType.TabIndex = 14
        Me.cmdType.Text = ">"
        Me.cmdType.UseVisualStyleBackColor = True
        'List1
        Me.List1.Location = New System.Drawing.Point(7, 19)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(281, 290)
        Me.List1.TabIndex = 0
        Me.List1.HorizontalScrollbar = True
        'List1_1
        Me.List1_1.Location = New System.Drawing.Point(176, 19)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(105, 290)
        Me.List1_1.TabIndex = 1
        Me.List1_1.Visible = False
        'cmdNew
        Me.cmdNew.Location = New System.Drawing.Point(7, 318)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(65, 23)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        'cmdDelete
        Me.cmdDelete.Location = New System.Drawing.Point(77, 318)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(65, 23)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        'cmdTransfer
        Me.cmdTransfer.Location = New System.Drawing.Point(147, 318)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(65, 23)
        Me.cmdTransfer.TabIndex = 4
        Me.cmdTransfer.Text = "Transfer"
        Me.cmdTransfer.UseVisualStyleBackColor = True
        'cmdHelp
        Me.cmdHelp.Location = New System.Drawing.Point(217, 318)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(65, 23)
        Me.cmdHelp.TabIndex = 5
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Language:"
        'cboLanguage_1
        Me.cboLanguage_1.Location = New System.Drawing.Point(10, 32)
        Me.cboLanguage_1.Name = "cboLanguage_1"
        Me.cboLanguage_1.Size = New System.Drawing.Size(200, 21)
        Me.cboLanguage_1.TabIndex = 1
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Country:"
        'cboCountry_1
        Me.cboCountry_1.Location = New System.Drawing.Point(10, 72)
        Me.cboCountry_1.Name = "cboCountry_1"
        Me.cboCountry_1.Size = New System.Drawing.Size(200, 21)
        Me.cboCountry_1.TabIndex = 3
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Brand:"
        'cboBrand_1
        Me.cboBrand_1.Location = New System.Drawing.Point(10, 112)
        Me.cboBrand_1.Name = "cboBrand_1"
        Me.cboBrand_1.Size = New System.Drawing.Size(200, 21)
        Me.cboBrand_1.TabIndex = 5
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Group:"
        'cboGroup_1
        Me.cboGroup_1.Location = New System.Drawing.Point(10, 152)
        Me.cboGroup_1.Name = "cboGroup_1"
        Me.cboGroup_1.Size = New System.Drawing.Size(200, 21)
        Me.cboGroup_1.TabIndex = 7
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Type:"
        'cboType_1
        Me.cboType_1.Location = New System.Drawing.Point(10, 192)
        Me.cboType_1.Name = "cboType_1"
        Me.cboType_1.Size = New System.Drawing.Size(200, 21)
        Me.cboType_1.TabIndex = 9
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 216)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Rating:"
        'cboRating
        Me.cboRating.Location = New System.Drawing.Point(10, 232)
        Me.cboRating.Name = "cboRating"
        Me.cboRating.Size = New System.Drawing.Size(200, 21)
        Me.cboRating.TabIndex = 11
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 256)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Store:"
        'cboStore
        Me.cboStore.Location = New System.Drawing.Point(10, 272)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(200, 21)
        Me.cboStore.TabIndex = 13
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(225, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Cigar Name:"
        'Text1
        Me.Text1.Location = New System.Drawing.Point(225, 32)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(495, 20)
        Me.Text1.TabIndex = 15
        Me.Text1.MaxLength = 100
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(225, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Ring Size:"
        'Text2
        Me.Text2.Location = New System.Drawing.Point(225, 72)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(80, 20)
        Me.Text2.TabIndex = 17
        'Text3
        Me.Text3.Location = New System.Drawing.Point(310, 72)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(60, 20)
        Me.Text3.TabIndex = 18
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(225, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Size:"
        'Text4
        Me.Text4.Location = New System.Drawing.Point(225, 112)
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(80, 20)
        Me.Text4.TabIndex = 20
        'Text5
        Me.Text5.Location = New System.Drawing.Point(310, 112)
        Me.Text5.Name = "Text5"
        Me.Text5.Size = New System.Drawing.Size(60, 20)
        Me.Text5.TabIndex = 21
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(225, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Color:"
        'Text6
        Me.Text6.Location = New System.Drawing.Point(225, 152)
        Me.Text6.Name = "Text6"
        Me.Text6.Size = New System.Drawing.Size(235, 20)
        Me.Text6.TabIndex = 23
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(225, 176)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Flavor:"
        'Text7
        Me.Text7.Location = New System.Drawing.Point(225, 192)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(235, 20)
        Me.Text7.TabIndex = 25
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(225, 216)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Crafted:"
        'Text8
        Me.Text8.Location = New System.Drawing.Point(225, 232)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(235, 20)
        Me.Text8.TabIndex = 27
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(225, 256)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Purchase Price:"
        'Text9
        Me.Text9.Location = New System.Drawing.Point(225, 272)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(80, 20)
        Me.Text9.TabIndex = 29
        'Text10
        Me.Text10.Location = New System.Drawing.Point(310, 272)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(60, 20)
        Me.Text10.TabIndex = 30
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(475, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "Cigars in Stock:"
        'Text11
        Me.Text11.Location = New System.Drawing.Point(475, 72)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(80, 20)
        Me.Text11.TabIndex = 32
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(475, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Last Smoked:"
        'Text12
        Me.Text12.Location = New System.Drawing.Point(475, 112)
        Me.Text12.Name = "Text12"
        Me.Text12.Size = New System.Drawing.Size(120, 20)
        Me.Text12.TabIndex = 34
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(475, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Date in Database:"
        'Text13
        Me.Text13.Location = New System.Drawing.Point(475, 152)
        Me.Text13.Name = "Text13"
        Me.Text13.Size = New System.Drawing.Size(120, 20)
        Me.Text13.TabIndex = 36
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(475, 176)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "History Author:"
        'Text17
        Me.Text17.Location = New System.Drawing.Point(475, 192)
        Me.Text17.Name = "Text17"
        Me.Text17.Size = New System.Drawing.Size(245, 20)
        Me.Text17.TabIndex = 38
        'Frame4
        Me.Frame4.Controls.Add(Me.Picture1)
        Me.Frame4.Controls.Add(Me.cmdNewPic)
        Me.Frame4.Controls.Add(Me.btnPaste)
        Me.Frame4.Controls.Add(Me.cmdCopyPic)
        Me.Frame4.Controls.Add(Me.cmdDeletePic)
        Me.Frame4.Location = New System.Drawing.Point(475, 216)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(245, 220)
        Me.Frame4.TabIndex = 39
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Cigar Label:"
        'Picture1
        Me.Picture1.Location = New System.Drawing.Point(6, 19)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(233, 160)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = False
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        'cmdNewPic
        Me.cmdNewPic.Location = New System.Drawing.Point(6, 187)
        Me.cmdNewPic.Name = "cmdNewPic"
        Me.cmdNewPic.Size = New System.Drawing.Size(55, 23)
        Me.cmdNewPic.TabIndex = 1
        Me.cmdNewPic.Text = "File..."
        Me.cmdNewPic.UseVisualStyleBackColor = True
        'btnPaste
        Me.btnPaste.Location = New System.Drawing.Point(65, 187)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(55, 23)
        Me.btnPaste.TabIndex = 2
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.UseVisualStyleBackColor = True
        'cmdCopyPic
        Me.cmdCopyPic.Location = New System.Drawing.Point(124, 187)
        Me.cmdCopyPic.Name = "cmdCopyPic"
        Me.cmdCopyPic.Size = New System.Drawing.Size(55, 23)
        Me.cmdCopyPic.TabIndex = 3
        Me.cmdCopyPic.Text = "Copy"
        Me.cmdCopyPic.UseVisualStyleBackColor = True
        'cmdDeletePic
        Me.cmdDeletePic.Location = New System.Drawing.Point(183, 187)
        Me.cmdDeletePic.Name = "cmdDeletePic"
        Me.cmdDeletePic.Size = New System.Drawing.Size(55, 23)
        Me.cmdDeletePic.TabIndex = 4
        Me.cmdDeletePic.Text = "Delete"
        Me.cmdDeletePic.UseVisualStyleBackColor = True
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 300)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "Store Comments:"
        'Text14
        Me.Text14.Location = New System.Drawing.Point(10, 316)
        Me.Text14.Name = "Text14"
        Me.Text14.Size = New System.Drawing.Size(450, 60)
        Me.Text14.TabIndex = 41
        Me.Text14.Multiline = True
        Me.Text14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 384)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Comments:"
        'Text15
        Me.Text15.Location = New System.Drawing.Point(10, 400)
        Me.Text15.Name = "Text15"
        Me.Text15.Size = New System.Drawing.Size(450, 80)
        Me.Text15.TabIndex = 43
        Me.Text15.Multiline = True
        Me.Text15.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 488)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 44
        Me.Label25.Text = "History:"
        'Text16
        Me.Text16.Location = New System.Drawing.Point(10, 504)
        Me.Text16.Name = "Text16"
        Me.Text16.Size = New System.Drawing.Size(710, 76)
        Me.Text16.TabIndex = 45
        Me.Text16.Multiline = True
        Me.Text16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'frmCigars
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1047, 605)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCigars"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cigars"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLanguage As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCountry_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCountry As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboBrand_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdBrand As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboGroup_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdGroup As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboType_0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdType As System.Windows.Forms.Button
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCountry_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboBrand_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboGroup_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboType_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboRating As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Text17 As System.Windows.Forms.TextBox
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdNewPic As System.Windows.Forms.Button
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents cmdCopyPic As System.Windows.Forms.Button
    Friend WithEvents cmdDeletePic As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Text15 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Text16 As System.Windows.Forms.TextBox
    Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
End Class
