<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCookingTips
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCookingTips))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RichText1 = New System.Windows.Forms.TextBox
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.lstCategory_1 = New System.Windows.Forms.ListBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnMail = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCategory_1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lstTips_1 = New System.Windows.Forms.ListBox
        Me.lstCategory = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstTips = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnDeletCat = New System.Windows.Forms.GroupBox
        Me.btnCatDelete = New System.Windows.Forms.Button
        Me.btnNewCat = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCategoryDes = New System.Windows.Forms.TextBox
        Me.lstCategory2_1 = New System.Windows.Forms.ListBox
        Me.lstCategory2 = New System.Windows.Forms.ListBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.btnDeletCat.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(758, 553)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(750, 527)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cooking Tips"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RichText1)
        Me.Panel2.Controls.Add(Me.txtCategory)
        Me.Panel2.Controls.Add(Me.lstCategory_1)
        Me.Panel2.Controls.Add(Me.btnNew)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnMail)
        Me.Panel2.Controls.Add(Me.btnPrint)
        Me.Panel2.Controls.Add(Me.btnHelp)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cboCategory_1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Text2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Text1)
        Me.Panel2.Location = New System.Drawing.Point(234, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(503, 503)
        Me.Panel2.TabIndex = 1
        '
        'RichText1
        '
        Me.RichText1.Location = New System.Drawing.Point(12, 152)
        Me.RichText1.Multiline = True
        Me.RichText1.Name = "RichText1"
        Me.RichText1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RichText1.Size = New System.Drawing.Size(448, 335)
        Me.RichText1.TabIndex = 22
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(212, 101)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(69, 20)
        Me.txtCategory.TabIndex = 21
        Me.txtCategory.Visible = False
        '
        'lstCategory_1
        '
        Me.lstCategory_1.FormattingEnabled = True
        Me.lstCategory_1.Location = New System.Drawing.Point(106, 100)
        Me.lstCategory_1.Name = "lstCategory_1"
        Me.lstCategory_1.Size = New System.Drawing.Size(79, 17)
        Me.lstCategory_1.TabIndex = 20
        Me.lstCategory_1.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(467, 338)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(28, 33)
        Me.btnNew.TabIndex = 18
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(467, 377)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(28, 33)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnMail
        '
        Me.btnMail.Image = CType(resources.GetObject("btnMail.Image"), System.Drawing.Image)
        Me.btnMail.Location = New System.Drawing.Point(467, 416)
        Me.btnMail.Name = "btnMail"
        Me.btnMail.Size = New System.Drawing.Size(28, 33)
        Me.btnMail.TabIndex = 16
        Me.btnMail.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(467, 455)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(28, 33)
        Me.btnPrint.TabIndex = 15
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(466, 152)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Tips Text:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Tips Category:"
        '
        'cboCategory_1
        '
        Me.cboCategory_1.FormattingEnabled = True
        Me.cboCategory_1.Location = New System.Drawing.Point(13, 100)
        Me.cboCategory_1.Name = "cboCategory_1"
        Me.cboCategory_1.Size = New System.Drawing.Size(193, 21)
        Me.cboCategory_1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Tips Source:"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(13, 59)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(448, 20)
        Me.Text2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tips Name:"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(13, 20)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(448, 20)
        Me.Text1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lstTips_1)
        Me.Panel1.Controls.Add(Me.lstCategory)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lstTips)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboCategory)
        Me.Panel1.Location = New System.Drawing.Point(6, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 506)
        Me.Panel1.TabIndex = 0
        '
        'lstTips_1
        '
        Me.lstTips_1.FormattingEnabled = True
        Me.lstTips_1.Location = New System.Drawing.Point(161, 81)
        Me.lstTips_1.Name = "lstTips_1"
        Me.lstTips_1.Size = New System.Drawing.Size(54, 420)
        Me.lstTips_1.TabIndex = 5
        Me.lstTips_1.Visible = False
        '
        'lstCategory
        '
        Me.lstCategory.FormattingEnabled = True
        Me.lstCategory.Location = New System.Drawing.Point(127, 21)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(61, 17)
        Me.lstCategory.TabIndex = 4
        Me.lstCategory.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Stored Tips:"
        '
        'lstTips
        '
        Me.lstTips.FormattingEnabled = True
        Me.lstTips.Location = New System.Drawing.Point(3, 81)
        Me.lstTips.Name = "lstTips"
        Me.lstTips.Size = New System.Drawing.Size(212, 420)
        Me.lstTips.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tips Category:"
        '
        'cboCategory
        '
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(12, 21)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(193, 21)
        Me.cboCategory.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.btnDeletCat)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(750, 527)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tips Categories"
        '
        'btnDeletCat
        '
        Me.btnDeletCat.Controls.Add(Me.btnCatDelete)
        Me.btnDeletCat.Controls.Add(Me.btnNewCat)
        Me.btnDeletCat.Controls.Add(Me.Label7)
        Me.btnDeletCat.Controls.Add(Me.txtCategoryDes)
        Me.btnDeletCat.Controls.Add(Me.lstCategory2_1)
        Me.btnDeletCat.Controls.Add(Me.lstCategory2)
        Me.btnDeletCat.Location = New System.Drawing.Point(71, 63)
        Me.btnDeletCat.Name = "btnDeletCat"
        Me.btnDeletCat.Size = New System.Drawing.Size(613, 420)
        Me.btnDeletCat.TabIndex = 0
        Me.btnDeletCat.TabStop = False
        '
        'btnCatDelete
        '
        Me.btnCatDelete.Image = CType(resources.GetObject("btnCatDelete.Image"), System.Drawing.Image)
        Me.btnCatDelete.Location = New System.Drawing.Point(186, 391)
        Me.btnCatDelete.Name = "btnCatDelete"
        Me.btnCatDelete.Size = New System.Drawing.Size(26, 24)
        Me.btnCatDelete.TabIndex = 5
        Me.btnCatDelete.UseVisualStyleBackColor = True
        '
        'btnNewCat
        '
        Me.btnNewCat.Image = CType(resources.GetObject("btnNewCat.Image"), System.Drawing.Image)
        Me.btnNewCat.Location = New System.Drawing.Point(23, 391)
        Me.btnNewCat.Name = "btnNewCat"
        Me.btnNewCat.Size = New System.Drawing.Size(26, 24)
        Me.btnNewCat.TabIndex = 4
        Me.btnNewCat.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(255, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(334, 17)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Category description:"
        '
        'txtCategoryDes
        '
        Me.txtCategoryDes.Location = New System.Drawing.Point(253, 58)
        Me.txtCategoryDes.MaxLength = 50
        Me.txtCategoryDes.Name = "txtCategoryDes"
        Me.txtCategoryDes.Size = New System.Drawing.Size(337, 20)
        Me.txtCategoryDes.TabIndex = 2
        '
        'lstCategory2_1
        '
        Me.lstCategory2_1.FormattingEnabled = True
        Me.lstCategory2_1.Location = New System.Drawing.Point(144, 30)
        Me.lstCategory2_1.Name = "lstCategory2_1"
        Me.lstCategory2_1.Size = New System.Drawing.Size(68, 355)
        Me.lstCategory2_1.TabIndex = 1
        Me.lstCategory2_1.Visible = False
        '
        'lstCategory2
        '
        Me.lstCategory2.FormattingEnabled = True
        Me.lstCategory2.Location = New System.Drawing.Point(23, 30)
        Me.lstCategory2.Name = "lstCategory2"
        Me.lstCategory2.Size = New System.Drawing.Size(189, 355)
        Me.lstCategory2.TabIndex = 0
        '
        'frmCookingTips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(782, 577)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCookingTips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cooking Tips"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.btnDeletCat.ResumeLayout(False)
        Me.btnDeletCat.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstTips As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnMail As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCategory_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents lstCategory As System.Windows.Forms.ListBox
    Friend WithEvents lstTips_1 As System.Windows.Forms.ListBox
    Friend WithEvents lstCategory_1 As System.Windows.Forms.ListBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents RichText1 As System.Windows.Forms.TextBox
    Friend WithEvents btnDeletCat As System.Windows.Forms.GroupBox
    Friend WithEvents btnCatDelete As System.Windows.Forms.Button
    Friend WithEvents btnNewCat As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCategoryDes As System.Windows.Forms.TextBox
    Friend WithEvents lstCategory2_1 As System.Windows.Forms.ListBox
    Friend WithEvents lstCategory2 As System.Windows.Forms.ListBox
End Class
