<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownLoadFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownLoadFile))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lstRecipeSize = New System.Windows.Forms.ListBox()
        Me.lstRecipe = New System.Windows.Forms.ListBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.lstPicturesSize = New System.Windows.Forms.ListBox()
        Me.lstPictures = New System.Windows.Forms.ListBox()
        Me.cmdPurchaseRecipe = New System.Windows.Forms.Button()
        Me.cmdPurchasePictures = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 137)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(459, 115)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lstRecipeSize)
        Me.Frame1.Controls.Add(Me.lstRecipe)
        Me.Frame1.Location = New System.Drawing.Point(12, 164)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(227, 298)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Recipe Database:"
        '
        'lstRecipeSize
        '
        Me.lstRecipeSize.FormattingEnabled = True
        Me.lstRecipeSize.Location = New System.Drawing.Point(166, 49)
        Me.lstRecipeSize.Name = "lstRecipeSize"
        Me.lstRecipeSize.Size = New System.Drawing.Size(55, 238)
        Me.lstRecipeSize.TabIndex = 1
        '
        'lstRecipe
        '
        Me.lstRecipe.FormattingEnabled = True
        Me.lstRecipe.HorizontalScrollbar = True
        Me.lstRecipe.Location = New System.Drawing.Point(9, 49)
        Me.lstRecipe.Name = "lstRecipe"
        Me.lstRecipe.Size = New System.Drawing.Size(151, 238)
        Me.lstRecipe.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lstPicturesSize)
        Me.Frame2.Controls.Add(Me.lstPictures)
        Me.Frame2.Location = New System.Drawing.Point(256, 166)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(227, 298)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Picture Database:"
        '
        'lstPicturesSize
        '
        Me.lstPicturesSize.FormattingEnabled = True
        Me.lstPicturesSize.Location = New System.Drawing.Point(157, 49)
        Me.lstPicturesSize.Name = "lstPicturesSize"
        Me.lstPicturesSize.Size = New System.Drawing.Size(64, 238)
        Me.lstPicturesSize.TabIndex = 2
        '
        'lstPictures
        '
        Me.lstPictures.FormattingEnabled = True
        Me.lstPictures.HorizontalScrollbar = True
        Me.lstPictures.Location = New System.Drawing.Point(13, 49)
        Me.lstPictures.Name = "lstPictures"
        Me.lstPictures.Size = New System.Drawing.Size(138, 238)
        Me.lstPictures.TabIndex = 1
        '
        'cmdPurchaseRecipe
        '
        Me.cmdPurchaseRecipe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPurchaseRecipe.Location = New System.Drawing.Point(12, 470)
        Me.cmdPurchaseRecipe.Name = "cmdPurchaseRecipe"
        Me.cmdPurchaseRecipe.Size = New System.Drawing.Size(205, 42)
        Me.cmdPurchaseRecipe.TabIndex = 4
        Me.cmdPurchaseRecipe.Text = "&Purchase Recipe Database"
        Me.cmdPurchaseRecipe.UseVisualStyleBackColor = True
        '
        'cmdPurchasePictures
        '
        Me.cmdPurchasePictures.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPurchasePictures.Location = New System.Drawing.Point(280, 470)
        Me.cmdPurchasePictures.Name = "cmdPurchasePictures"
        Me.cmdPurchasePictures.Size = New System.Drawing.Size(203, 42)
        Me.cmdPurchasePictures.TabIndex = 5
        Me.cmdPurchasePictures.Text = "&Purchase Picture Database"
        Me.cmdPurchasePictures.UseVisualStyleBackColor = True
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(223, 470)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(51, 42)
        Me.cmdHelp.TabIndex = 18
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'frmDownLoadFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(497, 521)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdPurchasePictures)
        Me.Controls.Add(Me.cmdPurchaseRecipe)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDownLoadFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Recipe Database"
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstRecipe As System.Windows.Forms.ListBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstPictures As System.Windows.Forms.ListBox
    Friend WithEvents cmdPurchaseRecipe As System.Windows.Forms.Button
    Friend WithEvents lstRecipeSize As System.Windows.Forms.ListBox
    Friend WithEvents lstPicturesSize As System.Windows.Forms.ListBox
    Friend WithEvents cmdPurchasePictures As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
End Class
