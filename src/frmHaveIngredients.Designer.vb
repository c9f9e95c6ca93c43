<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHaveIngredients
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaveIngredients))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1_4 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.btnTransfer = New System.Windows.Forms.Button
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.List2 = New System.Windows.Forms.ListBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Label1_6 = New System.Windows.Forms.Label
        Me.Label1_5 = New System.Windows.Forms.Label
        Me.Option1_1 = New System.Windows.Forms.CheckBox
        Me.Option1_0 = New System.Windows.Forms.CheckBox
        Me.Label1_0 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label1_3 = New System.Windows.Forms.Label
        Me.Label1_2 = New System.Windows.Forms.Label
        Me.Label1_1 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.List1_0 = New System.Windows.Forms.ListBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnShow = New System.Windows.Forms.Button
        Me.Label1_9 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1_4)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(499, 82)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1_4
        '
        Me.Label1_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_4.Location = New System.Drawing.Point(11, 16)
        Me.Label1_4.Name = "Label1_4"
        Me.Label1_4.Size = New System.Drawing.Size(482, 63)
        Me.Label1_4.TabIndex = 0
        Me.Label1_4.Text = "Got some leftovers ? No problem, simply type the ingredient(s) and click the ""Sea" & _
            "rch for Recipe""-button. The program will recommend the dishes to be made."
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.btnTransfer)
        Me.Frame1.Controls.Add(Me.btnCalculate)
        Me.Frame1.Controls.Add(Me.btnClear)
        Me.Frame1.Controls.Add(Me.List2)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.Label1_0)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.Red
        Me.Frame1.Location = New System.Drawing.Point(10, 103)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(539, 164)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "I have the following ingredients:"
        '
        'btnTransfer
        '
        Me.btnTransfer.Image = CType(resources.GetObject("btnTransfer.Image"), System.Drawing.Image)
        Me.btnTransfer.Location = New System.Drawing.Point(184, 20)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(41, 33)
        Me.btnTransfer.TabIndex = 6
        Me.btnTransfer.UseVisualStyleBackColor = True
        '
        'btnCalculate
        '
        Me.btnCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalculate.ForeColor = System.Drawing.Color.Black
        Me.btnCalculate.Image = CType(resources.GetObject("btnCalculate.Image"), System.Drawing.Image)
        Me.btnCalculate.Location = New System.Drawing.Point(9, 60)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(217, 98)
        Me.btnCalculate.TabIndex = 5
        Me.btnCalculate.Text = "&Search for Recipe"
        Me.btnCalculate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Location = New System.Drawing.Point(232, 134)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(150, 24)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "Clear list"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(232, 20)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(151, 108)
        Me.List2.TabIndex = 3
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Label1_6)
        Me.Frame2.Controls.Add(Me.Label1_5)
        Me.Frame2.Controls.Add(Me.Option1_1)
        Me.Frame2.Controls.Add(Me.Option1_0)
        Me.Frame2.Location = New System.Drawing.Point(389, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(140, 142)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        '
        'Label1_6
        '
        Me.Label1_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_6.ForeColor = System.Drawing.Color.Black
        Me.Label1_6.Location = New System.Drawing.Point(28, 75)
        Me.Label1_6.Name = "Label1_6"
        Me.Label1_6.Size = New System.Drawing.Size(106, 45)
        Me.Label1_6.TabIndex = 3
        Me.Label1_6.Text = "Just one Ingredient have to be included"
        '
        'Label1_5
        '
        Me.Label1_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_5.ForeColor = System.Drawing.Color.Black
        Me.Label1_5.Location = New System.Drawing.Point(28, 17)
        Me.Label1_5.Name = "Label1_5"
        Me.Label1_5.Size = New System.Drawing.Size(106, 49)
        Me.Label1_5.TabIndex = 2
        Me.Label1_5.Text = "All Ingredients have to be included"
        '
        'Option1_1
        '
        Me.Option1_1.AutoSize = True
        Me.Option1_1.Location = New System.Drawing.Point(7, 75)
        Me.Option1_1.Name = "Option1_1"
        Me.Option1_1.Size = New System.Drawing.Size(15, 14)
        Me.Option1_1.TabIndex = 1
        Me.Option1_1.UseVisualStyleBackColor = True
        '
        'Option1_0
        '
        Me.Option1_0.AutoSize = True
        Me.Option1_0.Checked = True
        Me.Option1_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Option1_0.Location = New System.Drawing.Point(7, 17)
        Me.Option1_0.Name = "Option1_0"
        Me.Option1_0.Size = New System.Drawing.Size(15, 14)
        Me.Option1_0.TabIndex = 0
        Me.Option1_0.UseVisualStyleBackColor = True
        '
        'Label1_0
        '
        Me.Label1_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_0.ForeColor = System.Drawing.Color.Black
        Me.Label1_0.Location = New System.Drawing.Point(13, 20)
        Me.Label1_0.Name = "Label1_0"
        Me.Label1_0.Size = New System.Drawing.Size(165, 14)
        Me.Label1_0.TabIndex = 1
        Me.Label1_0.Text = "Ingredient:"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(9, 34)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(170, 20)
        Me.Text1.TabIndex = 0
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.List1)
        Me.Frame3.Controls.Add(Me.Label1_3)
        Me.Frame3.Controls.Add(Me.Label1_2)
        Me.Frame3.Controls.Add(Me.Label1_1)
        Me.Frame3.Controls.Add(Me.Text2)
        Me.Frame3.Controls.Add(Me.List1_1)
        Me.Frame3.Controls.Add(Me.List1_0)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.Color.Red
        Me.Frame3.Location = New System.Drawing.Point(13, 275)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(536, 197)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Recipe sugestions (if any):"
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(168, 44)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(51, 147)
        Me.List1.TabIndex = 6
        Me.List1.Visible = False
        '
        'Label1_3
        '
        Me.Label1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_3.ForeColor = System.Drawing.Color.Black
        Me.Label1_3.Location = New System.Drawing.Point(296, 29)
        Me.Label1_3.Name = "Label1_3"
        Me.Label1_3.Size = New System.Drawing.Size(230, 14)
        Me.Label1_3.TabIndex = 5
        Me.Label1_3.Text = "Ingredients"
        Me.Label1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_2
        '
        Me.Label1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_2.ForeColor = System.Drawing.Color.Black
        Me.Label1_2.Location = New System.Drawing.Point(218, 27)
        Me.Label1_2.Name = "Label1_2"
        Me.Label1_2.Size = New System.Drawing.Size(72, 14)
        Me.Label1_2.TabIndex = 4
        Me.Label1_2.Text = "Serves"
        Me.Label1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1_1
        '
        Me.Label1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_1.ForeColor = System.Drawing.Color.Black
        Me.Label1_1.Location = New System.Drawing.Point(6, 27)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.Size = New System.Drawing.Size(213, 14)
        Me.Label1_1.TabIndex = 3
        Me.Label1_1.Text = "Recipe Name"
        Me.Label1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.Location = New System.Drawing.Point(296, 46)
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(234, 144)
        Me.Text2.TabIndex = 2
        '
        'List1_1
        '
        Me.List1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(221, 44)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(69, 147)
        Me.List1_1.TabIndex = 1
        '
        'List1_0
        '
        Me.List1_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1_0.FormattingEnabled = True
        Me.List1_0.HorizontalScrollbar = True
        Me.List1_0.Location = New System.Drawing.Point(6, 44)
        Me.List1_0.Name = "List1_0"
        Me.List1_0.Size = New System.Drawing.Size(213, 147)
        Me.List1_0.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.List1_0, "Click to see ingredients")
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(515, 14)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(36, 81)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.Enabled = False
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Location = New System.Drawing.Point(310, 482)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(238, 26)
        Me.btnShow.TabIndex = 4
        Me.btnShow.Text = "&Show Recipe"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'Label1_9
        '
        Me.Label1_9.Location = New System.Drawing.Point(17, 486)
        Me.Label1_9.Name = "Label1_9"
        Me.Label1_9.Size = New System.Drawing.Size(144, 21)
        Me.Label1_9.TabIndex = 5
        Me.Label1_9.Text = "Number Recipes found: "
        Me.Label1_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.LawnGreen
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 511)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(536, 19)
        Me.ProgressBar1.TabIndex = 6
        Me.ProgressBar1.Visible = False
        '
        'frmHaveIngredients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(558, 534)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1_9)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHaveIngredients"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search for a recipe"
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1_4 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Option1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Option1_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1_0 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents btnTransfer As System.Windows.Forms.Button
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents Label1_6 As System.Windows.Forms.Label
    Friend WithEvents Label1_5 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1_1 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1_0 As System.Windows.Forms.ListBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label1_3 As System.Windows.Forms.Label
    Friend WithEvents Label1_2 As System.Windows.Forms.Label
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents Label1_9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
