<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportHTMLDrinks
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportHTMLDrinks))
        Me.cmdConnect = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lstGroup = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.Image1 = New System.Windows.Forms.PictureBox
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.htmlPath = New System.Windows.Forms.TextBox
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.htmlPathDisk = New System.Windows.Forms.TextBox
        Me.cmdConnectDisk = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdConnect
        '
        Me.cmdConnect.Image = CType(resources.GetObject("cmdConnect.Image"), System.Drawing.Image)
        Me.cmdConnect.Location = New System.Drawing.Point(446, 26)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(33, 20)
        Me.cmdConnect.TabIndex = 15
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lstGroup)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.cboGroup)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.cboLanguage)
        Me.Frame1.Controls.Add(Me.Image1)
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
        Me.Frame1.Location = New System.Drawing.Point(494, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(396, 579)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Save Recipe"
        '
        'lstGroup
        '
        Me.lstGroup.FormattingEnabled = True
        Me.lstGroup.Location = New System.Drawing.Point(270, 73)
        Me.lstGroup.Name = "lstGroup"
        Me.lstGroup.Size = New System.Drawing.Size(81, 17)
        Me.lstGroup.TabIndex = 27
        Me.lstGroup.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(124, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Drinks Group:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGroup
        '
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(229, 73)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(161, 21)
        Me.cboGroup.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(124, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Drinks Language:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(229, 19)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(161, 21)
        Me.cboLanguage.TabIndex = 23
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
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(18, 550)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(43, 23)
        Me.cmdHelp.TabIndex = 20
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(67, 548)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(323, 25)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "&Save this Drink to Database"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(15, 506)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Import Picture:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 409)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Notes:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 324)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Instructions:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(15, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Ingredients:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Serves:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Author:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(124, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Drinks Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(124, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Drinks Country:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdImport
        '
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.Location = New System.Drawing.Point(357, 521)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(33, 20)
        Me.cmdImport.TabIndex = 9
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'txtPicturePath
        '
        Me.txtPicturePath.Location = New System.Drawing.Point(18, 522)
        Me.txtPicturePath.Name = "txtPicturePath"
        Me.txtPicturePath.Size = New System.Drawing.Size(333, 20)
        Me.txtPicturePath.TabIndex = 8
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(18, 426)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(372, 80)
        Me.txtNote.TabIndex = 7
        '
        'txtInstruction
        '
        Me.txtInstruction.Location = New System.Drawing.Point(18, 343)
        Me.txtInstruction.Multiline = True
        Me.txtInstruction.Name = "txtInstruction"
        Me.txtInstruction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstruction.Size = New System.Drawing.Size(372, 66)
        Me.txtInstruction.TabIndex = 6
        '
        'txtIngredients
        '
        Me.txtIngredients.Location = New System.Drawing.Point(18, 228)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(372, 93)
        Me.txtIngredients.TabIndex = 5
        '
        'txtServes
        '
        Me.txtServes.Location = New System.Drawing.Point(120, 190)
        Me.txtServes.Name = "txtServes"
        Me.txtServes.Size = New System.Drawing.Size(69, 20)
        Me.txtServes.TabIndex = 4
        Me.txtServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(120, 160)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(270, 20)
        Me.txtAuthor.TabIndex = 3
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(120, 129)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 20)
        Me.txtName.TabIndex = 2
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(229, 101)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(161, 21)
        Me.cboType.TabIndex = 1
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(229, 46)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(161, 21)
        Me.cboCountry.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(467, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Internet Address:"
        '
        'htmlPath
        '
        Me.htmlPath.Location = New System.Drawing.Point(12, 26)
        Me.htmlPath.Name = "htmlPath"
        Me.htmlPath.Size = New System.Drawing.Size(428, 20)
        Me.htmlPath.TabIndex = 12
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 52)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(467, 482)
        Me.WebBrowser1.TabIndex = 11
        '
        'Cmd1
        '
        Me.Cmd1.FileName = "OpenFileDialog1"
        '
        'htmlPathDisk
        '
        Me.htmlPathDisk.Location = New System.Drawing.Point(12, 567)
        Me.htmlPathDisk.Name = "htmlPathDisk"
        Me.htmlPathDisk.Size = New System.Drawing.Size(428, 20)
        Me.htmlPathDisk.TabIndex = 16
        '
        'cmdConnectDisk
        '
        Me.cmdConnectDisk.Image = CType(resources.GetObject("cmdConnectDisk.Image"), System.Drawing.Image)
        Me.cmdConnectDisk.Location = New System.Drawing.Point(446, 567)
        Me.cmdConnectDisk.Name = "cmdConnectDisk"
        Me.cmdConnectDisk.Size = New System.Drawing.Size(33, 20)
        Me.cmdConnectDisk.TabIndex = 17
        Me.cmdConnectDisk.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 551)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(467, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Internet Address on hard disk:"
        '
        'frmImportHTMLDrinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(900, 599)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmdConnectDisk)
        Me.Controls.Add(Me.htmlPathDisk)
        Me.Controls.Add(Me.cmdConnect)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.htmlPath)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportHTMLDrinks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Drinks HTML File"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents txtPicturePath As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtInstruction As System.Windows.Forms.TextBox
    Friend WithEvents txtIngredients As System.Windows.Forms.TextBox
    Friend WithEvents txtServes As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents htmlPath As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstGroup As System.Windows.Forms.ListBox
    Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents htmlPathDisk As System.Windows.Forms.TextBox
    Friend WithEvents cmdConnectDisk As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
