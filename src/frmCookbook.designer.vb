<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCookbook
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCookbook))
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Picture2 = New System.Windows.Forms.PictureBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.cmdDelete_0 = New System.Windows.Forms.Button
        Me.cmdPaste_0 = New System.Windows.Forms.Button
        Me.cmdOpen_0 = New System.Windows.Forms.Button
        Me.cmdOpen_1 = New System.Windows.Forms.Button
        Me.cmdPaste_1 = New System.Windows.Forms.Button
        Me.cmdDelete_1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.imgRecipe = New System.Windows.Forms.PictureBox
        Me.Option1_2 = New System.Windows.Forms.RadioButton
        Me.Option1_1 = New System.Windows.Forms.RadioButton
        Me.Option1_0 = New System.Windows.Forms.RadioButton
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lstType = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Option2_2 = New System.Windows.Forms.RadioButton
        Me.Option2_1 = New System.Windows.Forms.RadioButton
        Me.Option2_0 = New System.Windows.Forms.RadioButton
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboColor = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboSize0 = New System.Windows.Forms.ComboBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboSize1 = New System.Windows.Forms.ComboBox
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.cboFont1 = New WindowsApplication1.ctlFontCombo
        Me.cboFont0 = New WindowsApplication1.ctlFontCombo
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.imgRecipe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(12, 20)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(186, 188)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2.Location = New System.Drawing.Point(12, 447)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(186, 188)
        Me.Picture2.TabIndex = 1
        Me.Picture2.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(215, 645)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(244, 26)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Text = "&Start printing"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'cmdDelete_0
        '
        Me.cmdDelete_0.Image = CType(resources.GetObject("cmdDelete_0.Image"), System.Drawing.Image)
        Me.cmdDelete_0.Location = New System.Drawing.Point(168, 214)
        Me.cmdDelete_0.Name = "cmdDelete_0"
        Me.cmdDelete_0.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete_0.TabIndex = 15
        Me.cmdDelete_0.UseVisualStyleBackColor = True
        '
        'cmdPaste_0
        '
        Me.cmdPaste_0.Image = CType(resources.GetObject("cmdPaste_0.Image"), System.Drawing.Image)
        Me.cmdPaste_0.Location = New System.Drawing.Point(132, 214)
        Me.cmdPaste_0.Name = "cmdPaste_0"
        Me.cmdPaste_0.Size = New System.Drawing.Size(30, 30)
        Me.cmdPaste_0.TabIndex = 16
        Me.cmdPaste_0.UseVisualStyleBackColor = True
        '
        'cmdOpen_0
        '
        Me.cmdOpen_0.Image = CType(resources.GetObject("cmdOpen_0.Image"), System.Drawing.Image)
        Me.cmdOpen_0.Location = New System.Drawing.Point(96, 214)
        Me.cmdOpen_0.Name = "cmdOpen_0"
        Me.cmdOpen_0.Size = New System.Drawing.Size(30, 30)
        Me.cmdOpen_0.TabIndex = 17
        Me.cmdOpen_0.UseVisualStyleBackColor = True
        '
        'cmdOpen_1
        '
        Me.cmdOpen_1.Image = CType(resources.GetObject("cmdOpen_1.Image"), System.Drawing.Image)
        Me.cmdOpen_1.Location = New System.Drawing.Point(96, 641)
        Me.cmdOpen_1.Name = "cmdOpen_1"
        Me.cmdOpen_1.Size = New System.Drawing.Size(30, 30)
        Me.cmdOpen_1.TabIndex = 20
        Me.cmdOpen_1.UseVisualStyleBackColor = True
        '
        'cmdPaste_1
        '
        Me.cmdPaste_1.Image = CType(resources.GetObject("cmdPaste_1.Image"), System.Drawing.Image)
        Me.cmdPaste_1.Location = New System.Drawing.Point(132, 641)
        Me.cmdPaste_1.Name = "cmdPaste_1"
        Me.cmdPaste_1.Size = New System.Drawing.Size(30, 30)
        Me.cmdPaste_1.TabIndex = 19
        Me.cmdPaste_1.UseVisualStyleBackColor = True
        '
        'cmdDelete_1
        '
        Me.cmdDelete_1.Image = CType(resources.GetObject("cmdDelete_1.Image"), System.Drawing.Image)
        Me.cmdDelete_1.Location = New System.Drawing.Point(168, 641)
        Me.cmdDelete_1.Name = "cmdDelete_1"
        Me.cmdDelete_1.Size = New System.Drawing.Size(30, 30)
        Me.cmdDelete_1.TabIndex = 18
        Me.cmdDelete_1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Front page Picture:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 428)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Watermark Picture:"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.imgRecipe)
        Me.Frame1.Controls.Add(Me.Option1_2)
        Me.Frame1.Controls.Add(Me.Option1_1)
        Me.Frame1.Controls.Add(Me.Option1_0)
        Me.Frame1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Frame1.Location = New System.Drawing.Point(211, 20)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(247, 96)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Print What ?"
        '
        'imgRecipe
        '
        Me.imgRecipe.Location = New System.Drawing.Point(170, 16)
        Me.imgRecipe.Name = "imgRecipe"
        Me.imgRecipe.Size = New System.Drawing.Size(71, 74)
        Me.imgRecipe.TabIndex = 6
        Me.imgRecipe.TabStop = False
        Me.imgRecipe.Visible = False
        '
        'Option1_2
        '
        Me.Option1_2.AutoSize = True
        Me.Option1_2.Location = New System.Drawing.Point(18, 63)
        Me.Option1_2.Name = "Option1_2"
        Me.Option1_2.Size = New System.Drawing.Size(198, 17)
        Me.Option1_2.TabIndex = 5
        Me.Option1_2.Text = "Print all Recipes one Recipe Country"
        Me.Option1_2.UseVisualStyleBackColor = True
        '
        'Option1_1
        '
        Me.Option1_1.AutoSize = True
        Me.Option1_1.Checked = True
        Me.Option1_1.Location = New System.Drawing.Point(18, 40)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(186, 17)
        Me.Option1_1.TabIndex = 4
        Me.Option1_1.TabStop = True
        Me.Option1_1.Text = "Print all Recipes one Recipe Type"
        Me.Option1_1.UseVisualStyleBackColor = True
        '
        'Option1_0
        '
        Me.Option1_0.AutoSize = True
        Me.Option1_0.Location = New System.Drawing.Point(18, 17)
        Me.Option1_0.Name = "Option1_0"
        Me.Option1_0.Size = New System.Drawing.Size(101, 17)
        Me.Option1_0.TabIndex = 3
        Me.Option1_0.Text = "Print all Recipes"
        Me.Option1_0.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lstType)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.cboCountry)
        Me.Frame2.Controls.Add(Me.cboType)
        Me.Frame2.Location = New System.Drawing.Point(211, 122)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(247, 86)
        Me.Frame2.TabIndex = 24
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Print Variables:"
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(121, 29)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(82, 17)
        Me.lstType.TabIndex = 12
        Me.lstType.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 21)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Recipe Country:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 21)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Recipe Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(115, 56)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(117, 21)
        Me.cboCountry.TabIndex = 9
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(115, 29)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(117, 21)
        Me.cboType.TabIndex = 8
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.Option2_2)
        Me.Frame3.Controls.Add(Me.Option2_1)
        Me.Frame3.Controls.Add(Me.Option2_0)
        Me.Frame3.Location = New System.Drawing.Point(211, 214)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(247, 106)
        Me.Frame3.TabIndex = 25
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Print Media:"
        '
        'Option2_2
        '
        Me.Option2_2.AutoSize = True
        Me.Option2_2.Location = New System.Drawing.Point(15, 68)
        Me.Option2_2.Name = "Option2_2"
        Me.Option2_2.Size = New System.Drawing.Size(161, 17)
        Me.Option2_2.TabIndex = 5
        Me.Option2_2.Text = "Print to a HTML-file (Internet)"
        Me.Option2_2.UseVisualStyleBackColor = True
        '
        'Option2_1
        '
        Me.Option2_1.AutoSize = True
        Me.Option2_1.Checked = True
        Me.Option2_1.Location = New System.Drawing.Point(15, 45)
        Me.Option2_1.Name = "Option2_1"
        Me.Option2_1.Size = New System.Drawing.Size(92, 17)
        Me.Option2_1.TabIndex = 4
        Me.Option2_1.TabStop = True
        Me.Option2_1.Text = "Use MS Word"
        Me.Option2_1.UseVisualStyleBackColor = True
        '
        'Option2_0
        '
        Me.Option2_0.AutoSize = True
        Me.Option2_0.Location = New System.Drawing.Point(15, 22)
        Me.Option2_0.Name = "Option2_0"
        Me.Option2_0.Size = New System.Drawing.Size(161, 17)
        Me.Option2_0.TabIndex = 3
        Me.Option2_0.Text = "Use Windows Default Printer"
        Me.Option2_0.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.Label9)
        Me.Frame4.Controls.Add(Me.cboColor)
        Me.Frame4.Controls.Add(Me.cboFont0)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.cboSize0)
        Me.Frame4.Location = New System.Drawing.Point(211, 326)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(247, 97)
        Me.Frame4.TabIndex = 26
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Font Selection Front Page:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 18)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Font Colour:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboColor
        '
        Me.cboColor.FormattingEnabled = True
        Me.cboColor.Location = New System.Drawing.Point(115, 65)
        Me.cboColor.Name = "cboColor"
        Me.cboColor.Size = New System.Drawing.Size(121, 21)
        Me.cboColor.Sorted = True
        Me.cboColor.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Font Size:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 21)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Font Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSize0
        '
        Me.cboSize0.FormattingEnabled = True
        Me.cboSize0.Location = New System.Drawing.Point(115, 44)
        Me.cboSize0.Name = "cboSize0"
        Me.cboSize0.Size = New System.Drawing.Size(59, 21)
        Me.cboSize0.TabIndex = 10
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.cboFont1)
        Me.Frame5.Controls.Add(Me.Label8)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Controls.Add(Me.cboSize1)
        Me.Frame5.Location = New System.Drawing.Point(211, 429)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(245, 93)
        Me.Frame5.TabIndex = 27
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Font Selection Inner Page:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 18)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Font Size:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 21)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Font Name:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSize1
        '
        Me.cboSize1.FormattingEnabled = True
        Me.cboSize1.Location = New System.Drawing.Point(115, 61)
        Me.cboSize1.Name = "cboSize1"
        Me.cboSize1.Size = New System.Drawing.Size(59, 21)
        Me.cboSize1.TabIndex = 10
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.Text1)
        Me.Frame6.Location = New System.Drawing.Point(212, 528)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(246, 107)
        Me.Frame6.TabIndex = 28
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Font Page Text:"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(8, 19)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(232, 82)
        Me.Text1.TabIndex = 1
        '
        'Cmd1
        '
        Me.Cmd1.FileName = "OpenFileDialog1"
        '
        'cboFont1
        '
        Me.cboFont1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboFont1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFont1.DropDownWidth = 300
        Me.cboFont1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFont1.FormattingEnabled = True
        Me.cboFont1.Location = New System.Drawing.Point(115, 34)
        Me.cboFont1.MaxDropDownItems = 14
        Me.cboFont1.Name = "cboFont1"
        Me.cboFont1.Size = New System.Drawing.Size(121, 21)
        Me.cboFont1.TabIndex = 13
        '
        'cboFont0
        '
        Me.cboFont0.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboFont0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFont0.DropDownWidth = 300
        Me.cboFont0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFont0.FormattingEnabled = True
        Me.cboFont0.Location = New System.Drawing.Point(115, 23)
        Me.cboFont0.MaxDropDownItems = 14
        Me.cboFont0.Name = "cboFont0"
        Me.cboFont0.Size = New System.Drawing.Size(121, 21)
        Me.cboFont0.TabIndex = 13
        '
        'frmCookbook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(472, 679)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOpen_1)
        Me.Controls.Add(Me.cmdPaste_1)
        Me.Controls.Add(Me.cmdDelete_1)
        Me.Controls.Add(Me.cmdOpen_0)
        Me.Controls.Add(Me.cmdPaste_0)
        Me.Controls.Add(Me.cmdDelete_0)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCookbook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print a Cookbook"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.imgRecipe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmdDelete_0 As System.Windows.Forms.Button
    Friend WithEvents cmdPaste_0 As System.Windows.Forms.Button
    Friend WithEvents cmdOpen_0 As System.Windows.Forms.Button
    Friend WithEvents cmdOpen_1 As System.Windows.Forms.Button
    Friend WithEvents cmdPaste_1 As System.Windows.Forms.Button
    Friend WithEvents cmdDelete_1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Option2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboSize0 As System.Windows.Forms.ComboBox
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboSize1 As System.Windows.Forms.ComboBox
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents imgRecipe As System.Windows.Forms.PictureBox
    Friend WithEvents lstType As System.Windows.Forms.ListBox
    Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cboFont0 As WindowsApplication1.ctlFontCombo
    Friend WithEvents cboFont1 As WindowsApplication1.ctlFontCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboColor As System.Windows.Forms.ComboBox
End Class
