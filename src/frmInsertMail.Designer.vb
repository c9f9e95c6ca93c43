Imports System.Drawing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertMail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsertMail))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.List1_0 = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.List1_2 = New System.Windows.Forms.ListBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lstType = New System.Windows.Forms.ListBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.btnInsert = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.txtInstruction = New System.Windows.Forms.TextBox
        Me.txtIngredients = New System.Windows.Forms.TextBox
        Me.txtServes = New System.Windows.Forms.TextBox
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.txtTypeID = New System.Windows.Forms.TextBox
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.List1_0)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.txtBody)
        Me.Frame1.Controls.Add(Me.List1_2)
        Me.Frame1.Controls.Add(Me.List1_1)
        Me.Frame1.Controls.Add(Me.List1)
        Me.Frame1.Location = New System.Drawing.Point(12, 9)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(444, 575)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Oulook Mails:"
        '
        'List1_0
        '
        Me.List1_0.FormattingEnabled = True
        Me.List1_0.Location = New System.Drawing.Point(106, 46)
        Me.List1_0.Name = "List1_0"
        Me.List1_0.Size = New System.Drawing.Size(41, 225)
        Me.List1_0.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(14, 274)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Mail Body:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(282, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Subject:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(151, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "From:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Date:"
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(11, 297)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBody.Size = New System.Drawing.Size(420, 272)
        Me.txtBody.TabIndex = 3
        '
        'List1_2
        '
        Me.List1_2.FormattingEnabled = True
        Me.List1_2.Location = New System.Drawing.Point(285, 46)
        Me.List1_2.Name = "List1_2"
        Me.List1_2.Size = New System.Drawing.Size(146, 225)
        Me.List1_2.TabIndex = 2
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(148, 46)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(136, 225)
        Me.List1_1.TabIndex = 1
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(11, 46)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(136, 225)
        Me.List1.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.txtTypeID)
        Me.Frame2.Controls.Add(Me.lstType)
        Me.Frame2.Controls.Add(Me.cmdHelp)
        Me.Frame2.Controls.Add(Me.btnInsert)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.txtNote)
        Me.Frame2.Controls.Add(Me.txtInstruction)
        Me.Frame2.Controls.Add(Me.txtIngredients)
        Me.Frame2.Controls.Add(Me.txtServes)
        Me.Frame2.Controls.Add(Me.txtAuthor)
        Me.Frame2.Controls.Add(Me.txtName)
        Me.Frame2.Controls.Add(Me.cboType)
        Me.Frame2.Controls.Add(Me.cboCountry)
        Me.Frame2.Location = New System.Drawing.Point(462, 9)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(404, 576)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Recipe Information:"
        '
        'lstType
        '
        Me.lstType.FormattingEnabled = True
        Me.lstType.Location = New System.Drawing.Point(283, 48)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(82, 17)
        Me.lstType.TabIndex = 36
        Me.lstType.Visible = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(16, 542)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(43, 23)
        Me.cmdHelp.TabIndex = 35
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsert.Location = New System.Drawing.Point(65, 542)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(323, 25)
        Me.btnInsert.TabIndex = 34
        Me.btnInsert.Text = "&Save this Recipe to Database"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(13, 424)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Notes:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 301)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 16)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Instructions:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 16)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Ingredients:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 16)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Serves:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Author:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(13, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Recipe Name:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(122, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Recipe Type:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(122, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Recipe Country:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(16, 443)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(372, 93)
        Me.txtNote.TabIndex = 25
        '
        'txtInstruction
        '
        Me.txtInstruction.Location = New System.Drawing.Point(16, 320)
        Me.txtInstruction.Multiline = True
        Me.txtInstruction.Name = "txtInstruction"
        Me.txtInstruction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstruction.Size = New System.Drawing.Size(372, 101)
        Me.txtInstruction.TabIndex = 24
        '
        'txtIngredients
        '
        Me.txtIngredients.Location = New System.Drawing.Point(16, 181)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(372, 120)
        Me.txtIngredients.TabIndex = 23
        '
        'txtServes
        '
        Me.txtServes.Location = New System.Drawing.Point(118, 134)
        Me.txtServes.Name = "txtServes"
        Me.txtServes.Size = New System.Drawing.Size(69, 20)
        Me.txtServes.TabIndex = 22
        Me.txtServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(118, 108)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(270, 20)
        Me.txtAuthor.TabIndex = 21
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(118, 82)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 20)
        Me.txtName.TabIndex = 20
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(227, 47)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(161, 21)
        Me.cboType.TabIndex = 19
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(227, 20)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(161, 21)
        Me.cboCountry.TabIndex = 18
        '
        'txtTypeID
        '
        Me.txtTypeID.Location = New System.Drawing.Point(16, 27)
        Me.txtTypeID.Name = "txtTypeID"
        Me.txtTypeID.Size = New System.Drawing.Size(44, 20)
        Me.txtTypeID.TabIndex = 37
        Me.txtTypeID.Visible = False
        '
        'frmInsertMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(878, 596)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertMail"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insert Recipe from Outlook Mail"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents List1_2 As System.Windows.Forms.ListBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtInstruction As System.Windows.Forms.TextBox
    Friend WithEvents txtIngredients As System.Windows.Forms.TextBox
    Friend WithEvents txtServes As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents lstType As System.Windows.Forms.ListBox
    Friend WithEvents List1_0 As System.Windows.Forms.ListBox
    Friend WithEvents txtTypeID As System.Windows.Forms.TextBox
End Class
