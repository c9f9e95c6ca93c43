Partial Class frmPrintParty
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintParty))
        Me.chkSelectFoods = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.txtPartyID = New System.Windows.Forms.TextBox
        Me.cmdStartPrint = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkInternet = New System.Windows.Forms.CheckBox
        Me.chkExcel = New System.Windows.Forms.CheckBox
        Me.chkWord = New System.Windows.Forms.CheckBox
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.txtParticipantsAdult = New System.Windows.Forms.TextBox
        Me.txtParticipantsChild = New System.Windows.Forms.TextBox
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkSelectFoods
        '
        Me.chkSelectFoods.AutoSize = True
        Me.chkSelectFoods.Location = New System.Drawing.Point(266, 642)
        Me.chkSelectFoods.Name = "chkSelectFoods"
        Me.chkSelectFoods.Size = New System.Drawing.Size(15, 14)
        Me.chkSelectFoods.TabIndex = 11
        Me.chkSelectFoods.UseVisualStyleBackColor = True
        Me.chkSelectFoods.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(461, 385)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton22)
        Me.GroupBox2.Controls.Add(Me.RadioButton21)
        Me.GroupBox2.Controls.Add(Me.RadioButton20)
        Me.GroupBox2.Controls.Add(Me.RadioButton19)
        Me.GroupBox2.Controls.Add(Me.RadioButton18)
        Me.GroupBox2.Controls.Add(Me.RadioButton17)
        Me.GroupBox2.Controls.Add(Me.RadioButton16)
        Me.GroupBox2.Controls.Add(Me.RadioButton15)
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Controls.Add(Me.RadioButton11)
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Controls.Add(Me.RadioButton9)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(444, 222)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.ForeColor = System.Drawing.Color.Black
        Me.RadioButton22.Location = New System.Drawing.Point(251, 180)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(112, 17)
        Me.RadioButton22.TabIndex = 22
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "Print Complete List"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.ForeColor = System.Drawing.Color.Black
        Me.RadioButton21.Location = New System.Drawing.Point(251, 157)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(122, 17)
        Me.RadioButton21.TabIndex = 21
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "Print Extra expences"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.ForeColor = System.Drawing.Color.Black
        Me.RadioButton20.Location = New System.Drawing.Point(251, 134)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(145, 17)
        Me.RadioButton20.TabIndex = 20
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "Print Vaste/Disposal Cost"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.ForeColor = System.Drawing.Color.Black
        Me.RadioButton19.Location = New System.Drawing.Point(251, 111)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(120, 17)
        Me.RadioButton19.TabIndex = 19
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "Print Promotion Cost"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.ForeColor = System.Drawing.Color.Black
        Me.RadioButton18.Location = New System.Drawing.Point(251, 88)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(94, 17)
        Me.RadioButton18.TabIndex = 18
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "Print Gifts Cost"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.ForeColor = System.Drawing.Color.Black
        Me.RadioButton17.Location = New System.Drawing.Point(251, 65)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(133, 17)
        Me.RadioButton17.TabIndex = 17
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "Print Video/Photo Cost"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.ForeColor = System.Drawing.Color.Black
        Me.RadioButton16.Location = New System.Drawing.Point(251, 42)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(141, 17)
        Me.RadioButton16.TabIndex = 16
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "Print Transportation Cost"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.ForeColor = System.Drawing.Color.Black
        Me.RadioButton15.Location = New System.Drawing.Point(251, 19)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(111, 17)
        Me.RadioButton15.TabIndex = 15
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "Print Security Cost"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.ForeColor = System.Drawing.Color.Black
        Me.RadioButton14.Location = New System.Drawing.Point(13, 180)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(111, 17)
        Me.RadioButton14.TabIndex = 14
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "Print Lodging Cost"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.ForeColor = System.Drawing.Color.Black
        Me.RadioButton13.Location = New System.Drawing.Point(13, 157)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(125, 17)
        Me.RadioButton13.TabIndex = 13
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "Print Audi-Visual Cost"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.ForeColor = System.Drawing.Color.Black
        Me.RadioButton12.Location = New System.Drawing.Point(13, 134)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(116, 17)
        Me.RadioButton12.TabIndex = 12
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Print Premices Cost"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.ForeColor = System.Drawing.Color.Black
        Me.RadioButton11.Location = New System.Drawing.Point(13, 111)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(138, 17)
        Me.RadioButton11.TabIndex = 11
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Print Entertainment Cost"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.ForeColor = System.Drawing.Color.Black
        Me.RadioButton10.Location = New System.Drawing.Point(13, 88)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(125, 17)
        Me.RadioButton10.TabIndex = 10
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Print Decoration Cost"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.ForeColor = System.Drawing.Color.Black
        Me.RadioButton9.Location = New System.Drawing.Point(13, 65)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(106, 17)
        Me.RadioButton9.TabIndex = 9
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "Print Bakery Cost"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.ForeColor = System.Drawing.Color.Black
        Me.RadioButton7.Location = New System.Drawing.Point(13, 42)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(112, 17)
        Me.RadioButton7.TabIndex = 8
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Print Catering Cost"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.ForeColor = System.Drawing.Color.Black
        Me.RadioButton6.Location = New System.Drawing.Point(13, 19)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Print Attire cost"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton24)
        Me.GroupBox1.Controls.Add(Me.RadioButton23)
        Me.GroupBox1.Controls.Add(Me.RadioButton8)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(445, 125)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.ForeColor = System.Drawing.Color.Black
        Me.RadioButton24.Location = New System.Drawing.Point(11, 65)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton24.TabIndex = 7
        Me.RadioButton24.Text = "Guest List"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.ForeColor = System.Drawing.Color.Black
        Me.RadioButton23.Location = New System.Drawing.Point(252, 88)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(158, 17)
        Me.RadioButton23.TabIndex = 6
        Me.RadioButton23.Text = "Print All Three Shopping List"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.ForeColor = System.Drawing.Color.Black
        Me.RadioButton8.Location = New System.Drawing.Point(11, 88)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton8.TabIndex = 5
        Me.RadioButton8.Text = "Print To-Do List"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ForeColor = System.Drawing.Color.Black
        Me.RadioButton5.Location = New System.Drawing.Point(252, 65)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(149, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "Print Drinks Shopping List "
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.Color.Black
        Me.RadioButton4.Location = New System.Drawing.Point(252, 42)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(165, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Print Beverage Shopping List "
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(252, 19)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(143, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Print Food Shopping List "
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(11, 42)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(144, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Print Table Placing Cards"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(11, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(169, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Print Invitations For Postal Mail"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'txtPartyID
        '
        Me.txtPartyID.Location = New System.Drawing.Point(19, 639)
        Me.txtPartyID.Name = "txtPartyID"
        Me.txtPartyID.Size = New System.Drawing.Size(61, 20)
        Me.txtPartyID.TabIndex = 9
        Me.txtPartyID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPartyID.Visible = False
        '
        'cmdStartPrint
        '
        Me.cmdStartPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartPrint.Location = New System.Drawing.Point(12, 531)
        Me.cmdStartPrint.Name = "cmdStartPrint"
        Me.cmdStartPrint.Size = New System.Drawing.Size(461, 41)
        Me.cmdStartPrint.TabIndex = 8
        Me.cmdStartPrint.Text = "&Start Printing"
        Me.cmdStartPrint.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkInternet)
        Me.GroupBox3.Controls.Add(Me.chkExcel)
        Me.GroupBox3.Controls.Add(Me.chkWord)
        Me.GroupBox3.Controls.Add(Me.chkDefault)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(12, 403)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(461, 122)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Print Options:"
        '
        'chkInternet
        '
        Me.chkInternet.AutoSize = True
        Me.chkInternet.ForeColor = System.Drawing.Color.Black
        Me.chkInternet.Location = New System.Drawing.Point(15, 95)
        Me.chkInternet.Name = "chkInternet"
        Me.chkInternet.Size = New System.Drawing.Size(109, 17)
        Me.chkInternet.TabIndex = 3
        Me.chkInternet.Text = "Print A HTML-File"
        Me.chkInternet.UseVisualStyleBackColor = True
        '
        'chkExcel
        '
        Me.chkExcel.AutoSize = True
        Me.chkExcel.ForeColor = System.Drawing.Color.Black
        Me.chkExcel.Location = New System.Drawing.Point(15, 72)
        Me.chkExcel.Name = "chkExcel"
        Me.chkExcel.Size = New System.Drawing.Size(113, 17)
        Me.chkExcel.TabIndex = 2
        Me.chkExcel.Text = "Print Via MS Excel"
        Me.chkExcel.UseVisualStyleBackColor = True
        '
        'chkWord
        '
        Me.chkWord.AutoSize = True
        Me.chkWord.Checked = True
        Me.chkWord.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWord.ForeColor = System.Drawing.Color.Black
        Me.chkWord.Location = New System.Drawing.Point(14, 49)
        Me.chkWord.Name = "chkWord"
        Me.chkWord.Size = New System.Drawing.Size(113, 17)
        Me.chkWord.TabIndex = 1
        Me.chkWord.Text = "Print Via MS Word"
        Me.chkWord.UseVisualStyleBackColor = True
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.ForeColor = System.Drawing.Color.Black
        Me.chkDefault.Location = New System.Drawing.Point(14, 26)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(182, 17)
        Me.chkDefault.TabIndex = 0
        Me.chkDefault.Text = "Print Via Windows Default Printer"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'txtParticipantsAdult
        '
        Me.txtParticipantsAdult.Location = New System.Drawing.Point(301, 636)
        Me.txtParticipantsAdult.Name = "txtParticipantsAdult"
        Me.txtParticipantsAdult.Size = New System.Drawing.Size(63, 20)
        Me.txtParticipantsAdult.TabIndex = 12
        Me.txtParticipantsAdult.Text = "0"
        Me.txtParticipantsAdult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtParticipantsAdult.Visible = False
        '
        'txtParticipantsChild
        '
        Me.txtParticipantsChild.Location = New System.Drawing.Point(370, 636)
        Me.txtParticipantsChild.Name = "txtParticipantsChild"
        Me.txtParticipantsChild.Size = New System.Drawing.Size(63, 20)
        Me.txtParticipantsChild.TabIndex = 13
        Me.txtParticipantsChild.Text = "0"
        Me.txtParticipantsChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtParticipantsChild.Visible = False
        '
        'frmPrintParty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(480, 581)
        Me.Controls.Add(Me.txtParticipantsChild)
        Me.Controls.Add(Me.txtParticipantsAdult)
        Me.Controls.Add(Me.chkSelectFoods)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtPartyID)
        Me.Controls.Add(Me.cmdStartPrint)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintParty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Party"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSelectFoods As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
End Class
