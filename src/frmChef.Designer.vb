<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChef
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChef))
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnMail = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboLanguage2 = New System.Windows.Forms.ComboBox()
        Me.lstChef_1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstChef = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboLanguage1 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnPaste = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.CMD1 = New System.Windows.Forms.OpenFileDialog()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Location = New System.Drawing.Point(12, 12)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(607, 409)
        Me.Tab1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.lstChef_1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lstChef)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cboLanguage1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(599, 383)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Chef Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.btnMail)
        Me.Frame2.Controls.Add(Me.btnPrint)
        Me.Frame2.Controls.Add(Me.btnDelete)
        Me.Frame2.Controls.Add(Me.btnNew)
        Me.Frame2.Controls.Add(Me.btnHelp)
        Me.Frame2.Controls.Add(Me.Text2)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Text1)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.cboLanguage2)
        Me.Frame2.Location = New System.Drawing.Point(188, 25)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(397, 352)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(369, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Notes:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMail
        '
        Me.btnMail.Image = CType(resources.GetObject("btnMail.Image"), System.Drawing.Image)
        Me.btnMail.Location = New System.Drawing.Point(351, 309)
        Me.btnMail.Name = "btnMail"
        Me.btnMail.Size = New System.Drawing.Size(31, 28)
        Me.btnMail.TabIndex = 22
        Me.btnMail.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(314, 309)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(31, 28)
        Me.btnPrint.TabIndex = 21
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(277, 309)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(31, 28)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(240, 309)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(31, 28)
        Me.btnNew.TabIndex = 19
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(16, 309)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(31, 28)
        Me.btnHelp.TabIndex = 18
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(16, 97)
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(367, 206)
        Me.Text2.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Chef Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(144, 53)
        Me.Text1.MaxLength = 70
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(238, 20)
        Me.Text1.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(82, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Language:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLanguage2
        '
        Me.cboLanguage2.FormattingEnabled = True
        Me.cboLanguage2.Location = New System.Drawing.Point(243, 15)
        Me.cboLanguage2.Name = "cboLanguage2"
        Me.cboLanguage2.Size = New System.Drawing.Size(140, 21)
        Me.cboLanguage2.TabIndex = 13
        '
        'lstChef_1
        '
        Me.lstChef_1.FormattingEnabled = True
        Me.lstChef_1.Location = New System.Drawing.Point(128, 79)
        Me.lstChef_1.Name = "lstChef_1"
        Me.lstChef_1.Size = New System.Drawing.Size(46, 290)
        Me.lstChef_1.TabIndex = 6
        Me.lstChef_1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Chefs in Database:"
        '
        'lstChef
        '
        Me.lstChef.FormattingEnabled = True
        Me.lstChef.Location = New System.Drawing.Point(6, 75)
        Me.lstChef.Name = "lstChef"
        Me.lstChef.Size = New System.Drawing.Size(168, 303)
        Me.lstChef.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Language:"
        '
        'cboLanguage1
        '
        Me.cboLanguage1.FormattingEnabled = True
        Me.cboLanguage1.Location = New System.Drawing.Point(6, 25)
        Me.cboLanguage1.Name = "cboLanguage1"
        Me.cboLanguage1.Size = New System.Drawing.Size(168, 21)
        Me.cboLanguage1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Frame1)
        Me.TabPage2.Controls.Add(Me.btnCopy)
        Me.TabPage2.Controls.Add(Me.btnPaste)
        Me.TabPage2.Controls.Add(Me.btnOpen)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(599, 383)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Picture"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Picture1)
        Me.Frame1.Location = New System.Drawing.Point(8, 13)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(342, 364)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Chef picture:"
        '
        'Picture1
        '
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(16, 29)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(303, 318)
        Me.Picture1.TabIndex = 1
        Me.Picture1.TabStop = False
        '
        'btnCopy
        '
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.Location = New System.Drawing.Point(359, 100)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(37, 34)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnPaste
        '
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.Location = New System.Drawing.Point(359, 60)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(37, 34)
        Me.btnPaste.TabIndex = 2
        Me.btnPaste.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.Location = New System.Drawing.Point(359, 20)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(37, 34)
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'CMD1
        '
        Me.CMD1.FileName = "OpenFileDialog1"
        '
        'frmChef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(640, 433)
        Me.Controls.Add(Me.Tab1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chef's"
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstChef As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents lstChef_1 As System.Windows.Forms.ListBox
    Friend WithEvents CMD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnMail As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage2 As System.Windows.Forms.ComboBox
End Class
