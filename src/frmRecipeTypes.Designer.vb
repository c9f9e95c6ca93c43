<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipeTypes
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
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipeTypes))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.List1_1 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtTypeText = New System.Windows.Forms.TextBox()
        Me.txtLastNumber = New System.Windows.Forms.TextBox()
        Me.txtTypeCounter = New System.Windows.Forms.TextBox()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.List1_1)
        Me.Frame1.Controls.Add(Me.List1)
        Me.Frame1.Location = New System.Drawing.Point(9, 14)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(250, 394)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Types in Database:"
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(196, 24)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(43, 355)
        Me.List1_1.TabIndex = 1
        Me.List1_1.Visible = False
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(10, 24)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(229, 355)
        Me.List1.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.btnNew)
        Me.Frame2.Controls.Add(Me.btnDelete)
        Me.Frame2.Controls.Add(Me.txtTypeText)
        Me.Frame2.Controls.Add(Me.txtLastNumber)
        Me.Frame2.Controls.Add(Me.txtTypeCounter)
        Me.Frame2.Location = New System.Drawing.Point(269, 18)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(360, 219)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(58, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 18)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Last Reg. Type Number:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 18)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Type Description:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(58, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 18)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Type Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(277, 102)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(29, 31)
        Me.btnNew.TabIndex = 10
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(312, 102)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(29, 31)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtTypeText
        '
        Me.txtTypeText.Location = New System.Drawing.Point(16, 76)
        Me.txtTypeText.Name = "txtTypeText"
        Me.txtTypeText.Size = New System.Drawing.Size(326, 20)
        Me.txtTypeText.TabIndex = 2
        '
        'txtLastNumber
        '
        Me.txtLastNumber.Location = New System.Drawing.Point(246, 193)
        Me.txtLastNumber.Name = "txtLastNumber"
        Me.txtLastNumber.Size = New System.Drawing.Size(96, 20)
        Me.txtLastNumber.TabIndex = 1
        '
        'txtTypeCounter
        '
        Me.txtTypeCounter.Location = New System.Drawing.Point(246, 19)
        Me.txtTypeCounter.Name = "txtTypeCounter"
        Me.txtTypeCounter.Size = New System.Drawing.Size(96, 20)
        Me.txtTypeCounter.TabIndex = 0
        '
        'frmRecipeTypes
        '
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(643, 416)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecipeTypes"
        Me.Text = "Recipe Types"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLastNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtTypeCounter As System.Windows.Forms.TextBox
    Friend WithEvents txtTypeText As System.Windows.Forms.TextBox

End Class
