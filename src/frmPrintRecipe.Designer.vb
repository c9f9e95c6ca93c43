<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintRecipe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintRecipe))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.CheckPicture = New System.Windows.Forms.CheckBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.txtRecipeID = New System.Windows.Forms.TextBox
        Me.Option1_8 = New System.Windows.Forms.CheckBox
        Me.Option1_5 = New System.Windows.Forms.CheckBox
        Me.Option1_4 = New System.Windows.Forms.CheckBox
        Me.Option1_3 = New System.Windows.Forms.CheckBox
        Me.Option1_2 = New System.Windows.Forms.CheckBox
        Me.Option1_1 = New System.Windows.Forms.CheckBox
        Me.Option1_0 = New System.Windows.Forms.CheckBox
        Me.Option1_7 = New System.Windows.Forms.CheckBox
        Me.Option1_6 = New System.Windows.Forms.CheckBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lstType = New System.Windows.Forms.ListBox
        Me.txtTypeNo = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Option2_3 = New System.Windows.Forms.CheckBox
        Me.Option2_2 = New System.Windows.Forms.CheckBox
        Me.Option2_1 = New System.Windows.Forms.CheckBox
        Me.Option2_0 = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.CheckPicture)
        Me.Frame1.Controls.Add(Me.Picture1)
        Me.Frame1.Controls.Add(Me.txtRecipeID)
        Me.Frame1.Controls.Add(Me.Option1_8)
        Me.Frame1.Controls.Add(Me.Option1_5)
        Me.Frame1.Controls.Add(Me.Option1_4)
        Me.Frame1.Controls.Add(Me.Option1_3)
        Me.Frame1.Controls.Add(Me.Option1_2)
        Me.Frame1.Controls.Add(Me.Option1_1)
        Me.Frame1.Controls.Add(Me.Option1_0)
        Me.Frame1.Controls.Add(Me.Option1_7)
        Me.Frame1.Controls.Add(Me.Option1_6)
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(351, 242)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Selection options:"
        '
        'CheckPicture
        '
        Me.CheckPicture.AutoSize = True
        Me.CheckPicture.Location = New System.Drawing.Point(304, 111)
        Me.CheckPicture.Name = "CheckPicture"
        Me.CheckPicture.Size = New System.Drawing.Size(15, 14)
        Me.CheckPicture.TabIndex = 12
        Me.CheckPicture.UseVisualStyleBackColor = True
        Me.CheckPicture.Visible = False
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(197, 45)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(147, 150)
        Me.Picture1.TabIndex = 11
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'txtRecipeID
        '
        Me.txtRecipeID.Location = New System.Drawing.Point(295, 10)
        Me.txtRecipeID.Name = "txtRecipeID"
        Me.txtRecipeID.Size = New System.Drawing.Size(50, 20)
        Me.txtRecipeID.TabIndex = 10
        Me.txtRecipeID.Visible = False
        '
        'Option1_8
        '
        Me.Option1_8.AutoSize = True
        Me.Option1_8.Location = New System.Drawing.Point(16, 212)
        Me.Option1_8.Name = "Option1_8"
        Me.Option1_8.Size = New System.Drawing.Size(121, 17)
        Me.Option1_8.TabIndex = 9
        Me.Option1_8.Text = "Print a Recipe Book"
        Me.Option1_8.UseVisualStyleBackColor = True
        '
        'Option1_5
        '
        Me.Option1_5.AutoSize = True
        Me.Option1_5.Location = New System.Drawing.Point(16, 189)
        Me.Option1_5.Name = "Option1_5"
        Me.Option1_5.Size = New System.Drawing.Size(247, 17)
        Me.Option1_5.TabIndex = 8
        Me.Option1_5.Text = "Print All recipe's, one Country, one Recipe type"
        Me.Option1_5.UseVisualStyleBackColor = True
        '
        'Option1_4
        '
        Me.Option1_4.AutoSize = True
        Me.Option1_4.Location = New System.Drawing.Point(16, 168)
        Me.Option1_4.Name = "Option1_4"
        Me.Option1_4.Size = New System.Drawing.Size(160, 17)
        Me.Option1_4.TabIndex = 7
        Me.Option1_4.Text = "Print All recipe's one Country"
        Me.Option1_4.UseVisualStyleBackColor = True
        '
        'Option1_3
        '
        Me.Option1_3.AutoSize = True
        Me.Option1_3.Location = New System.Drawing.Point(16, 145)
        Me.Option1_3.Name = "Option1_3"
        Me.Option1_3.Size = New System.Drawing.Size(295, 17)
        Me.Option1_3.TabIndex = 6
        Me.Option1_3.Text = "Print All recipe's, one Recipe language, one Recipe  type"
        Me.Option1_3.UseVisualStyleBackColor = True
        '
        'Option1_2
        '
        Me.Option1_2.AutoSize = True
        Me.Option1_2.Location = New System.Drawing.Point(16, 122)
        Me.Option1_2.Name = "Option1_2"
        Me.Option1_2.Size = New System.Drawing.Size(184, 17)
        Me.Option1_2.TabIndex = 5
        Me.Option1_2.Text = "Print All recipe's, one Recipe type"
        Me.Option1_2.UseVisualStyleBackColor = True
        '
        'Option1_1
        '
        Me.Option1_1.AutoSize = True
        Me.Option1_1.Location = New System.Drawing.Point(16, 99)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(175, 17)
        Me.Option1_1.TabIndex = 4
        Me.Option1_1.Text = "Print all Recipe's, one language"
        Me.Option1_1.UseVisualStyleBackColor = True
        '
        'Option1_0
        '
        Me.Option1_0.AutoSize = True
        Me.Option1_0.Location = New System.Drawing.Point(16, 76)
        Me.Option1_0.Name = "Option1_0"
        Me.Option1_0.Size = New System.Drawing.Size(100, 17)
        Me.Option1_0.TabIndex = 3
        Me.Option1_0.Text = "Print All recipe's"
        Me.Option1_0.UseVisualStyleBackColor = True
        '
        'Option1_7
        '
        Me.Option1_7.AutoSize = True
        Me.Option1_7.Location = New System.Drawing.Point(16, 53)
        Me.Option1_7.Name = "Option1_7"
        Me.Option1_7.Size = New System.Drawing.Size(148, 17)
        Me.Option1_7.TabIndex = 2
        Me.Option1_7.Text = "Print shown recipe picture"
        Me.Option1_7.UseVisualStyleBackColor = True
        '
        'Option1_6
        '
        Me.Option1_6.AutoSize = True
        Me.Option1_6.Checked = True
        Me.Option1_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Option1_6.Location = New System.Drawing.Point(16, 30)
        Me.Option1_6.Name = "Option1_6"
        Me.Option1_6.Size = New System.Drawing.Size(120, 17)
        Me.Option1_6.TabIndex = 1
        Me.Option1_6.Text = "Print Shown Recipe"
        Me.Option1_6.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lstType)
        Me.Frame2.Controls.Add(Me.txtTypeNo)
        Me.Frame2.Controls.Add(Me.lblCountry)
        Me.Frame2.Controls.Add(Me.lblLanguage)
        Me.Frame2.Controls.Add(Me.lblType)
        Me.Frame2.Controls.Add(Me.cboCountry)
        Me.Frame2.Controls.Add(Me.cboLanguage)
        Me.Frame2.Controls.Add(Me.cboType)
        Me.Frame2.Location = New System.Drawing.Point(14, 262)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(348, 145)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(18, 34)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(125, 17)
        Me.lstType.TabIndex = 7
        Me.lstType.Visible = False
        '
        'txtTypeNo
        '
        Me.txtTypeNo.Location = New System.Drawing.Point(245, 34)
        Me.txtTypeNo.Name = "txtTypeNo"
        Me.txtTypeNo.Size = New System.Drawing.Size(74, 20)
        Me.txtTypeNo.TabIndex = 6
        Me.txtTypeNo.Visible = False
        '
        'lblCountry
        '
        Me.lblCountry.Location = New System.Drawing.Point(15, 95)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(215, 13)
        Me.lblCountry.TabIndex = 5
        Me.lblCountry.Text = "Recipe Country:"
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(15, 56)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(215, 18)
        Me.lblLanguage.TabIndex = 4
        Me.lblLanguage.Text = "Recipe Language:"
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(15, 16)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(216, 13)
        Me.lblType.TabIndex = 3
        Me.lblType.Text = "Recipe Type:"
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(14, 112)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(217, 21)
        Me.cboCountry.TabIndex = 2
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(14, 74)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(217, 21)
        Me.cboLanguage.TabIndex = 1
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(14, 32)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(217, 21)
        Me.cboType.TabIndex = 0
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.Option2_3)
        Me.Frame3.Controls.Add(Me.Option2_2)
        Me.Frame3.Controls.Add(Me.Option2_1)
        Me.Frame3.Controls.Add(Me.Option2_0)
        Me.Frame3.Location = New System.Drawing.Point(14, 413)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(348, 120)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Printing options:"
        '
        'Option2_3
        '
        Me.Option2_3.AutoSize = True
        Me.Option2_3.Location = New System.Drawing.Point(23, 90)
        Me.Option2_3.Name = "Option2_3"
        Me.Option2_3.Size = New System.Drawing.Size(94, 17)
        Me.Option2_3.TabIndex = 3
        Me.Option2_3.Text = "Print as HTML"
        Me.Option2_3.UseVisualStyleBackColor = True
        '
        'Option2_2
        '
        Me.Option2_2.AutoSize = True
        Me.Option2_2.Checked = True
        Me.Option2_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Option2_2.Location = New System.Drawing.Point(23, 67)
        Me.Option2_2.Name = "Option2_2"
        Me.Option2_2.Size = New System.Drawing.Size(93, 17)
        Me.Option2_2.TabIndex = 2
        Me.Option2_2.Text = "Use MS Word"
        Me.Option2_2.UseVisualStyleBackColor = True
        '
        'Option2_1
        '
        Me.Option2_1.AutoSize = True
        Me.Option2_1.Enabled = False
        Me.Option2_1.Location = New System.Drawing.Point(23, 44)
        Me.Option2_1.Name = "Option2_1"
        Me.Option2_1.Size = New System.Drawing.Size(133, 17)
        Me.Option2_1.TabIndex = 1
        Me.Option2_1.Text = "Show result on Screen"
        Me.Option2_1.UseVisualStyleBackColor = True
        '
        'Option2_0
        '
        Me.Option2_0.AutoSize = True
        Me.Option2_0.Location = New System.Drawing.Point(23, 21)
        Me.Option2_0.Name = "Option2_0"
        Me.Option2_0.Size = New System.Drawing.Size(160, 17)
        Me.Option2_0.TabIndex = 0
        Me.Option2_0.Text = "Use default Windows Printer"
        Me.Option2_0.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(13, 539)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(348, 37)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Start Printing"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Lime
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 546)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(345, 29)
        Me.ProgressBar1.TabIndex = 4
        Me.ProgressBar1.Visible = False
        '
        'frmPrintRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(371, 585)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Recipes"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option1_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_5 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_7 As System.Windows.Forms.CheckBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Option2_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Option2_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Option2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Option2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtTypeNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents txtRecipeID As System.Windows.Forms.TextBox
    Friend WithEvents lstType As System.Windows.Forms.ListBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckPicture As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
