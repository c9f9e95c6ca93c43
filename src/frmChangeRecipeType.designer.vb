<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeRecipeType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeRecipeType))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWrite = New System.Windows.Forms.TextBox
        Me.txtRead = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboType1 = New System.Windows.Forms.ComboBox
        Me.cboType0 = New System.Windows.Forms.ComboBox
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.listType0 = New System.Windows.Forms.ListBox
        Me.listType1 = New System.Windows.Forms.ListBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.listType1)
        Me.GroupBox1.Controls.Add(Me.listType0)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtWrite)
        Me.GroupBox1.Controls.Add(Me.txtRead)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboType1)
        Me.GroupBox1.Controls.Add(Me.cboType0)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 157)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(159, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Write Recipes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(18, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Read Recipes:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Visible = False
        '
        'txtWrite
        '
        Me.txtWrite.Location = New System.Drawing.Point(187, 120)
        Me.txtWrite.Name = "txtWrite"
        Me.txtWrite.Size = New System.Drawing.Size(66, 20)
        Me.txtWrite.TabIndex = 5
        Me.txtWrite.Text = "0"
        Me.txtWrite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWrite.Visible = False
        '
        'txtRead
        '
        Me.txtRead.Location = New System.Drawing.Point(187, 94)
        Me.txtRead.Name = "txtRead"
        Me.txtRead.Size = New System.Drawing.Size(66, 20)
        Me.txtRead.TabIndex = 4
        Me.txtRead.Text = "0"
        Me.txtRead.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRead.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(159, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Change TO Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Change FROM Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboType1
        '
        Me.cboType1.FormattingEnabled = True
        Me.cboType1.Location = New System.Drawing.Point(187, 53)
        Me.cboType1.Name = "cboType1"
        Me.cboType1.Size = New System.Drawing.Size(160, 21)
        Me.cboType1.TabIndex = 1
        '
        'cboType0
        '
        Me.cboType0.FormattingEnabled = True
        Me.cboType0.Location = New System.Drawing.Point(187, 26)
        Me.cboType0.Name = "cboType0"
        Me.cboType0.Size = New System.Drawing.Size(160, 21)
        Me.cboType0.TabIndex = 0
        '
        'btnChange
        '
        Me.btnChange.Location = New System.Drawing.Point(49, 183)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(333, 27)
        Me.btnChange.TabIndex = 1
        Me.btnChange.Text = "&Change Type"
        Me.btnChange.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(12, 183)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(31, 27)
        Me.btnHelp.TabIndex = 19
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'listType0
        '
        Me.listType0.FormattingEnabled = True
        Me.listType0.Location = New System.Drawing.Point(193, 28)
        Me.listType0.Name = "listType0"
        Me.listType0.Size = New System.Drawing.Size(112, 17)
        Me.listType0.TabIndex = 8
        Me.listType0.Visible = False
        '
        'listType1
        '
        Me.listType1.FormattingEnabled = True
        Me.listType1.Location = New System.Drawing.Point(193, 53)
        Me.listType1.Name = "listType1"
        Me.listType1.Size = New System.Drawing.Size(112, 17)
        Me.listType1.TabIndex = 9
        Me.listType1.Visible = False
        '
        'frmChangeRecipeType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(394, 218)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeRecipeType"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Recipe Type"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboType1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboType0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtWrite As System.Windows.Forms.TextBox
    Friend WithEvents txtRead As System.Windows.Forms.TextBox
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents listType0 As System.Windows.Forms.ListBox
    Friend WithEvents listType1 As System.Windows.Forms.ListBox
End Class
