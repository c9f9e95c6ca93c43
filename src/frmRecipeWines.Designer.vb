<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipeWines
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipeWines))
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.btnTransfer = New System.Windows.Forms.Button
        Me.btnNewWine = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.List2 = New System.Windows.Forms.ListBox
        Me.List2_1 = New System.Windows.Forms.ListBox
        Me.List1_1 = New System.Windows.Forms.ListBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtRecipeID = New System.Windows.Forms.TextBox
        Me.txtRecipeLanguage = New System.Windows.Forms.TextBox
        Me.txtRecipeName = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(405, 238)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(293, 192)
        Me.Text1.TabIndex = 23
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(406, 72)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(292, 160)
        Me.List1.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(403, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(278, 18)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Applied Wines in Database:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(403, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 18)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Wine Type:"
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(405, 27)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(293, 21)
        Me.cboType.TabIndex = 19
        '
        'btnTransfer
        '
        Me.btnTransfer.Image = CType(resources.GetObject("btnTransfer.Image"), System.Drawing.Image)
        Me.btnTransfer.Location = New System.Drawing.Point(356, 12)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(41, 418)
        Me.btnTransfer.TabIndex = 18
        Me.btnTransfer.UseVisualStyleBackColor = True
        '
        'btnNewWine
        '
        Me.btnNewWine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewWine.Location = New System.Drawing.Point(197, 403)
        Me.btnNewWine.Name = "btnNewWine"
        Me.btnNewWine.Size = New System.Drawing.Size(152, 29)
        Me.btnNewWine.TabIndex = 17
        Me.btnNewWine.Text = "New Wine"
        Me.ToolTip1.SetToolTip(Me.btnNewWine, "Make a new Wine Record")
        Me.btnNewWine.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(5, 403)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(144, 29)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "Delete Wine"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete marked Wine")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(343, 18)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Wine Description:"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(5, 213)
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(344, 184)
        Me.Text2.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 18)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Recommended Wines for this Recipe:"
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(5, 27)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(345, 160)
        Me.List2.TabIndex = 12
        '
        'List2_1
        '
        Me.List2_1.FormattingEnabled = True
        Me.List2_1.Location = New System.Drawing.Point(299, 27)
        Me.List2_1.Name = "List2_1"
        Me.List2_1.Size = New System.Drawing.Size(51, 160)
        Me.List2_1.TabIndex = 24
        Me.List2_1.Visible = False
        '
        'List1_1
        '
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(647, 72)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(51, 160)
        Me.List1_1.TabIndex = 25
        Me.List1_1.Visible = False
        '
        'txtRecipeID
        '
        Me.txtRecipeID.Location = New System.Drawing.Point(15, 465)
        Me.txtRecipeID.Name = "txtRecipeID"
        Me.txtRecipeID.Size = New System.Drawing.Size(115, 20)
        Me.txtRecipeID.TabIndex = 26
        '
        'txtRecipeLanguage
        '
        Me.txtRecipeLanguage.Location = New System.Drawing.Point(15, 491)
        Me.txtRecipeLanguage.Name = "txtRecipeLanguage"
        Me.txtRecipeLanguage.Size = New System.Drawing.Size(115, 20)
        Me.txtRecipeLanguage.TabIndex = 27
        '
        'txtRecipeName
        '
        Me.txtRecipeName.Location = New System.Drawing.Point(15, 517)
        Me.txtRecipeName.Name = "txtRecipeName"
        Me.txtRecipeName.Size = New System.Drawing.Size(115, 20)
        Me.txtRecipeName.TabIndex = 28
        '
        'frmRecipeWines
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(355, 437)
        Me.Controls.Add(Me.txtRecipeName)
        Me.Controls.Add(Me.txtRecipeLanguage)
        Me.Controls.Add(Me.txtRecipeID)
        Me.Controls.Add(Me.List1_1)
        Me.Controls.Add(Me.List2_1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.btnTransfer)
        Me.Controls.Add(Me.btnNewWine)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.List2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecipeWines"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recommendes Wines For"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents btnTransfer As System.Windows.Forms.Button
    Friend WithEvents btnNewWine As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents List2_1 As System.Windows.Forms.ListBox
    Friend WithEvents List1_1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtRecipeID As System.Windows.Forms.TextBox
    Friend WithEvents txtRecipeLanguage As System.Windows.Forms.TextBox
    Friend WithEvents txtRecipeName As System.Windows.Forms.TextBox
End Class
