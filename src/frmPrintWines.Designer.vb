<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintWines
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintWines))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Option1_6 = New System.Windows.Forms.CheckBox
        Me.Option1_5 = New System.Windows.Forms.CheckBox
        Me.Option1_4 = New System.Windows.Forms.CheckBox
        Me.Option1_3 = New System.Windows.Forms.CheckBox
        Me.Option1_2 = New System.Windows.Forms.CheckBox
        Me.Option1_1 = New System.Windows.Forms.CheckBox
        Me.txtWineNumber = New System.Windows.Forms.TextBox
        Me.FrameType = New System.Windows.Forms.GroupBox
        Me.FrameRegion = New System.Windows.Forms.GroupBox
        Me.lstRegion = New System.Windows.Forms.ListBox
        Me.FrameBrand = New System.Windows.Forms.GroupBox
        Me.cboBrand = New System.Windows.Forms.ComboBox
        Me.cboRegion = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.FrameCountry = New System.Windows.Forms.GroupBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Option2_1 = New System.Windows.Forms.CheckBox
        Me.Option2_0 = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameType.SuspendLayout()
        Me.FrameRegion.SuspendLayout()
        Me.FrameBrand.SuspendLayout()
        Me.FrameCountry.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Picture1)
        Me.Frame1.Controls.Add(Me.Option1_6)
        Me.Frame1.Controls.Add(Me.Option1_5)
        Me.Frame1.Controls.Add(Me.Option1_4)
        Me.Frame1.Controls.Add(Me.Option1_3)
        Me.Frame1.Controls.Add(Me.Option1_2)
        Me.Frame1.Controls.Add(Me.Option1_1)
        Me.Frame1.Controls.Add(Me.txtWineNumber)
        Me.Frame1.Location = New System.Drawing.Point(11, 10)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(231, 168)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(204, 20)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(80, 115)
        Me.Picture1.TabIndex = 15
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'Option1_6
        '
        Me.Option1_6.AutoSize = True
        Me.Option1_6.Location = New System.Drawing.Point(16, 135)
        Me.Option1_6.Name = "Option1_6"
        Me.Option1_6.Size = New System.Drawing.Size(125, 17)
        Me.Option1_6.TabIndex = 14
        Me.Option1_6.Text = "Print just shown wine"
        Me.Option1_6.UseVisualStyleBackColor = True
        '
        'Option1_5
        '
        Me.Option1_5.AutoSize = True
        Me.Option1_5.Location = New System.Drawing.Point(16, 112)
        Me.Option1_5.Name = "Option1_5"
        Me.Option1_5.Size = New System.Drawing.Size(90, 17)
        Me.Option1_5.TabIndex = 13
        Me.Option1_5.Text = "Print all wines"
        Me.Option1_5.UseVisualStyleBackColor = True
        '
        'Option1_4
        '
        Me.Option1_4.AutoSize = True
        Me.Option1_4.Location = New System.Drawing.Point(16, 89)
        Me.Option1_4.Name = "Option1_4"
        Me.Option1_4.Size = New System.Drawing.Size(143, 17)
        Me.Option1_4.TabIndex = 12
        Me.Option1_4.Text = "Print all wines ONE Type"
        Me.Option1_4.UseVisualStyleBackColor = True
        '
        'Option1_3
        '
        Me.Option1_3.AutoSize = True
        Me.Option1_3.Location = New System.Drawing.Point(16, 66)
        Me.Option1_3.Name = "Option1_3"
        Me.Option1_3.Size = New System.Drawing.Size(147, 17)
        Me.Option1_3.TabIndex = 11
        Me.Option1_3.Text = "Print all wines ONE Brand"
        Me.Option1_3.UseVisualStyleBackColor = True
        '
        'Option1_2
        '
        Me.Option1_2.AutoSize = True
        Me.Option1_2.Location = New System.Drawing.Point(16, 43)
        Me.Option1_2.Name = "Option1_2"
        Me.Option1_2.Size = New System.Drawing.Size(153, 17)
        Me.Option1_2.TabIndex = 10
        Me.Option1_2.Text = "Print all wines ONE Region"
        Me.Option1_2.UseVisualStyleBackColor = True
        '
        'Option1_1
        '
        Me.Option1_1.AutoSize = True
        Me.Option1_1.Location = New System.Drawing.Point(16, 19)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(155, 17)
        Me.Option1_1.TabIndex = 9
        Me.Option1_1.Text = "Print all wines ONE Country"
        Me.Option1_1.UseVisualStyleBackColor = True
        '
        'txtWineNumber
        '
        Me.txtWineNumber.Location = New System.Drawing.Point(217, 160)
        Me.txtWineNumber.Name = "txtWineNumber"
        Me.txtWineNumber.Size = New System.Drawing.Size(68, 20)
        Me.txtWineNumber.TabIndex = 7
        Me.txtWineNumber.Visible = False
        '
        'FrameType
        '
        Me.FrameType.Controls.Add(Me.cboType)
        Me.FrameType.Location = New System.Drawing.Point(257, 196)
        Me.FrameType.Name = "FrameType"
        Me.FrameType.Size = New System.Drawing.Size(203, 64)
        Me.FrameType.TabIndex = 1
        Me.FrameType.TabStop = False
        Me.FrameType.Text = "Type:"
        '
        'FrameRegion
        '
        Me.FrameRegion.Controls.Add(Me.lstRegion)
        Me.FrameRegion.Controls.Add(Me.cboRegion)
        Me.FrameRegion.Location = New System.Drawing.Point(258, 76)
        Me.FrameRegion.Name = "FrameRegion"
        Me.FrameRegion.Size = New System.Drawing.Size(203, 56)
        Me.FrameRegion.TabIndex = 3
        Me.FrameRegion.TabStop = False
        Me.FrameRegion.Text = "Region:"
        '
        'lstRegion
        '
        Me.lstRegion.FormattingEnabled = True
        Me.lstRegion.Location = New System.Drawing.Point(26, 22)
        Me.lstRegion.Name = "lstRegion"
        Me.lstRegion.Size = New System.Drawing.Size(114, 17)
        Me.lstRegion.TabIndex = 1
        Me.lstRegion.Visible = False
        '
        'FrameBrand
        '
        Me.FrameBrand.Controls.Add(Me.cboBrand)
        Me.FrameBrand.Location = New System.Drawing.Point(257, 138)
        Me.FrameBrand.Name = "FrameBrand"
        Me.FrameBrand.Size = New System.Drawing.Size(203, 52)
        Me.FrameBrand.TabIndex = 3
        Me.FrameBrand.TabStop = False
        Me.FrameBrand.Text = "Brand:"
        '
        'cboBrand
        '
        Me.cboBrand.FormattingEnabled = True
        Me.cboBrand.Location = New System.Drawing.Point(26, 19)
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.Size = New System.Drawing.Size(155, 21)
        Me.cboBrand.TabIndex = 0
        '
        'cboRegion
        '
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(26, 19)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(155, 21)
        Me.cboRegion.TabIndex = 0
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(26, 27)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(155, 21)
        Me.cboType.TabIndex = 0
        '
        'FrameCountry
        '
        Me.FrameCountry.Controls.Add(Me.cboCountry)
        Me.FrameCountry.Location = New System.Drawing.Point(257, 12)
        Me.FrameCountry.Name = "FrameCountry"
        Me.FrameCountry.Size = New System.Drawing.Size(203, 58)
        Me.FrameCountry.TabIndex = 3
        Me.FrameCountry.TabStop = False
        Me.FrameCountry.Text = "Country:"
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(26, 19)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(155, 21)
        Me.cboCountry.TabIndex = 0
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.Option2_1)
        Me.Frame3.Controls.Add(Me.Option2_0)
        Me.Frame3.Location = New System.Drawing.Point(12, 184)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(231, 76)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        '
        'Option2_1
        '
        Me.Option2_1.AutoSize = True
        Me.Option2_1.Location = New System.Drawing.Point(14, 45)
        Me.Option2_1.Name = "Option2_1"
        Me.Option2_1.Size = New System.Drawing.Size(112, 17)
        Me.Option2_1.TabIndex = 1
        Me.Option2_1.Text = "Print via MS Word"
        Me.Option2_1.UseVisualStyleBackColor = True
        '
        'Option2_0
        '
        Me.Option2_0.AutoSize = True
        Me.Option2_0.Checked = True
        Me.Option2_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Option2_0.Location = New System.Drawing.Point(14, 22)
        Me.Option2_0.Name = "Option2_0"
        Me.Option2_0.Size = New System.Drawing.Size(178, 17)
        Me.Option2_0.TabIndex = 0
        Me.Option2_0.Text = "Print via Windows default printer"
        Me.Option2_0.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(11, 266)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(449, 33)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Start Printing"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'frmPrintWines
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(473, 308)
        Me.Controls.Add(Me.FrameRegion)
        Me.Controls.Add(Me.FrameCountry)
        Me.Controls.Add(Me.FrameBrand)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.FrameType)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintWines"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Wines"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameType.ResumeLayout(False)
        Me.FrameRegion.ResumeLayout(False)
        Me.FrameBrand.ResumeLayout(False)
        Me.FrameCountry.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents FrameType As System.Windows.Forms.GroupBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents FrameCountry As System.Windows.Forms.GroupBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents FrameBrand As System.Windows.Forms.GroupBox
    Friend WithEvents cboBrand As System.Windows.Forms.ComboBox
    Friend WithEvents FrameRegion As System.Windows.Forms.GroupBox
    Friend WithEvents cboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents Option2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Option2_0 As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtWineNumber As System.Windows.Forms.TextBox
    Friend WithEvents Option1_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_5 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents lstRegion As System.Windows.Forms.ListBox
End Class
