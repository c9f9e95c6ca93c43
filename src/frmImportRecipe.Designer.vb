<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportRecipe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportRecipe))
        Me.fraFile = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.Option1_2 = New System.Windows.Forms.RadioButton
        Me.Option1_1 = New System.Windows.Forms.RadioButton
        Me.Option1_0 = New System.Windows.Forms.RadioButton
        Me.CMD1 = New System.Windows.Forms.OpenFileDialog
        Me.fraClipboard = New System.Windows.Forms.GroupBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.fraRecipe = New System.Windows.Forms.GroupBox
        Me.txtTypeID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLanguage = New System.Windows.Forms.TextBox
        Me.lstType = New System.Windows.Forms.ListBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.txtInstruction = New System.Windows.Forms.TextBox
        Me.txtIngredients = New System.Windows.Forms.TextBox
        Me.txtServes = New System.Windows.Forms.TextBox
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.fraFile.SuspendLayout()
        Me.fraClipboard.SuspendLayout()
        Me.fraRecipe.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraFile
        '
        Me.fraFile.Controls.Add(Me.btnOK)
        Me.fraFile.Controls.Add(Me.Option1_2)
        Me.fraFile.Controls.Add(Me.Option1_1)
        Me.fraFile.Controls.Add(Me.Option1_0)
        Me.fraFile.Location = New System.Drawing.Point(10, 6)
        Me.fraFile.Name = "fraFile"
        Me.fraFile.Size = New System.Drawing.Size(441, 99)
        Me.fraFile.TabIndex = 0
        Me.fraFile.TabStop = False
        Me.fraFile.Text = "Import File:"
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(363, 20)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(63, 68)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Option1_2
        '
        Me.Option1_2.AutoSize = True
        Me.Option1_2.Location = New System.Drawing.Point(10, 65)
        Me.Option1_2.Name = "Option1_2"
        Me.Option1_2.Size = New System.Drawing.Size(94, 17)
        Me.Option1_2.TabIndex = 2
        Me.Option1_2.Text = "Text file format"
        Me.Option1_2.UseVisualStyleBackColor = True
        '
        'Option1_1
        '
        Me.Option1_1.AutoSize = True
        Me.Option1_1.Location = New System.Drawing.Point(10, 42)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(114, 17)
        Me.Option1_1.TabIndex = 1
        Me.Option1_1.Text = "MasterCook format"
        Me.Option1_1.UseVisualStyleBackColor = True
        '
        'Option1_0
        '
        Me.Option1_0.AutoSize = True
        Me.Option1_0.Checked = True
        Me.Option1_0.Location = New System.Drawing.Point(10, 19)
        Me.Option1_0.Name = "Option1_0"
        Me.Option1_0.Size = New System.Drawing.Size(115, 17)
        Me.Option1_0.TabIndex = 0
        Me.Option1_0.TabStop = True
        Me.Option1_0.Text = "Meal Master format"
        Me.Option1_0.UseVisualStyleBackColor = True
        '
        'CMD1
        '
        Me.CMD1.FileName = "OpenFileDialog1"
        '
        'fraClipboard
        '
        Me.fraClipboard.Controls.Add(Me.Text1)
        Me.fraClipboard.Location = New System.Drawing.Point(10, 111)
        Me.fraClipboard.Name = "fraClipboard"
        Me.fraClipboard.Size = New System.Drawing.Size(441, 445)
        Me.fraClipboard.TabIndex = 2
        Me.fraClipboard.TabStop = False
        Me.fraClipboard.Text = "Recipe Clipboard:"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(9, 20)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(416, 414)
        Me.Text1.TabIndex = 0
        '
        'fraRecipe
        '
        Me.fraRecipe.Controls.Add(Me.txtTypeID)
        Me.fraRecipe.Controls.Add(Me.Label1)
        Me.fraRecipe.Controls.Add(Me.txtLanguage)
        Me.fraRecipe.Controls.Add(Me.lstType)
        Me.fraRecipe.Controls.Add(Me.btnHelp)
        Me.fraRecipe.Controls.Add(Me.Label9)
        Me.fraRecipe.Controls.Add(Me.Label8)
        Me.fraRecipe.Controls.Add(Me.Label7)
        Me.fraRecipe.Controls.Add(Me.Label6)
        Me.fraRecipe.Controls.Add(Me.Label5)
        Me.fraRecipe.Controls.Add(Me.Label4)
        Me.fraRecipe.Controls.Add(Me.Label3)
        Me.fraRecipe.Controls.Add(Me.Label2)
        Me.fraRecipe.Controls.Add(Me.txtNote)
        Me.fraRecipe.Controls.Add(Me.txtInstruction)
        Me.fraRecipe.Controls.Add(Me.txtIngredients)
        Me.fraRecipe.Controls.Add(Me.txtServes)
        Me.fraRecipe.Controls.Add(Me.txtAuthor)
        Me.fraRecipe.Controls.Add(Me.txtName)
        Me.fraRecipe.Controls.Add(Me.cboType)
        Me.fraRecipe.Controls.Add(Me.cboCountry)
        Me.fraRecipe.Controls.Add(Me.btnSave)
        Me.fraRecipe.Location = New System.Drawing.Point(457, 6)
        Me.fraRecipe.Name = "fraRecipe"
        Me.fraRecipe.Size = New System.Drawing.Size(349, 550)
        Me.fraRecipe.TabIndex = 3
        Me.fraRecipe.TabStop = False
        Me.fraRecipe.Text = "Save Recipe:"
        '
        'txtTypeID
        '
        Me.txtTypeID.Location = New System.Drawing.Point(310, 65)
        Me.txtTypeID.Name = "txtTypeID"
        Me.txtTypeID.Size = New System.Drawing.Size(33, 20)
        Me.txtTypeID.TabIndex = 23
        Me.txtTypeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(37, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Recipe Language:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLanguage
        '
        Me.txtLanguage.Enabled = False
        Me.txtLanguage.Location = New System.Drawing.Point(138, 20)
        Me.txtLanguage.Name = "txtLanguage"
        Me.txtLanguage.Size = New System.Drawing.Size(166, 20)
        Me.txtLanguage.TabIndex = 21
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(138, 65)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(78, 17)
        Me.lstType.TabIndex = 20
        Me.lstType.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(7, 515)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 25)
        Me.btnHelp.TabIndex = 19
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 434)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Notes:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 299)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Instructions:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Ingredients:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(76, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = ": Serves"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Author:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Recipe Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(36, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Recipe Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(36, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Recipe Country:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(6, 453)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(337, 54)
        Me.txtNote.TabIndex = 10
        '
        'txtInstruction
        '
        Me.txtInstruction.Location = New System.Drawing.Point(6, 315)
        Me.txtInstruction.Multiline = True
        Me.txtInstruction.Name = "txtInstruction"
        Me.txtInstruction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstruction.Size = New System.Drawing.Size(337, 118)
        Me.txtInstruction.TabIndex = 9
        '
        'txtIngredients
        '
        Me.txtIngredients.Location = New System.Drawing.Point(6, 209)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(337, 90)
        Me.txtIngredients.TabIndex = 8
        '
        'txtServes
        '
        Me.txtServes.Location = New System.Drawing.Point(6, 167)
        Me.txtServes.Name = "txtServes"
        Me.txtServes.Size = New System.Drawing.Size(64, 20)
        Me.txtServes.TabIndex = 7
        Me.txtServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(6, 141)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(337, 20)
        Me.txtAuthor.TabIndex = 6
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(6, 102)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(337, 20)
        Me.txtName.TabIndex = 5
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(138, 63)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(166, 21)
        Me.cboType.TabIndex = 4
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(138, 41)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(166, 21)
        Me.cboCountry.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(39, 513)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(304, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save this Recipe to Database"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmImportRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(818, 562)
        Me.Controls.Add(Me.fraRecipe)
        Me.Controls.Add(Me.fraClipboard)
        Me.Controls.Add(Me.fraFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Recipes"
        Me.fraFile.ResumeLayout(False)
        Me.fraFile.PerformLayout()
        Me.fraClipboard.ResumeLayout(False)
        Me.fraClipboard.PerformLayout()
        Me.fraRecipe.ResumeLayout(False)
        Me.fraRecipe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraFile As System.Windows.Forms.GroupBox
    Friend WithEvents Option1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_0 As System.Windows.Forms.RadioButton
    Friend WithEvents CMD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents fraClipboard As System.Windows.Forms.GroupBox
    Friend WithEvents fraRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtInstruction As System.Windows.Forms.TextBox
    Friend WithEvents txtIngredients As System.Windows.Forms.TextBox
    Friend WithEvents txtServes As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lstType As System.Windows.Forms.ListBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLanguage As System.Windows.Forms.TextBox
    Friend WithEvents txtTypeID As System.Windows.Forms.TextBox
End Class
