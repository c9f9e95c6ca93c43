<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportRecipe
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportRecipe))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.FrameCountry = New System.Windows.Forms.GroupBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.FrameType = New System.Windows.Forms.GroupBox()
        Me.lstType = New System.Windows.Forms.ListBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Option1_2 = New System.Windows.Forms.RadioButton()
        Me.Option1_1 = New System.Windows.Forms.RadioButton()
        Me.Option1_0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Option2_4 = New System.Windows.Forms.RadioButton()
        Me.Option2_3 = New System.Windows.Forms.RadioButton()
        Me.Option2_2 = New System.Windows.Forms.RadioButton()
        Me.Option2_1 = New System.Windows.Forms.RadioButton()
        Me.Option2_0 = New System.Windows.Forms.RadioButton()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.FrameCountry.SuspendLayout()
        Me.FrameType.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.FrameCountry)
        Me.Frame1.Controls.Add(Me.FrameType)
        Me.Frame1.Controls.Add(Me.Option1_2)
        Me.Frame1.Controls.Add(Me.Option1_1)
        Me.Frame1.Controls.Add(Me.Option1_0)
        Me.Frame1.Location = New System.Drawing.Point(10, 9)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(327, 158)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'FrameCountry
        '
        Me.FrameCountry.Controls.Add(Me.cboCountry)
        Me.FrameCountry.Location = New System.Drawing.Point(18, 96)
        Me.FrameCountry.Name = "FrameCountry"
        Me.FrameCountry.Size = New System.Drawing.Size(296, 50)
        Me.FrameCountry.TabIndex = 4
        Me.FrameCountry.TabStop = False
        Me.FrameCountry.Text = "Country:"
        Me.FrameCountry.Visible = False
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(108, 19)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(167, 21)
        Me.cboCountry.TabIndex = 0
        '
        'FrameType
        '
        Me.FrameType.Controls.Add(Me.lstType)
        Me.FrameType.Controls.Add(Me.cboType)
        Me.FrameType.Location = New System.Drawing.Point(18, 96)
        Me.FrameType.Name = "FrameType"
        Me.FrameType.Size = New System.Drawing.Size(296, 50)
        Me.FrameType.TabIndex = 3
        Me.FrameType.TabStop = False
        Me.FrameType.Text = "Type:"
        Me.FrameType.Visible = False
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(120, 21)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(120, 17)
        Me.lstType.TabIndex = 1
        Me.lstType.Visible = False
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(108, 19)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(167, 21)
        Me.cboType.TabIndex = 0
        '
        'Option1_2
        '
        Me.Option1_2.AutoSize = True
        Me.Option1_2.Location = New System.Drawing.Point(17, 63)
        Me.Option1_2.Name = "Option1_2"
        Me.Option1_2.Size = New System.Drawing.Size(198, 17)
        Me.Option1_2.TabIndex = 2
        Me.Option1_2.TabStop = True
        Me.Option1_2.Text = "Export all Recipes, one Recipe Type"
        Me.Option1_2.UseVisualStyleBackColor = True
        '
        'Option1_1
        '
        Me.Option1_1.AutoSize = True
        Me.Option1_1.Location = New System.Drawing.Point(17, 40)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(173, 17)
        Me.Option1_1.TabIndex = 1
        Me.Option1_1.TabStop = True
        Me.Option1_1.Text = "Export all Recipes, one Country"
        Me.Option1_1.UseVisualStyleBackColor = True
        '
        'Option1_0
        '
        Me.Option1_0.AutoSize = True
        Me.Option1_0.Location = New System.Drawing.Point(17, 17)
        Me.Option1_0.Name = "Option1_0"
        Me.Option1_0.Size = New System.Drawing.Size(110, 17)
        Me.Option1_0.TabIndex = 0
        Me.Option1_0.TabStop = True
        Me.Option1_0.Text = "Export all Recipes"
        Me.Option1_0.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Picture1)
        Me.Frame2.Controls.Add(Me.Option2_4)
        Me.Frame2.Controls.Add(Me.Option2_3)
        Me.Frame2.Controls.Add(Me.Option2_2)
        Me.Frame2.Controls.Add(Me.Option2_1)
        Me.Frame2.Controls.Add(Me.Option2_0)
        Me.Frame2.Location = New System.Drawing.Point(10, 173)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(327, 140)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(194, 11)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(127, 129)
        Me.Picture1.TabIndex = 6
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'Option2_4
        '
        Me.Option2_4.AutoSize = True
        Me.Option2_4.Location = New System.Drawing.Point(17, 111)
        Me.Option2_4.Name = "Option2_4"
        Me.Option2_4.Size = New System.Drawing.Size(137, 17)
        Me.Option2_4.TabIndex = 5
        Me.Option2_4.TabStop = True
        Me.Option2_4.Text = "Internet fileformat (.html)"
        Me.Option2_4.UseVisualStyleBackColor = True
        '
        'Option2_3
        '
        Me.Option2_3.AutoSize = True
        Me.Option2_3.Location = New System.Drawing.Point(17, 88)
        Me.Option2_3.Name = "Option2_3"
        Me.Option2_3.Size = New System.Drawing.Size(145, 17)
        Me.Option2_3.TabIndex = 4
        Me.Option2_3.TabStop = True
        Me.Option2_3.Text = "MS Word fileformat (.doc)"
        Me.Option2_3.UseVisualStyleBackColor = True
        '
        'Option2_2
        '
        Me.Option2_2.AutoSize = True
        Me.Option2_2.Location = New System.Drawing.Point(17, 65)
        Me.Option2_2.Name = "Option2_2"
        Me.Option2_2.Size = New System.Drawing.Size(140, 17)
        Me.Option2_2.TabIndex = 3
        Me.Option2_2.TabStop = True
        Me.Option2_2.Text = "Plain Text fileformat (.txt)"
        Me.Option2_2.UseVisualStyleBackColor = True
        '
        'Option2_1
        '
        Me.Option2_1.AutoSize = True
        Me.Option2_1.Location = New System.Drawing.Point(17, 42)
        Me.Option2_1.Name = "Option2_1"
        Me.Option2_1.Size = New System.Drawing.Size(158, 17)
        Me.Option2_1.TabIndex = 2
        Me.Option2_1.TabStop = True
        Me.Option2_1.Text = "MasterCook fileformat (.mxp)"
        Me.Option2_1.UseVisualStyleBackColor = True
        '
        'Option2_0
        '
        Me.Option2_0.AutoSize = True
        Me.Option2_0.Location = New System.Drawing.Point(17, 19)
        Me.Option2_0.Name = "Option2_0"
        Me.Option2_0.Size = New System.Drawing.Size(159, 17)
        Me.Option2_0.TabIndex = 1
        Me.Option2_0.TabStop = True
        Me.Option2_0.Text = "Meal-Master fileformat (.mmf)"
        Me.Option2_0.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Location = New System.Drawing.Point(13, 322)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(324, 29)
        Me.btnStart.TabIndex = 2
        Me.btnStart.Text = "&Start Export"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'frmExportRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(347, 360)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Recipes"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrameCountry.ResumeLayout(False)
        Me.FrameType.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Option2_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_0 As System.Windows.Forms.RadioButton
    Friend WithEvents FrameCountry As System.Windows.Forms.GroupBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents FrameType As System.Windows.Forms.GroupBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lstType As System.Windows.Forms.ListBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
End Class
