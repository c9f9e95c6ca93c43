<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintDrinks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintDrinks))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Option0 = New System.Windows.Forms.RadioButton
        Me.FramePrint = New System.Windows.Forms.GroupBox
        Me.Option2_1 = New System.Windows.Forms.CheckBox
        Me.Option2_0 = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.FrameGroup = New System.Windows.Forms.GroupBox
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.FrameType = New System.Windows.Forms.GroupBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Option2_2 = New System.Windows.Forms.CheckBox
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FramePrint.SuspendLayout()
        Me.FrameGroup.SuspendLayout()
        Me.FrameType.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txtID)
        Me.Frame1.Controls.Add(Me.Option3)
        Me.Frame1.Controls.Add(Me.Option2)
        Me.Frame1.Controls.Add(Me.Option1)
        Me.Frame1.Controls.Add(Me.Option0)
        Me.Frame1.Location = New System.Drawing.Point(11, 10)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(338, 123)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(283, 18)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(43, 20)
        Me.txtID.TabIndex = 5
        Me.txtID.Visible = False
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(114, 518)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(112, 120)
        Me.Picture1.TabIndex = 4
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.Checked = True
        Me.Option3.Location = New System.Drawing.Point(20, 90)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(110, 17)
        Me.Option3.TabIndex = 3
        Me.Option3.TabStop = True
        Me.Option3.Text = "Print Shown Drink"
        Me.Option3.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Location = New System.Drawing.Point(20, 67)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(151, 17)
        Me.Option2.TabIndex = 2
        Me.Option2.Text = "Print All Drinks, One Group"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Location = New System.Drawing.Point(20, 44)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(146, 17)
        Me.Option1.TabIndex = 1
        Me.Option1.Text = "Print All Drinks, One Type"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Option0
        '
        Me.Option0.AutoSize = True
        Me.Option0.Location = New System.Drawing.Point(20, 21)
        Me.Option0.Name = "Option0"
        Me.Option0.Size = New System.Drawing.Size(93, 17)
        Me.Option0.TabIndex = 0
        Me.Option0.Text = "Print All Drinks"
        Me.Option0.UseVisualStyleBackColor = True
        '
        'FramePrint
        '
        Me.FramePrint.Controls.Add(Me.Option2_2)
        Me.FramePrint.Controls.Add(Me.Option2_1)
        Me.FramePrint.Controls.Add(Me.Option2_0)
        Me.FramePrint.Location = New System.Drawing.Point(11, 267)
        Me.FramePrint.Name = "FramePrint"
        Me.FramePrint.Size = New System.Drawing.Size(338, 100)
        Me.FramePrint.TabIndex = 1
        Me.FramePrint.TabStop = False
        Me.FramePrint.Text = "Print Options:"
        '
        'Option2_1
        '
        Me.Option2_1.AutoSize = True
        Me.Option2_1.Location = New System.Drawing.Point(17, 50)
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
        Me.Option2_0.Location = New System.Drawing.Point(17, 27)
        Me.Option2_0.Name = "Option2_0"
        Me.Option2_0.Size = New System.Drawing.Size(178, 17)
        Me.Option2_0.TabIndex = 0
        Me.Option2_0.Text = "Print via Windows default printer"
        Me.Option2_0.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(12, 373)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(337, 29)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&Start printing"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'FrameGroup
        '
        Me.FrameGroup.Controls.Add(Me.cboGroup)
        Me.FrameGroup.Location = New System.Drawing.Point(11, 139)
        Me.FrameGroup.Name = "FrameGroup"
        Me.FrameGroup.Size = New System.Drawing.Size(335, 58)
        Me.FrameGroup.TabIndex = 3
        Me.FrameGroup.TabStop = False
        Me.FrameGroup.Text = "Group:"
        Me.FrameGroup.Visible = False
        '
        'cboGroup
        '
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(103, 19)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(211, 21)
        Me.cboGroup.TabIndex = 0
        '
        'FrameType
        '
        Me.FrameType.Controls.Add(Me.cboType)
        Me.FrameType.Location = New System.Drawing.Point(11, 203)
        Me.FrameType.Name = "FrameType"
        Me.FrameType.Size = New System.Drawing.Size(335, 58)
        Me.FrameType.TabIndex = 4
        Me.FrameType.TabStop = False
        Me.FrameType.Text = "Type:"
        Me.FrameType.Visible = False
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(103, 19)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(211, 21)
        Me.cboType.TabIndex = 0
        '
        'Option2_2
        '
        Me.Option2_2.AutoSize = True
        Me.Option2_2.Location = New System.Drawing.Point(17, 73)
        Me.Option2_2.Name = "Option2_2"
        Me.Option2_2.Size = New System.Drawing.Size(94, 17)
        Me.Option2_2.TabIndex = 4
        Me.Option2_2.Text = "Print as HTML"
        Me.Option2_2.UseVisualStyleBackColor = True
        '
        'frmPrintDrinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(356, 409)
        Me.Controls.Add(Me.FrameType)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.FrameGroup)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.FramePrint)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintDrinks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Options"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FramePrint.ResumeLayout(False)
        Me.FramePrint.PerformLayout()
        Me.FrameGroup.ResumeLayout(False)
        Me.FrameType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option0 As System.Windows.Forms.RadioButton
    Friend WithEvents FramePrint As System.Windows.Forms.GroupBox
    Friend WithEvents Option2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Option2_0 As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents FrameGroup As System.Windows.Forms.GroupBox
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents FrameType As System.Windows.Forms.GroupBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Option2_2 As System.Windows.Forms.CheckBox
End Class
