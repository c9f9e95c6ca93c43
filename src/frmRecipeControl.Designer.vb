<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipeControl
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
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents btnWriteOver As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents txtPicturePath As System.Windows.Forms.TextBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtServes As System.Windows.Forms.TextBox
    Friend WithEvents txtInstructions As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIngredients As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNewInstructions As System.Windows.Forms.TextBox
    Friend WithEvents txtNewAuthor As System.Windows.Forms.TextBox
    Friend WithEvents txtNewCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtNewIngredients As System.Windows.Forms.TextBox
    Friend WithEvents txtNewName As System.Windows.Forms.TextBox
    Friend WithEvents txtNewServes As System.Windows.Forms.TextBox
    Friend WithEvents txtNewNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtNewTypeID As System.Windows.Forms.TextBox
    Friend WithEvents txtNewType As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtForm As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtForm = New System.Windows.Forms.TextBox()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.btnWriteOver = New System.Windows.Forms.Button()
        Me.txtPicturePath = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtServes = New System.Windows.Forms.TextBox()
        Me.txtInstructions = New System.Windows.Forms.TextBox()
        Me.txtAuthor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIngredients = New System.Windows.Forms.TextBox()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtNewServes = New System.Windows.Forms.TextBox()
        Me.txtNewNotes = New System.Windows.Forms.TextBox()
        Me.txtNewInstructions = New System.Windows.Forms.TextBox()
        Me.txtNewAuthor = New System.Windows.Forms.TextBox()
        Me.txtNewCountry = New System.Windows.Forms.TextBox()
        Me.txtNewIngredients = New System.Windows.Forms.TextBox()
        Me.txtNewName = New System.Windows.Forms.TextBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNewType = New System.Windows.Forms.TextBox()
        Me.txtNewTypeID = New System.Windows.Forms.TextBox()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtForm
        '
        Me.txtForm.Location = New System.Drawing.Point(593, 686)
        Me.txtForm.Name = "txtForm"
        Me.txtForm.Size = New System.Drawing.Size(32, 20)
        Me.txtForm.TabIndex = 3
        Me.txtForm.Visible = False
        '
        'btnContinue
        '
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.Location = New System.Drawing.Point(15, 639)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(468, 31)
        Me.btnContinue.TabIndex = 4
        Me.btnContinue.Text = "&Do not write this Recipe"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'btnWriteOver
        '
        Me.btnWriteOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteOver.Location = New System.Drawing.Point(498, 639)
        Me.btnWriteOver.Name = "btnWriteOver"
        Me.btnWriteOver.Size = New System.Drawing.Size(402, 31)
        Me.btnWriteOver.TabIndex = 5
        Me.btnWriteOver.Text = "&Write this Recipe anyway"
        Me.btnWriteOver.UseVisualStyleBackColor = True
        '
        'txtPicturePath
        '
        Me.txtPicturePath.Location = New System.Drawing.Point(28, 686)
        Me.txtPicturePath.Name = "txtPicturePath"
        Me.txtPicturePath.Size = New System.Drawing.Size(445, 20)
        Me.txtPicturePath.TabIndex = 13
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.txtType)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.txtNotes)
        Me.Frame1.Controls.Add(Me.txtServes)
        Me.Frame1.Controls.Add(Me.txtInstructions)
        Me.Frame1.Controls.Add(Me.txtAuthor)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.txtIngredients)
        Me.Frame1.Controls.Add(Me.txtCountry)
        Me.Frame1.Controls.Add(Me.txtName)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Location = New System.Drawing.Point(15, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(468, 621)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "The Recipe Allready In The Database:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 541)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(393, 16)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Notes:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 394)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(393, 16)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Preparations:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(213, 18)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Serves:"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(10, 560)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(445, 50)
        Me.txtNotes.TabIndex = 30
        '
        'txtServes
        '
        Me.txtServes.Location = New System.Drawing.Point(10, 207)
        Me.txtServes.Name = "txtServes"
        Me.txtServes.Size = New System.Drawing.Size(96, 20)
        Me.txtServes.TabIndex = 29
        Me.txtServes.Text = "0"
        Me.txtServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInstructions
        '
        Me.txtInstructions.Location = New System.Drawing.Point(10, 413)
        Me.txtInstructions.Multiline = True
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstructions.Size = New System.Drawing.Size(445, 125)
        Me.txtInstructions.TabIndex = 28
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(10, 163)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(445, 20)
        Me.txtAuthor.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(393, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Ingredients:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(393, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Recipe Country:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Recipe Name:"
        '
        'txtIngredients
        '
        Me.txtIngredients.Location = New System.Drawing.Point(10, 249)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(445, 140)
        Me.txtIngredients.TabIndex = 23
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(10, 82)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(445, 20)
        Me.txtCountry.TabIndex = 22
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(10, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(445, 20)
        Me.txtName.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(393, 16)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Recipe Author:"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.txtNewTypeID)
        Me.Frame2.Controls.Add(Me.txtNewType)
        Me.Frame2.Controls.Add(Me.txtNewServes)
        Me.Frame2.Controls.Add(Me.txtNewNotes)
        Me.Frame2.Controls.Add(Me.txtNewInstructions)
        Me.Frame2.Controls.Add(Me.txtNewAuthor)
        Me.Frame2.Controls.Add(Me.txtNewCountry)
        Me.Frame2.Controls.Add(Me.txtNewIngredients)
        Me.Frame2.Controls.Add(Me.txtNewName)
        Me.Frame2.Location = New System.Drawing.Point(498, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(402, 621)
        Me.Frame2.TabIndex = 22
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "The Recipe You Try To Add To The Database:"
        '
        'txtNewServes
        '
        Me.txtNewServes.Location = New System.Drawing.Point(16, 207)
        Me.txtNewServes.Name = "txtNewServes"
        Me.txtNewServes.Size = New System.Drawing.Size(96, 20)
        Me.txtNewServes.TabIndex = 32
        Me.txtNewServes.Text = "0"
        Me.txtNewServes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNewNotes
        '
        Me.txtNewNotes.Location = New System.Drawing.Point(16, 560)
        Me.txtNewNotes.Multiline = True
        Me.txtNewNotes.Name = "txtNewNotes"
        Me.txtNewNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNewNotes.Size = New System.Drawing.Size(380, 50)
        Me.txtNewNotes.TabIndex = 31
        '
        'txtNewInstructions
        '
        Me.txtNewInstructions.Location = New System.Drawing.Point(16, 413)
        Me.txtNewInstructions.Multiline = True
        Me.txtNewInstructions.Name = "txtNewInstructions"
        Me.txtNewInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNewInstructions.Size = New System.Drawing.Size(380, 125)
        Me.txtNewInstructions.TabIndex = 29
        '
        'txtNewAuthor
        '
        Me.txtNewAuthor.Location = New System.Drawing.Point(16, 163)
        Me.txtNewAuthor.Name = "txtNewAuthor"
        Me.txtNewAuthor.Size = New System.Drawing.Size(380, 20)
        Me.txtNewAuthor.TabIndex = 28
        '
        'txtNewCountry
        '
        Me.txtNewCountry.Location = New System.Drawing.Point(16, 85)
        Me.txtNewCountry.Name = "txtNewCountry"
        Me.txtNewCountry.Size = New System.Drawing.Size(380, 20)
        Me.txtNewCountry.TabIndex = 19
        '
        'txtNewIngredients
        '
        Me.txtNewIngredients.Location = New System.Drawing.Point(16, 249)
        Me.txtNewIngredients.Multiline = True
        Me.txtNewIngredients.Name = "txtNewIngredients"
        Me.txtNewIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNewIngredients.Size = New System.Drawing.Size(380, 140)
        Me.txtNewIngredients.TabIndex = 18
        '
        'txtNewName
        '
        Me.txtNewName.Location = New System.Drawing.Point(16, 43)
        Me.txtNewName.Name = "txtNewName"
        Me.txtNewName.Size = New System.Drawing.Size(380, 20)
        Me.txtNewName.TabIndex = 17
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(10, 121)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(137, 20)
        Me.txtType.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(393, 16)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Recipe Type:"
        '
        'txtNewType
        '
        Me.txtNewType.Location = New System.Drawing.Point(16, 121)
        Me.txtNewType.Name = "txtNewType"
        Me.txtNewType.Size = New System.Drawing.Size(137, 20)
        Me.txtNewType.TabIndex = 36
        '
        'txtNewTypeID
        '
        Me.txtNewTypeID.Location = New System.Drawing.Point(159, 121)
        Me.txtNewTypeID.Name = "txtNewTypeID"
        Me.txtNewTypeID.Size = New System.Drawing.Size(67, 20)
        Me.txtNewTypeID.TabIndex = 37
        Me.txtNewTypeID.Text = "0"
        Me.txtNewTypeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNewTypeID.Visible = False
        '
        'frmRecipeControl
        '
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(912, 675)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.txtPicturePath)
        Me.Controls.Add(Me.btnWriteOver)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.txtForm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecipeControl"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ", Recipe allready in the database"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
