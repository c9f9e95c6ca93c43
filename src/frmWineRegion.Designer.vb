<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWineRegion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWineRegion))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.List2_1 = New System.Windows.Forms.ListBox
        Me.List2 = New System.Windows.Forms.ListBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.btnDeleteLanguage = New System.Windows.Forms.Button
        Me.btnNewLanguage = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCopyPic = New System.Windows.Forms.Button
        Me.btnPastePic = New System.Windows.Forms.Button
        Me.btnOpenPic = New System.Windows.Forms.Button
        Me.btnDeletePic = New System.Windows.Forms.Button
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCountry1 = New System.Windows.Forms.ComboBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Cmd1 = New System.Windows.Forms.OpenFileDialog
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Frame3)
        Me.Frame1.Controls.Add(Me.btnHelp)
        Me.Frame1.Controls.Add(Me.btnDelete)
        Me.Frame1.Controls.Add(Me.btnNew)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.List1_1)
        Me.Frame1.Controls.Add(Me.List1)
        Me.Frame1.Controls.Add(Me.cboCountry)
        Me.Frame1.Location = New System.Drawing.Point(11, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(215, 524)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.List2_1)
        Me.Frame3.Controls.Add(Me.List2)
        Me.Frame3.Location = New System.Drawing.Point(7, 447)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(198, 71)
        Me.Frame3.TabIndex = 18
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Language:"
        '
        'List2_1
        '
        Me.List2_1.FormattingEnabled = True
        Me.List2_1.Location = New System.Drawing.Point(123, 19)
        Me.List2_1.Name = "List2_1"
        Me.List2_1.Size = New System.Drawing.Size(69, 43)
        Me.List2_1.TabIndex = 1
        Me.List2_1.Visible = False
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(8, 20)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(184, 43)
        Me.List2.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(183, 413)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(26, 27)
        Me.btnHelp.TabIndex = 17
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(38, 413)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(26, 27)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(6, 413)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(26, 27)
        Me.btnNew.TabIndex = 14
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Regions:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Country:"
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(160, 82)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(46, 329)
        Me.List1_1.TabIndex = 2
        Me.List1_1.Visible = False
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(8, 82)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(200, 329)
        Me.List1.TabIndex = 1
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(6, 33)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(203, 21)
        Me.cboCountry.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.btnDeleteLanguage)
        Me.Frame2.Controls.Add(Me.btnNewLanguage)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.btnCopyPic)
        Me.Frame2.Controls.Add(Me.btnPastePic)
        Me.Frame2.Controls.Add(Me.btnOpenPic)
        Me.Frame2.Controls.Add(Me.btnDeletePic)
        Me.Frame2.Controls.Add(Me.Picture1)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.cboCountry1)
        Me.Frame2.Controls.Add(Me.Text2)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Text1)
        Me.Frame2.Location = New System.Drawing.Point(233, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(418, 524)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'btnDeleteLanguage
        '
        Me.btnDeleteLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteLanguage.Location = New System.Drawing.Point(162, 95)
        Me.btnDeleteLanguage.Name = "btnDeleteLanguage"
        Me.btnDeleteLanguage.Size = New System.Drawing.Size(239, 21)
        Me.btnDeleteLanguage.TabIndex = 23
        Me.btnDeleteLanguage.Text = "Delete Language"
        Me.btnDeleteLanguage.UseVisualStyleBackColor = True
        '
        'btnNewLanguage
        '
        Me.btnNewLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewLanguage.Location = New System.Drawing.Point(162, 76)
        Me.btnNewLanguage.Name = "btnNewLanguage"
        Me.btnNewLanguage.Size = New System.Drawing.Size(239, 21)
        Me.btnNewLanguage.TabIndex = 22
        Me.btnNewLanguage.Text = "New Language"
        Me.btnNewLanguage.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 19)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Region Description:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCopyPic
        '
        Me.btnCopyPic.Image = CType(resources.GetObject("btnCopyPic.Image"), System.Drawing.Image)
        Me.btnCopyPic.Location = New System.Drawing.Point(375, 491)
        Me.btnCopyPic.Name = "btnCopyPic"
        Me.btnCopyPic.Size = New System.Drawing.Size(26, 27)
        Me.btnCopyPic.TabIndex = 18
        Me.btnCopyPic.UseVisualStyleBackColor = True
        '
        'btnPastePic
        '
        Me.btnPastePic.Image = CType(resources.GetObject("btnPastePic.Image"), System.Drawing.Image)
        Me.btnPastePic.Location = New System.Drawing.Point(375, 463)
        Me.btnPastePic.Name = "btnPastePic"
        Me.btnPastePic.Size = New System.Drawing.Size(26, 27)
        Me.btnPastePic.TabIndex = 17
        Me.btnPastePic.UseVisualStyleBackColor = True
        '
        'btnOpenPic
        '
        Me.btnOpenPic.Image = CType(resources.GetObject("btnOpenPic.Image"), System.Drawing.Image)
        Me.btnOpenPic.Location = New System.Drawing.Point(376, 407)
        Me.btnOpenPic.Name = "btnOpenPic"
        Me.btnOpenPic.Size = New System.Drawing.Size(26, 27)
        Me.btnOpenPic.TabIndex = 16
        Me.btnOpenPic.UseVisualStyleBackColor = True
        '
        'btnDeletePic
        '
        Me.btnDeletePic.Image = CType(resources.GetObject("btnDeletePic.Image"), System.Drawing.Image)
        Me.btnDeletePic.Location = New System.Drawing.Point(376, 435)
        Me.btnDeletePic.Name = "btnDeletePic"
        Me.btnDeletePic.Size = New System.Drawing.Size(26, 27)
        Me.btnDeletePic.TabIndex = 14
        Me.btnDeletePic.UseVisualStyleBackColor = True
        '
        'Picture1
        '
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(6, 298)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(364, 220)
        Me.Picture1.TabIndex = 11
        Me.Picture1.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 19)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Language:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCountry1
        '
        Me.cboCountry1.FormattingEnabled = True
        Me.cboCountry1.Location = New System.Drawing.Point(160, 48)
        Me.cboCountry1.Name = "cboCountry1"
        Me.cboCountry1.Size = New System.Drawing.Size(164, 21)
        Me.cboCountry1.TabIndex = 9
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(6, 119)
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(396, 170)
        Me.Text2.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Region:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(160, 22)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(242, 20)
        Me.Text1.TabIndex = 0
        '
        'Cmd1
        '
        Me.Cmd1.FileName = "OpenFileDialog1"
        '
        'frmWineRegion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(664, 542)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWineRegion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wine Regions"
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCountry1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnPastePic As System.Windows.Forms.Button
    Friend WithEvents btnOpenPic As System.Windows.Forms.Button
    Friend WithEvents btnDeletePic As System.Windows.Forms.Button
    Friend WithEvents btnCopyPic As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Cmd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents btnDeleteLanguage As System.Windows.Forms.Button
    Friend WithEvents btnNewLanguage As System.Windows.Forms.Button
    Friend WithEvents List2_1 As System.Windows.Forms.ListBox
End Class
