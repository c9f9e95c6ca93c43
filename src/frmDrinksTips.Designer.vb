<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrinksTips
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrinksTips))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.lstCategory1 = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtCategoryID = New System.Windows.Forms.TextBox
        Me.cboLanguage1 = New System.Windows.Forms.ComboBox
        Me.cboCategory1 = New System.Windows.Forms.ComboBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdMail = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lstCategory0 = New System.Windows.Forms.ListBox
        Me.cboCategory0 = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cboLanguage0 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.cmdDeleteCat = New System.Windows.Forms.Button
        Me.cmdNewCategory = New System.Windows.Forms.Button
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.List2_1 = New System.Windows.Forms.ListBox
        Me.List2 = New System.Windows.Forms.ListBox
        Me.cboLanguage2 = New System.Windows.Forms.ComboBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(636, 546)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Frame4)
        Me.TabPage1.Controls.Add(Me.Frame3)
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(628, 520)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Drinks Tips"
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.lstCategory1)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.txtDescription)
        Me.Frame4.Controls.Add(Me.txtAuthor)
        Me.Frame4.Controls.Add(Me.txtName)
        Me.Frame4.Controls.Add(Me.txtCategoryID)
        Me.Frame4.Controls.Add(Me.cboLanguage1)
        Me.Frame4.Controls.Add(Me.cboCategory1)
        Me.Frame4.Location = New System.Drawing.Point(227, 9)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(392, 505)
        Me.Frame4.TabIndex = 7
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "The Tip:"
        '
        'lstCategory1
        '
        Me.lstCategory1.FormattingEnabled = True
        Me.lstCategory1.Location = New System.Drawing.Point(220, 47)
        Me.lstCategory1.Name = "lstCategory1"
        Me.lstCategory1.Size = New System.Drawing.Size(154, 17)
        Me.lstCategory1.TabIndex = 13
        Me.lstCategory1.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tip description:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Tip Author:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Tip Name:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(217, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Category:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Language:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(6, 172)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(380, 327)
        Me.txtDescription.TabIndex = 7
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(6, 128)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(380, 20)
        Me.txtAuthor.TabIndex = 6
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(6, 86)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(380, 20)
        Me.txtName.TabIndex = 5
        '
        'txtCategoryID
        '
        Me.txtCategoryID.Location = New System.Drawing.Point(178, 45)
        Me.txtCategoryID.Name = "txtCategoryID"
        Me.txtCategoryID.Size = New System.Drawing.Size(33, 20)
        Me.txtCategoryID.TabIndex = 4
        Me.txtCategoryID.Visible = False
        '
        'cboLanguage1
        '
        Me.cboLanguage1.FormattingEnabled = True
        Me.cboLanguage1.Location = New System.Drawing.Point(6, 45)
        Me.cboLanguage1.Name = "cboLanguage1"
        Me.cboLanguage1.Size = New System.Drawing.Size(166, 21)
        Me.cboLanguage1.TabIndex = 2
        '
        'cboCategory1
        '
        Me.cboCategory1.FormattingEnabled = True
        Me.cboCategory1.Location = New System.Drawing.Point(220, 45)
        Me.cboCategory1.Name = "cboCategory1"
        Me.cboCategory1.Size = New System.Drawing.Size(166, 21)
        Me.cboCategory1.TabIndex = 3
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.cmdHelp)
        Me.Frame3.Controls.Add(Me.cmdPrint)
        Me.Frame3.Controls.Add(Me.cmdMail)
        Me.Frame3.Controls.Add(Me.cmdDelete)
        Me.Frame3.Controls.Add(Me.cmdNew)
        Me.Frame3.Controls.Add(Me.List1_1)
        Me.Frame3.Controls.Add(Me.List1)
        Me.Frame3.Location = New System.Drawing.Point(6, 152)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(215, 361)
        Me.Frame3.TabIndex = 6
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Stored Tips:"
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(179, 333)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(31, 22)
        Me.cmdHelp.TabIndex = 17
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(117, 333)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(31, 22)
        Me.cmdPrint.TabIndex = 16
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdMail
        '
        Me.cmdMail.Image = CType(resources.GetObject("cmdMail.Image"), System.Drawing.Image)
        Me.cmdMail.Location = New System.Drawing.Point(80, 333)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(31, 22)
        Me.cmdMail.TabIndex = 15
        Me.cmdMail.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(43, 333)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(31, 22)
        Me.cmdDelete.TabIndex = 14
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(6, 333)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(31, 22)
        Me.cmdNew.TabIndex = 13
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(157, 19)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(52, 303)
        Me.List1_1.TabIndex = 1
        Me.List1_1.Visible = False
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(8, 18)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(201, 303)
        Me.List1.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lstCategory0)
        Me.Frame2.Controls.Add(Me.cboCategory0)
        Me.Frame2.Location = New System.Drawing.Point(6, 80)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(215, 66)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Tips Category:"
        '
        'lstCategory0
        '
        Me.lstCategory0.FormattingEnabled = True
        Me.lstCategory0.Location = New System.Drawing.Point(25, 32)
        Me.lstCategory0.Name = "lstCategory0"
        Me.lstCategory0.Size = New System.Drawing.Size(154, 17)
        Me.lstCategory0.TabIndex = 2
        Me.lstCategory0.Visible = False
        '
        'cboCategory0
        '
        Me.cboCategory0.FormattingEnabled = True
        Me.cboCategory0.Location = New System.Drawing.Point(17, 30)
        Me.cboCategory0.Name = "cboCategory0"
        Me.cboCategory0.Size = New System.Drawing.Size(192, 21)
        Me.cboCategory0.TabIndex = 1
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.cboLanguage0)
        Me.Frame1.Location = New System.Drawing.Point(6, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(215, 66)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Language:"
        '
        'cboLanguage0
        '
        Me.cboLanguage0.FormattingEnabled = True
        Me.cboLanguage0.Location = New System.Drawing.Point(17, 28)
        Me.cboLanguage0.Name = "cboLanguage0"
        Me.cboLanguage0.Size = New System.Drawing.Size(192, 21)
        Me.cboLanguage0.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.Frame5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(628, 520)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Drinks Categories"
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Frame7)
        Me.Frame5.Controls.Add(Me.Frame6)
        Me.Frame5.Location = New System.Drawing.Point(13, 15)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(599, 488)
        Me.Frame5.TabIndex = 0
        Me.Frame5.TabStop = False
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.cmdDeleteCat)
        Me.Frame7.Controls.Add(Me.cmdNewCategory)
        Me.Frame7.Controls.Add(Me.txtCategory)
        Me.Frame7.Location = New System.Drawing.Point(266, 27)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(322, 137)
        Me.Frame7.TabIndex = 1
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "New- / Change- / Delete Categories:"
        '
        'cmdDeleteCat
        '
        Me.cmdDeleteCat.Image = CType(resources.GetObject("cmdDeleteCat.Image"), System.Drawing.Image)
        Me.cmdDeleteCat.Location = New System.Drawing.Point(281, 96)
        Me.cmdDeleteCat.Name = "cmdDeleteCat"
        Me.cmdDeleteCat.Size = New System.Drawing.Size(31, 22)
        Me.cmdDeleteCat.TabIndex = 16
        Me.cmdDeleteCat.UseVisualStyleBackColor = True
        '
        'cmdNewCategory
        '
        Me.cmdNewCategory.Image = CType(resources.GetObject("cmdNewCategory.Image"), System.Drawing.Image)
        Me.cmdNewCategory.Location = New System.Drawing.Point(244, 96)
        Me.cmdNewCategory.Name = "cmdNewCategory"
        Me.cmdNewCategory.Size = New System.Drawing.Size(31, 22)
        Me.cmdNewCategory.TabIndex = 15
        Me.cmdNewCategory.UseVisualStyleBackColor = True
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(6, 60)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(310, 20)
        Me.txtCategory.TabIndex = 7
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.List2_1)
        Me.Frame6.Controls.Add(Me.List2)
        Me.Frame6.Controls.Add(Me.cboLanguage2)
        Me.Frame6.Location = New System.Drawing.Point(16, 19)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(240, 457)
        Me.Frame6.TabIndex = 0
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Country/Categories"
        '
        'List2_1
        '
        Me.List2_1.FormattingEnabled = True
        Me.List2_1.Location = New System.Drawing.Point(179, 57)
        Me.List2_1.Name = "List2_1"
        Me.List2_1.Size = New System.Drawing.Size(45, 394)
        Me.List2_1.TabIndex = 6
        Me.List2_1.Visible = False
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(18, 57)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(206, 394)
        Me.List2.TabIndex = 5
        '
        'cboLanguage2
        '
        Me.cboLanguage2.FormattingEnabled = True
        Me.cboLanguage2.Location = New System.Drawing.Point(18, 19)
        Me.cboLanguage2.Name = "cboLanguage2"
        Me.cboLanguage2.Size = New System.Drawing.Size(206, 21)
        Me.cboLanguage2.TabIndex = 4
        '
        'frmDrinksTips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(655, 570)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDrinksTips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drinks Tips"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtCategoryID As System.Windows.Forms.TextBox
    Friend WithEvents cboLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCategory1 As System.Windows.Forms.ComboBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents cboCategory0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdMail As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDeleteCat As System.Windows.Forms.Button
    Friend WithEvents cmdNewCategory As System.Windows.Forms.Button
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents List2_1 As System.Windows.Forms.ListBox
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents cboLanguage2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstCategory1 As System.Windows.Forms.ListBox
    Friend WithEvents lstCategory0 As System.Windows.Forms.ListBox
End Class
