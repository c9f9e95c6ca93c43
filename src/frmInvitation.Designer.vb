<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvitation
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCopy = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblSubject = New System.Windows.Forms.Label
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.lblDear = New System.Windows.Forms.Label
        Me.lblWeWouldLike = New System.Windows.Forms.Label
        Me.lblPlace = New System.Windows.Forms.Label
        Me.lblWhat = New System.Windows.Forms.Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From:"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(95, 12)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(385, 20)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To:"
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(95, 36)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(385, 20)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Copy:"
        '
        'lblCopy
        '
        Me.lblCopy.Location = New System.Drawing.Point(95, 60)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(385, 20)
        Me.lblCopy.TabIndex = 5
        Me.lblCopy.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Subject:"
        '
        'lblSubject
        '
        Me.lblSubject.Location = New System.Drawing.Point(95, 84)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(385, 20)
        Me.lblSubject.TabIndex = 7
        Me.lblSubject.Text = ""
        '
        'Picture1
        '
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(12, 112)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(468, 230)
        Me.Picture1.TabIndex = 8
        Me.Picture1.TabStop = False
        '
        'lblDear
        '
        Me.lblDear.Location = New System.Drawing.Point(12, 350)
        Me.lblDear.Name = "lblDear"
        Me.lblDear.Size = New System.Drawing.Size(468, 20)
        Me.lblDear.TabIndex = 9
        Me.lblDear.Text = ""
        '
        'lblWeWouldLike
        '
        Me.lblWeWouldLike.Location = New System.Drawing.Point(12, 374)
        Me.lblWeWouldLike.Name = "lblWeWouldLike"
        Me.lblWeWouldLike.Size = New System.Drawing.Size(468, 36)
        Me.lblWeWouldLike.TabIndex = 10
        Me.lblWeWouldLike.Text = ""
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(12, 414)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(468, 36)
        Me.lblPlace.TabIndex = 11
        Me.lblPlace.Text = ""
        '
        'lblWhat
        '
        Me.lblWhat.Location = New System.Drawing.Point(12, 454)
        Me.lblWhat.Name = "lblWhat"
        Me.lblWhat.Size = New System.Drawing.Size(468, 180)
        Me.lblWhat.TabIndex = 12
        Me.lblWhat.Text = ""
        '
        'frmInvitation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(492, 646)
        Me.Controls.Add(Me.lblWhat)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.lblWeWouldLike)
        Me.Controls.Add(Me.lblDear)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblCopy)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvitation"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invitation"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCopy As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDear As System.Windows.Forms.Label
    Friend WithEvents lblWeWouldLike As System.Windows.Forms.Label
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents lblWhat As System.Windows.Forms.Label
End Class
