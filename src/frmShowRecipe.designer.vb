<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowRecipe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowRecipe))
        Me.btnPrintGrid = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.txtForm = New System.Windows.Forms.TextBox()
        Me.Grid1 = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'btnPrintGrid
        '
        Me.btnPrintGrid.Location = New System.Drawing.Point(472, 423)
        Me.btnPrintGrid.Name = "btnPrintGrid"
        Me.btnPrintGrid.Size = New System.Drawing.Size(253, 25)
        Me.btnPrintGrid.TabIndex = 1
        Me.btnPrintGrid.Text = "&Print Grid"
        Me.btnPrintGrid.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(12, 423)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(215, 25)
        Me.btnShow.TabIndex = 2
        Me.btnShow.Text = "&Show marked Recipe"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'txtForm
        '
        Me.txtForm.Location = New System.Drawing.Point(17, 7)
        Me.txtForm.Name = "txtForm"
        Me.txtForm.Size = New System.Drawing.Size(61, 20)
        Me.txtForm.TabIndex = 3
        Me.txtForm.Visible = False
        '
        'Grid1
        '
        Me.Grid1.Location = New System.Drawing.Point(17, 33)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(707, 379)
        Me.Grid1.TabIndex = 4
        Me.Grid1.UseCompatibleStateImageBehavior = False
        '
        'frmShowRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(738, 455)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnPrintGrid)
        Me.Controls.Add(Me.txtForm)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Show Recipe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPrintGrid As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents txtForm As System.Windows.Forms.TextBox
    Friend WithEvents Grid1 As System.Windows.Forms.ListView
End Class
