<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWineTips
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWineTips))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnMail = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtCatID = New System.Windows.Forms.TextBox()
        Me.lstCategory1_1 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cboCategory1 = New System.Windows.Forms.ComboBox()
        Me.cboLanguage1 = New System.Windows.Forms.ComboBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.List1_1 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.lstCategory0_1 = New System.Windows.Forms.ListBox()
        Me.cboCategory0 = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.btnShowLanguage = New System.Windows.Forms.Button()
        Me.cboLanguage0 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.btnDeleteCategory = New System.Windows.Forms.Button()
        Me.btnNewCategory = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.cboLanguage2 = New System.Windows.Forms.ComboBox()
        Me.List2_1 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(9, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(716, 576)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.btnHelp)
        Me.TabPage1.Controls.Add(Me.btnPrint)
        Me.TabPage1.Controls.Add(Me.btnMail)
        Me.TabPage1.Controls.Add(Me.btnDelete)
        Me.TabPage1.Controls.Add(Me.btnNew)
        Me.TabPage1.Controls.Add(Me.Frame4)
        Me.TabPage1.Controls.Add(Me.Frame3)
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(708, 550)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Wine Tip"
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(225, 519)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(31, 22)
        Me.btnHelp.TabIndex = 8
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(665, 519)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(31, 22)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnMail
        '
        Me.btnMail.Image = CType(resources.GetObject("btnMail.Image"), System.Drawing.Image)
        Me.btnMail.Location = New System.Drawing.Point(628, 519)
        Me.btnMail.Name = "btnMail"
        Me.btnMail.Size = New System.Drawing.Size(31, 22)
        Me.btnMail.TabIndex = 6
        Me.btnMail.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(591, 519)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(31, 22)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(554, 519)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(31, 22)
        Me.btnNew.TabIndex = 4
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.txtCatID)
        Me.Frame4.Controls.Add(Me.lstCategory1_1)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.TextBox3)
        Me.Frame4.Controls.Add(Me.TextBox2)
        Me.Frame4.Controls.Add(Me.TextBox1)
        Me.Frame4.Controls.Add(Me.cboCategory1)
        Me.Frame4.Controls.Add(Me.cboLanguage1)
        Me.Frame4.Location = New System.Drawing.Point(225, 15)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(471, 500)
        Me.Frame4.TabIndex = 3
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "The Tip:"
        '
        'txtCatID
        '
        Me.txtCatID.Location = New System.Drawing.Point(227, 37)
        Me.txtCatID.Name = "txtCatID"
        Me.txtCatID.Size = New System.Drawing.Size(43, 20)
        Me.txtCatID.TabIndex = 12
        Me.txtCatID.Visible = False
        '
        'lstCategory1_1
        '
        Me.lstCategory1_1.FormattingEnabled = True
        Me.lstCategory1_1.Location = New System.Drawing.Point(294, 35)
        Me.lstCategory1_1.Name = "lstCategory1_1"
        Me.lstCategory1_1.Size = New System.Drawing.Size(134, 17)
        Me.lstCategory1_1.TabIndex = 11
        Me.lstCategory1_1.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(19, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tips Text:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(163, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Tips Author:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Tips Name:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(291, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Tips Category:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Language:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(15, 155)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(439, 339)
        Me.TextBox3.TabIndex = 5
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(15, 114)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(439, 20)
        Me.TextBox2.TabIndex = 4
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(15, 76)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(439, 20)
        Me.TextBox1.TabIndex = 3
        '
        'cboCategory1
        '
        Me.cboCategory1.FormattingEnabled = True
        Me.cboCategory1.Location = New System.Drawing.Point(286, 35)
        Me.cboCategory1.Name = "cboCategory1"
        Me.cboCategory1.Size = New System.Drawing.Size(168, 21)
        Me.cboCategory1.TabIndex = 2
        '
        'cboLanguage1
        '
        Me.cboLanguage1.FormattingEnabled = True
        Me.cboLanguage1.Location = New System.Drawing.Point(15, 35)
        Me.cboLanguage1.Name = "cboLanguage1"
        Me.cboLanguage1.Size = New System.Drawing.Size(168, 21)
        Me.cboLanguage1.TabIndex = 1
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.List1_1)
        Me.Frame3.Controls.Add(Me.List1)
        Me.Frame3.Location = New System.Drawing.Point(6, 139)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(206, 405)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Stored Tips:"
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(126, 21)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(70, 381)
        Me.List1_1.TabIndex = 1
        Me.List1_1.Visible = False
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(10, 21)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(186, 381)
        Me.List1.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lstCategory0_1)
        Me.Frame2.Controls.Add(Me.cboCategory0)
        Me.Frame2.Location = New System.Drawing.Point(6, 77)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(206, 56)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Tips Category:"
        '
        'lstCategory0_1
        '
        Me.lstCategory0_1.FormattingEnabled = True
        Me.lstCategory0_1.Location = New System.Drawing.Point(19, 24)
        Me.lstCategory0_1.Name = "lstCategory0_1"
        Me.lstCategory0_1.Size = New System.Drawing.Size(134, 17)
        Me.lstCategory0_1.TabIndex = 2
        Me.lstCategory0_1.Visible = False
        '
        'cboCategory0
        '
        Me.cboCategory0.FormattingEnabled = True
        Me.cboCategory0.Location = New System.Drawing.Point(19, 24)
        Me.cboCategory0.Name = "cboCategory0"
        Me.cboCategory0.Size = New System.Drawing.Size(168, 21)
        Me.cboCategory0.TabIndex = 1
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.btnShowLanguage)
        Me.Frame1.Controls.Add(Me.cboLanguage0)
        Me.Frame1.Location = New System.Drawing.Point(6, 15)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(206, 56)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Language:"
        '
        'btnShowLanguage
        '
        Me.btnShowLanguage.Image = CType(resources.GetObject("btnShowLanguage.Image"), System.Drawing.Image)
        Me.btnShowLanguage.Location = New System.Drawing.Point(171, 19)
        Me.btnShowLanguage.Name = "btnShowLanguage"
        Me.btnShowLanguage.Size = New System.Drawing.Size(27, 31)
        Me.btnShowLanguage.TabIndex = 1
        Me.btnShowLanguage.UseVisualStyleBackColor = True
        '
        'cboLanguage0
        '
        Me.cboLanguage0.FormattingEnabled = True
        Me.cboLanguage0.Location = New System.Drawing.Point(19, 25)
        Me.cboLanguage0.Name = "cboLanguage0"
        Me.cboLanguage0.Size = New System.Drawing.Size(151, 21)
        Me.cboLanguage0.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.Frame6)
        Me.TabPage2.Controls.Add(Me.Frame5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(708, 550)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tip Categories"
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.btnDeleteCategory)
        Me.Frame6.Controls.Add(Me.btnNewCategory)
        Me.Frame6.Controls.Add(Me.Label6)
        Me.Frame6.Controls.Add(Me.txtCategory)
        Me.Frame6.Location = New System.Drawing.Point(279, 22)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(418, 146)
        Me.Frame6.TabIndex = 1
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "New / Delete Category:"
        '
        'btnDeleteCategory
        '
        Me.btnDeleteCategory.Image = CType(resources.GetObject("btnDeleteCategory.Image"), System.Drawing.Image)
        Me.btnDeleteCategory.Location = New System.Drawing.Point(369, 90)
        Me.btnDeleteCategory.Name = "btnDeleteCategory"
        Me.btnDeleteCategory.Size = New System.Drawing.Size(31, 22)
        Me.btnDeleteCategory.TabIndex = 10
        Me.btnDeleteCategory.UseVisualStyleBackColor = True
        '
        'btnNewCategory
        '
        Me.btnNewCategory.Image = CType(resources.GetObject("btnNewCategory.Image"), System.Drawing.Image)
        Me.btnNewCategory.Location = New System.Drawing.Point(332, 90)
        Me.btnNewCategory.Name = "btnNewCategory"
        Me.btnNewCategory.Size = New System.Drawing.Size(31, 22)
        Me.btnNewCategory.TabIndex = 9
        Me.btnNewCategory.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(163, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Tips Category:"
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(23, 55)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(377, 20)
        Me.txtCategory.TabIndex = 0
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.cboLanguage2)
        Me.Frame5.Controls.Add(Me.List2_1)
        Me.Frame5.Controls.Add(Me.List2)
        Me.Frame5.Location = New System.Drawing.Point(16, 22)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(242, 512)
        Me.Frame5.TabIndex = 0
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Categories:"
        '
        'cboLanguage2
        '
        Me.cboLanguage2.FormattingEnabled = True
        Me.cboLanguage2.Location = New System.Drawing.Point(6, 19)
        Me.cboLanguage2.Name = "cboLanguage2"
        Me.cboLanguage2.Size = New System.Drawing.Size(217, 21)
        Me.cboLanguage2.TabIndex = 4
        '
        'List2_1
        '
        Me.List2_1.FormattingEnabled = True
        Me.List2_1.Location = New System.Drawing.Point(136, 47)
        Me.List2_1.Name = "List2_1"
        Me.List2_1.Size = New System.Drawing.Size(90, 459)
        Me.List2_1.TabIndex = 1
        Me.List2_1.Visible = False
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(8, 47)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(218, 459)
        Me.List2.TabIndex = 0
        '
        'frmWineTips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(737, 599)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWineTips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wine Tips"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCategory0 As System.Windows.Forms.ComboBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboLanguage0 As System.Windows.Forms.ComboBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cboCategory1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnMail As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteCategory As System.Windows.Forms.Button
    Friend WithEvents btnNewCategory As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents List2_1 As System.Windows.Forms.ListBox
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents lstCategory1_1 As System.Windows.Forms.ListBox
    Friend WithEvents lstCategory0_1 As System.Windows.Forms.ListBox
    Friend WithEvents txtCatID As System.Windows.Forms.TextBox
    Friend WithEvents btnShowLanguage As System.Windows.Forms.Button
    Friend WithEvents cboLanguage2 As System.Windows.Forms.ComboBox
End Class
