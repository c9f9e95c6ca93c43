<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportHTML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportHTML))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.htmlPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtSub = New System.Windows.Forms.TextBox
        Me.txtCook = New System.Windows.Forms.TextBox
        Me.txtPrep = New System.Windows.Forms.TextBox
        Me.txtTypeID = New System.Windows.Forms.TextBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.lstType = New System.Windows.Forms.ListBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdImport = New System.Windows.Forms.Button
        Me.txtPicturePath = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.txtInstruction = New System.Windows.Forms.TextBox
        Me.txtIngredients = New System.Windows.Forms.TextBox
        Me.txtServes = New System.Windows.Forms.TextBox
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.CMD1 = New System.Windows.Forms.OpenFileDialog
        Me.cmdConnect = New System.Windows.Forms.Button
        Me.txtDiskPath = New System.Windows.Forms.TextBox
        Me.cmdConnectDisk = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 56)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(585, 568)
        Me.WebBrowser1.TabIndex = 0
        '
        'htmlPath
        '
        Me.htmlPath.Location = New System.Drawing.Point(12, 25)
        Me.htmlPath.Name = "htmlPath"
        Me.htmlPath.Size = New System.Drawing.Size(550, 20)
        Me.htmlPath.TabIndex = 1
        Me.htmlPath.Text = "http://www."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(581, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Internet Address:"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.txtSub)
        Me.Frame1.Controls.Add(Me.txtCook)
        Me.Frame1.Controls.Add(Me.txtPrep)
        Me.Frame1.Controls.Add(Me.txtTypeID)
        Me.Frame1.Controls.Add(Me.Image1)
        Me.Frame1.Controls.Add(Me.lstType)
        Me.Frame1.Controls.Add(Me.cmdHelp)
        Me.Frame1.Controls.Add(Me.cmdSave)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.cmdImport)
        Me.Frame1.Controls.Add(Me.txtPicturePath)
        Me.Frame1.Controls.Add(Me.txtNote)
        Me.Frame1.Controls.Add(Me.txtInstruction)
        Me.Frame1.Controls.Add(Me.txtIngredients)
        Me.Frame1.Controls.Add(Me.txtServes)
        Me.Frame1.Controls.Add(Me.txtAuthor)
        Me.Frame1.Controls.Add(Me.txtName)
        Me.Frame1.Controls.Add(Me.cboType)
        Me.Frame1.Controls.Add(Me.cboCountry)
        Me.Frame1.Location = New System.Drawing.Point(613, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(396, 650)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Save Recipe"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(170, 548)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(177, 18)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Sub. time:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(179, 529)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 19)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Cook. time:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(202, 512)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(145, 17)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Prep. time:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSub
        '
        Me.txtSub.Location = New System.Drawing.Point(353, 546)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(37, 20)
        Me.txtSub.TabIndex = 26
        Me.txtSub.Text = "0"
        Me.txtSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCook
        '
        Me.txtCook.Location = New System.Drawing.Point(353, 527)
        Me.txtCook.Name = "txtCook"
        Me.txtCook.Size = New System.Drawing.Size(37, 20)
        Me.txtCook.TabIndex = 25
        Me.txtCook.Text = "0"
        Me.txtCook.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrep
        '
        Me.txtPrep.Location = New System.Drawing.Point(353, 508)
        Me.txtPrep.Name = "txtPrep"
        Me.txtPrep.Size = New System.Drawing.Size(37, 20)
        Me.txtPrep.TabIndex = 24
        Me.txtPrep.Text = "0"
        Me.txtPrep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTypeID
        '
        Me.txtTypeID.Location = New System.Drawing.Point(57, 24)
        Me.txtTypeID.Name = "txtTypeID"
        Me.txtTypeID.Size = New System.Drawing.Size(44, 20)
        Me.txtTypeID.TabIndex = 23
        '
        'Image1
        '
        Me.Image1.Location = New System.Drawing.Point(13, 25)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(38, 37)
        Me.Image1.TabIndex = 22
        Me.Image1.TabStop = False
        Me.Image1.Visible = False
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(265, 47)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(82, 17)
        Me.lstType.TabIndex = 21
        Me.lstType.Visible = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(18, 617)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(43, 23)
        Me.cmdHelp.TabIndex = 20
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(67, 615)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(323, 25)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "&Save this Recipe to Database"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(15, 561)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Import Picture:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 403)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Notes:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Instructions:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(15, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Ingredients:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Serves:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Author:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Recipe Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(124, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Recipe Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(124, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Recipe Country:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdImport
        '
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.Location = New System.Drawing.Point(357, 580)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(33, 20)
        Me.cmdImport.TabIndex = 9
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'txtPicturePath
        '
        Me.txtPicturePath.Location = New System.Drawing.Point(18, 580)
        Me.txtPicturePath.Name = "txtPicturePath"
        Me.txtPicturePath.Size = New System.Drawing.Size(333, 20)
        Me.txtPicturePath.TabIndex = 8
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(18, 422)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(372, 80)
        Me.txtNote.TabIndex = 7
        '
        'txtInstruction
        '
        Me.txtInstruction.Location = New System.Drawing.Point(18, 310)
        Me.txtInstruction.Multiline = True
        Me.txtInstruction.Name = "txtInstruction"
        Me.txtInstruction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstruction.Size = New System.Drawing.Size(372, 90)
        Me.txtInstruction.TabIndex = 6
        '
        'txtIngredients
        '
        Me.txtIngredients.Location = New System.Drawing.Point(18, 168)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(372, 120)
        Me.txtIngredients.TabIndex = 5
        '
        'txtServes
        '
        Me.txtServes.Location = New System.Drawing.Point(120, 133)
        Me.txtServes.Name = "txtServes"
        Me.txtServes.Size = New System.Drawing.Size(69, 20)
        Me.txtServes.TabIndex = 4
        Me.txtServes.Text = "0"
        Me.txtServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(120, 107)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(270, 20)
        Me.txtAuthor.TabIndex = 3
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(120, 81)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 20)
        Me.txtName.TabIndex = 2
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(229, 46)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(161, 21)
        Me.cboType.TabIndex = 1
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(229, 19)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(161, 21)
        Me.cboCountry.TabIndex = 0
        '
        'CMD1
        '
        Me.CMD1.FileName = "OpenFileDialog1"
        '
        'cmdConnect
        '
        Me.cmdConnect.Image = CType(resources.GetObject("cmdConnect.Image"), System.Drawing.Image)
        Me.cmdConnect.Location = New System.Drawing.Point(564, 28)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(33, 22)
        Me.cmdConnect.TabIndex = 10
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'txtDiskPath
        '
        Me.txtDiskPath.Location = New System.Drawing.Point(12, 642)
        Me.txtDiskPath.Name = "txtDiskPath"
        Me.txtDiskPath.Size = New System.Drawing.Size(507, 20)
        Me.txtDiskPath.TabIndex = 11
        '
        'cmdConnectDisk
        '
        Me.cmdConnectDisk.Image = CType(resources.GetObject("cmdConnectDisk.Image"), System.Drawing.Image)
        Me.cmdConnectDisk.Location = New System.Drawing.Point(560, 640)
        Me.cmdConnectDisk.Name = "cmdConnectDisk"
        Me.cmdConnectDisk.Size = New System.Drawing.Size(33, 22)
        Me.cmdConnectDisk.TabIndex = 12
        Me.cmdConnectDisk.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 627)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(581, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Html-fil from disk:"
        '
        'cmdOpen
        '
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.Location = New System.Drawing.Point(521, 640)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(33, 22)
        Me.cmdOpen.TabIndex = 14
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'frmImportHTML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1021, 674)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmdConnectDisk)
        Me.Controls.Add(Me.txtDiskPath)
        Me.Controls.Add(Me.cmdConnect)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.htmlPath)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportHTML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Recipe HTML"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents htmlPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents txtPicturePath As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtInstruction As System.Windows.Forms.TextBox
    Friend WithEvents txtIngredients As System.Windows.Forms.TextBox
    Friend WithEvents txtServes As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CMD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents lstType As System.Windows.Forms.ListBox
    Friend WithEvents txtDiskPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdConnectDisk As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents txtTypeID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents txtCook As System.Windows.Forms.TextBox
    Friend WithEvents txtPrep As System.Windows.Forms.TextBox
End Class
