<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferRecipe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferRecipe))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lstType0 = New System.Windows.Forms.ListBox
        Me.lstRecipe0 = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboRecipe0 = New System.Windows.Forms.ComboBox
        Me.cboType0 = New System.Windows.Forms.ComboBox
        Me.cboCountry0 = New System.Windows.Forms.ComboBox
        Me.cboLanguage0 = New System.Windows.Forms.ComboBox
        Me.cboDatabase0 = New System.Windows.Forms.ComboBox
        Me.txtNameFrom = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lstType1 = New System.Windows.Forms.ListBox
        Me.lstRecipe1 = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboRecipe1 = New System.Windows.Forms.ComboBox
        Me.cboType1 = New System.Windows.Forms.ComboBox
        Me.cboCountry1 = New System.Windows.Forms.ComboBox
        Me.cboLanguage1 = New System.Windows.Forms.ComboBox
        Me.cboDatabase1 = New System.Windows.Forms.ComboBox
        Me.txtNameTo = New System.Windows.Forms.TextBox
        Me.btnStart1 = New System.Windows.Forms.Button
        Me.btnStart2 = New System.Windows.Forms.Button
        Me.btnStart3 = New System.Windows.Forms.Button
        Me.btnStart4 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ImageFrom = New System.Windows.Forms.PictureBox
        Me.ImageTo = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTransfer = New System.Windows.Forms.TextBox
        Me.lblDone = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.ImageFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lstType0)
        Me.Frame1.Controls.Add(Me.lstRecipe0)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.cboRecipe0)
        Me.Frame1.Controls.Add(Me.cboType0)
        Me.Frame1.Controls.Add(Me.cboCountry0)
        Me.Frame1.Controls.Add(Me.cboLanguage0)
        Me.Frame1.Controls.Add(Me.cboDatabase0)
        Me.Frame1.Controls.Add(Me.txtNameFrom)
        Me.Frame1.Location = New System.Drawing.Point(9, 11)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(364, 197)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Transfer FROM Database:"
        '
        'lstType0
        '
        Me.lstType0.FormattingEnabled = True
        Me.lstType0.Location = New System.Drawing.Point(214, 123)
        Me.lstType0.Name = "lstType0"
        Me.lstType0.Size = New System.Drawing.Size(92, 17)
        Me.lstType0.TabIndex = 12
        Me.lstType0.Visible = False
        '
        'lstRecipe0
        '
        Me.lstRecipe0.FormattingEnabled = True
        Me.lstRecipe0.Location = New System.Drawing.Point(214, 152)
        Me.lstRecipe0.Name = "lstRecipe0"
        Me.lstRecipe0.Size = New System.Drawing.Size(92, 17)
        Me.lstRecipe0.TabIndex = 11
        Me.lstRecipe0.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Transfer FROM SINGLE recipe:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Transfer All FROM Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Transfer All FROM Country:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Transfer All FROM Language:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(22, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "From the Datebase:"
        '
        'cboRecipe0
        '
        Me.cboRecipe0.FormattingEnabled = True
        Me.cboRecipe0.Location = New System.Drawing.Point(209, 150)
        Me.cboRecipe0.Name = "cboRecipe0"
        Me.cboRecipe0.Size = New System.Drawing.Size(137, 21)
        Me.cboRecipe0.TabIndex = 5
        '
        'cboType0
        '
        Me.cboType0.FormattingEnabled = True
        Me.cboType0.Location = New System.Drawing.Point(208, 123)
        Me.cboType0.Name = "cboType0"
        Me.cboType0.Size = New System.Drawing.Size(137, 21)
        Me.cboType0.TabIndex = 4
        '
        'cboCountry0
        '
        Me.cboCountry0.FormattingEnabled = True
        Me.cboCountry0.Location = New System.Drawing.Point(208, 96)
        Me.cboCountry0.Name = "cboCountry0"
        Me.cboCountry0.Size = New System.Drawing.Size(137, 21)
        Me.cboCountry0.TabIndex = 3
        '
        'cboLanguage0
        '
        Me.cboLanguage0.FormattingEnabled = True
        Me.cboLanguage0.Location = New System.Drawing.Point(208, 69)
        Me.cboLanguage0.Name = "cboLanguage0"
        Me.cboLanguage0.Size = New System.Drawing.Size(137, 21)
        Me.cboLanguage0.TabIndex = 2
        '
        'cboDatabase0
        '
        Me.cboDatabase0.FormattingEnabled = True
        Me.cboDatabase0.Location = New System.Drawing.Point(17, 42)
        Me.cboDatabase0.Name = "cboDatabase0"
        Me.cboDatabase0.Size = New System.Drawing.Size(328, 21)
        Me.cboDatabase0.TabIndex = 1
        '
        'txtNameFrom
        '
        Me.txtNameFrom.Location = New System.Drawing.Point(253, 16)
        Me.txtNameFrom.Name = "txtNameFrom"
        Me.txtNameFrom.Size = New System.Drawing.Size(93, 20)
        Me.txtNameFrom.TabIndex = 0
        Me.txtNameFrom.Visible = False
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lstType1)
        Me.Frame2.Controls.Add(Me.lstRecipe1)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.cboRecipe1)
        Me.Frame2.Controls.Add(Me.cboType1)
        Me.Frame2.Controls.Add(Me.cboCountry1)
        Me.Frame2.Controls.Add(Me.cboLanguage1)
        Me.Frame2.Controls.Add(Me.cboDatabase1)
        Me.Frame2.Controls.Add(Me.txtNameTo)
        Me.Frame2.Location = New System.Drawing.Point(427, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(364, 197)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Transfer TO Database:"
        '
        'lstType1
        '
        Me.lstType1.FormattingEnabled = True
        Me.lstType1.Location = New System.Drawing.Point(25, 122)
        Me.lstType1.Name = "lstType1"
        Me.lstType1.Size = New System.Drawing.Size(92, 17)
        Me.lstType1.TabIndex = 13
        Me.lstType1.Visible = False
        '
        'lstRecipe1
        '
        Me.lstRecipe1.FormattingEnabled = True
        Me.lstRecipe1.Location = New System.Drawing.Point(25, 151)
        Me.lstRecipe1.Name = "lstRecipe1"
        Me.lstRecipe1.Size = New System.Drawing.Size(92, 17)
        Me.lstRecipe1.TabIndex = 12
        Me.lstRecipe1.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(161, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(185, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Transfer TO SINGLE recipe"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(161, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 14)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Transfer All TO Type"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(161, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 14)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Transfer All TO Country"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(160, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 14)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Transfer All TO Language"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(22, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 14)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "To the Datebase:"
        '
        'cboRecipe1
        '
        Me.cboRecipe1.FormattingEnabled = True
        Me.cboRecipe1.Location = New System.Drawing.Point(17, 150)
        Me.cboRecipe1.Name = "cboRecipe1"
        Me.cboRecipe1.Size = New System.Drawing.Size(137, 21)
        Me.cboRecipe1.TabIndex = 5
        '
        'cboType1
        '
        Me.cboType1.FormattingEnabled = True
        Me.cboType1.Location = New System.Drawing.Point(17, 123)
        Me.cboType1.Name = "cboType1"
        Me.cboType1.Size = New System.Drawing.Size(137, 21)
        Me.cboType1.TabIndex = 4
        '
        'cboCountry1
        '
        Me.cboCountry1.FormattingEnabled = True
        Me.cboCountry1.Location = New System.Drawing.Point(17, 96)
        Me.cboCountry1.Name = "cboCountry1"
        Me.cboCountry1.Size = New System.Drawing.Size(137, 21)
        Me.cboCountry1.TabIndex = 3
        '
        'cboLanguage1
        '
        Me.cboLanguage1.FormattingEnabled = True
        Me.cboLanguage1.Location = New System.Drawing.Point(17, 69)
        Me.cboLanguage1.Name = "cboLanguage1"
        Me.cboLanguage1.Size = New System.Drawing.Size(137, 21)
        Me.cboLanguage1.TabIndex = 2
        '
        'cboDatabase1
        '
        Me.cboDatabase1.FormattingEnabled = True
        Me.cboDatabase1.Location = New System.Drawing.Point(17, 42)
        Me.cboDatabase1.Name = "cboDatabase1"
        Me.cboDatabase1.Size = New System.Drawing.Size(328, 21)
        Me.cboDatabase1.TabIndex = 1
        '
        'txtNameTo
        '
        Me.txtNameTo.Location = New System.Drawing.Point(252, 16)
        Me.txtNameTo.Name = "txtNameTo"
        Me.txtNameTo.Size = New System.Drawing.Size(94, 20)
        Me.txtNameTo.TabIndex = 0
        Me.txtNameTo.Visible = False
        '
        'btnStart1
        '
        Me.btnStart1.Image = CType(resources.GetObject("btnStart1.Image"), System.Drawing.Image)
        Me.btnStart1.Location = New System.Drawing.Point(380, 79)
        Me.btnStart1.Name = "btnStart1"
        Me.btnStart1.Size = New System.Drawing.Size(41, 20)
        Me.btnStart1.TabIndex = 3
        Me.btnStart1.UseVisualStyleBackColor = True
        '
        'btnStart2
        '
        Me.btnStart2.Image = CType(resources.GetObject("btnStart2.Image"), System.Drawing.Image)
        Me.btnStart2.Location = New System.Drawing.Point(379, 107)
        Me.btnStart2.Name = "btnStart2"
        Me.btnStart2.Size = New System.Drawing.Size(42, 20)
        Me.btnStart2.TabIndex = 4
        Me.btnStart2.UseVisualStyleBackColor = True
        '
        'btnStart3
        '
        Me.btnStart3.Image = CType(resources.GetObject("btnStart3.Image"), System.Drawing.Image)
        Me.btnStart3.Location = New System.Drawing.Point(379, 135)
        Me.btnStart3.Name = "btnStart3"
        Me.btnStart3.Size = New System.Drawing.Size(42, 20)
        Me.btnStart3.TabIndex = 5
        Me.btnStart3.UseVisualStyleBackColor = True
        '
        'btnStart4
        '
        Me.btnStart4.Image = CType(resources.GetObject("btnStart4.Image"), System.Drawing.Image)
        Me.btnStart4.Location = New System.Drawing.Point(380, 163)
        Me.btnStart4.Name = "btnStart4"
        Me.btnStart4.Size = New System.Drawing.Size(41, 20)
        Me.btnStart4.TabIndex = 6
        Me.btnStart4.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Turquoise
        Me.ProgressBar1.Location = New System.Drawing.Point(427, 215)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(364, 26)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Visible = False
        '
        'ImageFrom
        '
        Me.ImageFrom.Location = New System.Drawing.Point(380, 11)
        Me.ImageFrom.Name = "ImageFrom"
        Me.ImageFrom.Size = New System.Drawing.Size(40, 28)
        Me.ImageFrom.TabIndex = 8
        Me.ImageFrom.TabStop = False
        Me.ImageFrom.Visible = False
        '
        'ImageTo
        '
        Me.ImageTo.Location = New System.Drawing.Point(379, 26)
        Me.ImageTo.Name = "ImageTo"
        Me.ImageTo.Size = New System.Drawing.Size(40, 28)
        Me.ImageTo.TabIndex = 9
        Me.ImageTo.TabStop = False
        Me.ImageTo.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(70, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(185, 14)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Recipe To Transfer:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTransfer
        '
        Me.txtTransfer.Location = New System.Drawing.Point(261, 220)
        Me.txtTransfer.Name = "txtTransfer"
        Me.txtTransfer.Size = New System.Drawing.Size(93, 20)
        Me.txtTransfer.TabIndex = 11
        Me.txtTransfer.Text = "0"
        Me.txtTransfer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDone
        '
        Me.lblDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDone.ForeColor = System.Drawing.Color.Red
        Me.lblDone.Location = New System.Drawing.Point(424, 225)
        Me.lblDone.Name = "lblDone"
        Me.lblDone.Size = New System.Drawing.Size(367, 25)
        Me.lblDone.TabIndex = 12
        Me.lblDone.Text = "Transfer done successfully ! "
        Me.lblDone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmTransferRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(799, 248)
        Me.Controls.Add(Me.lblDone)
        Me.Controls.Add(Me.txtTransfer)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ImageTo)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ImageFrom)
        Me.Controls.Add(Me.btnStart4)
        Me.Controls.Add(Me.btnStart3)
        Me.Controls.Add(Me.btnStart2)
        Me.Controls.Add(Me.btnStart1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransferRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfer Recipe"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.ImageFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboRecipe0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboType0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDatabase0 As System.Windows.Forms.ComboBox
    Friend WithEvents txtNameFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboRecipe1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboType1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDatabase1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtNameTo As System.Windows.Forms.TextBox
    Friend WithEvents btnStart1 As System.Windows.Forms.Button
    Friend WithEvents btnStart2 As System.Windows.Forms.Button
    Friend WithEvents btnStart3 As System.Windows.Forms.Button
    Friend WithEvents btnStart4 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ImageFrom As System.Windows.Forms.PictureBox
    Friend WithEvents ImageTo As System.Windows.Forms.PictureBox
    Friend WithEvents lstRecipe0 As System.Windows.Forms.ListBox
    Friend WithEvents lstRecipe1 As System.Windows.Forms.ListBox
    Friend WithEvents lstType0 As System.Windows.Forms.ListBox
    Friend WithEvents lstType1 As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTransfer As System.Windows.Forms.TextBox
    Friend WithEvents lblDone As System.Windows.Forms.Label
End Class
