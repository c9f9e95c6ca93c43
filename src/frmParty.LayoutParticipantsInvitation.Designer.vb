Partial Class frmParty
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))
        Me.GroupBox36.Location = New System.Drawing.Point(179, 19)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(328, 556)
        Me.GroupBox36.TabIndex = 17
        Me.GroupBox36.TabStop = False
        Me.Label219.ForeColor = System.Drawing.Color.Black
        Me.Label219.Location = New System.Drawing.Point(6, 170)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(116, 19)
        Me.Label219.TabIndex = 166
        Me.Label219.Text = "Country:"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantCountry.Location = New System.Drawing.Point(128, 168)
        Me.txtParticipantCountry.MaxLength = 70
        Me.txtParticipantCountry.Name = "txtParticipantCountry"
        Me.txtParticipantCountry.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantCountry.TabIndex = 165
        Me.Label265.ForeColor = System.Drawing.Color.Black
        Me.Label265.Location = New System.Drawing.Point(6, 148)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(116, 19)
        Me.Label265.TabIndex = 164
        Me.Label265.Text = "State / Area:"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantState.Location = New System.Drawing.Point(128, 148)
        Me.txtParticipantState.MaxLength = 70
        Me.txtParticipantState.Name = "txtParticipantState"
        Me.txtParticipantState.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantState.TabIndex = 163
        Me.Label264.ForeColor = System.Drawing.Color.Black
        Me.Label264.Location = New System.Drawing.Point(6, 129)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(116, 19)
        Me.Label264.TabIndex = 162
        Me.Label264.Text = "Town:"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label263.ForeColor = System.Drawing.Color.Black
        Me.Label263.Location = New System.Drawing.Point(6, 106)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(116, 19)
        Me.Label263.TabIndex = 161
        Me.Label263.Text = "Zip Code:"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantTown.Location = New System.Drawing.Point(128, 127)
        Me.txtParticipantTown.MaxLength = 50
        Me.txtParticipantTown.Name = "txtParticipantTown"
        Me.txtParticipantTown.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantTown.TabIndex = 160
        Me.txtParticipantZip.Location = New System.Drawing.Point(128, 106)
        Me.txtParticipantZip.MaxLength = 50
        Me.txtParticipantZip.Name = "txtParticipantZip"
        Me.txtParticipantZip.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantZip.TabIndex = 159
        Me.txtParticipantAddress2.Location = New System.Drawing.Point(128, 85)
        Me.txtParticipantAddress2.MaxLength = 70
        Me.txtParticipantAddress2.Name = "txtParticipantAddress2"
        Me.txtParticipantAddress2.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantAddress2.TabIndex = 158
        Me.Label257.ForeColor = System.Drawing.Color.Black
        Me.Label257.Location = New System.Drawing.Point(117, 480)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(170, 19)
        Me.Label257.TabIndex = 157
        Me.Label257.Text = "Postal Invitation Send:"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkParticipantsPost.AutoSize = True
        Me.chkParticipantsPost.Location = New System.Drawing.Point(293, 480)
        Me.chkParticipantsPost.Name = "chkParticipantsPost"
        Me.chkParticipantsPost.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantsPost.TabIndex = 156
        Me.chkParticipantsPost.UseVisualStyleBackColor = True
        Me.cmdSendInvitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendInvitation.Location = New System.Drawing.Point(9, 460)
        Me.cmdSendInvitation.Name = "cmdSendInvitation"
        Me.cmdSendInvitation.Size = New System.Drawing.Size(101, 52)
        Me.cmdSendInvitation.TabIndex = 155
        Me.cmdSendInvitation.Text = "&Send EMail Invitations"
        Me.cmdSendInvitation.UseVisualStyleBackColor = True
        Me.Label217.ForeColor = System.Drawing.Color.Black
        Me.Label217.Location = New System.Drawing.Point(123, 522)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(164, 19)
        Me.Label217.TabIndex = 154
        Me.Label217.Text = "Invitation Accepted:"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label218.ForeColor = System.Drawing.Color.Black
        Me.Label218.Location = New System.Drawing.Point(120, 499)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(167, 19)
        Me.Label218.TabIndex = 153
        Me.Label218.Text = "Outlook Invitation Send:"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkParticipantAccepted.AutoSize = True
        Me.chkParticipantAccepted.Location = New System.Drawing.Point(293, 525)
        Me.chkParticipantAccepted.Name = "chkParticipantAccepted"
        Me.chkParticipantAccepted.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantAccepted.TabIndex = 152
        Me.chkParticipantAccepted.UseVisualStyleBackColor = True
        Me.chkParticipantInvited.AutoSize = True
        Me.chkParticipantInvited.Location = New System.Drawing.Point(293, 502)
        Me.chkParticipantInvited.Name = "chkParticipantInvited"
        Me.chkParticipantInvited.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantInvited.TabIndex = 151
        Me.chkParticipantInvited.UseVisualStyleBackColor = True
        Me.cmdParticipantDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdParticipantDelete.Image = CType(resources.GetObject("cmdParticipantDelete.Image"), System.Drawing.Image)
        Me.cmdParticipantDelete.Location = New System.Drawing.Point(82, 522)
        Me.cmdParticipantDelete.Name = "cmdParticipantDelete"
        Me.cmdParticipantDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdParticipantDelete.TabIndex = 149
        Me.ToolTip1.SetToolTip(Me.cmdParticipantDelete, "Delete marked Participant record")
        Me.cmdParticipantDelete.UseVisualStyleBackColor = True
        Me.cmdParticipantNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdParticipantNew.Image = CType(resources.GetObject("cmdParticipantNew.Image"), System.Drawing.Image)
        Me.cmdParticipantNew.Location = New System.Drawing.Point(9, 520)
        Me.cmdParticipantNew.Name = "cmdParticipantNew"
        Me.cmdParticipantNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdParticipantNew.TabIndex = 148
        Me.ToolTip1.SetToolTip(Me.cmdParticipantNew, "Make a new Participant record")
        Me.cmdParticipantNew.UseVisualStyleBackColor = True
        Me.Frame25.Controls.Add(Me.Label214)
        Me.Frame25.Controls.Add(Me.Label216)
        Me.Frame25.Controls.Add(Me.chkParticipantUnderAge)
        Me.Frame25.Controls.Add(Me.chkParticipantAdult)
        Me.Frame25.ForeColor = System.Drawing.Color.Red
        Me.Frame25.Location = New System.Drawing.Point(169, 253)
        Me.Frame25.Name = "Frame25"
        Me.Frame25.Size = New System.Drawing.Size(141, 77)
        Me.Frame25.TabIndex = 147
        Me.Frame25.TabStop = False
        Me.Frame25.Text = "Age:"
        Me.Label214.ForeColor = System.Drawing.Color.Black
        Me.Label214.Location = New System.Drawing.Point(6, 42)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(96, 19)
        Me.Label214.TabIndex = 147
        Me.Label214.Text = "Under 16:"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label216.ForeColor = System.Drawing.Color.Black
        Me.Label216.Location = New System.Drawing.Point(6, 19)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(96, 19)
        Me.Label216.TabIndex = 146
        Me.Label216.Text = "Adult:"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkParticipantUnderAge.AutoSize = True
        Me.chkParticipantUnderAge.Location = New System.Drawing.Point(108, 45)
        Me.chkParticipantUnderAge.Name = "chkParticipantUnderAge"
        Me.chkParticipantUnderAge.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantUnderAge.TabIndex = 145
        Me.chkParticipantUnderAge.UseVisualStyleBackColor = True
        Me.chkParticipantAdult.AutoSize = True
        Me.chkParticipantAdult.Location = New System.Drawing.Point(108, 19)
        Me.chkParticipantAdult.Name = "chkParticipantAdult"
        Me.chkParticipantAdult.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantAdult.TabIndex = 144
        Me.chkParticipantAdult.UseVisualStyleBackColor = True
        Me.Label215.ForeColor = System.Drawing.Color.Black
        Me.Label215.Location = New System.Drawing.Point(6, 330)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(116, 19)
        Me.Label215.TabIndex = 146
        Me.Label215.Text = "Spesial Attention:"
        Me.txtParticipantAttention.Location = New System.Drawing.Point(9, 352)
        Me.txtParticipantAttention.Multiline = True
        Me.txtParticipantAttention.Name = "txtParticipantAttention"
        Me.txtParticipantAttention.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtParticipantAttention.Size = New System.Drawing.Size(299, 92)
        Me.txtParticipantAttention.TabIndex = 145
        Me.Frame24.Controls.Add(Me.Label213)
        Me.Frame24.Controls.Add(Me.Label212)
        Me.Frame24.Controls.Add(Me.chkParticipantFemale)
        Me.Frame24.Controls.Add(Me.chkParticipantMale)
        Me.Frame24.ForeColor = System.Drawing.Color.Red
        Me.Frame24.Location = New System.Drawing.Point(9, 253)
        Me.Frame24.Name = "Frame24"
        Me.Frame24.Size = New System.Drawing.Size(141, 74)
        Me.Frame24.TabIndex = 142
        Me.Frame24.TabStop = False
        Me.Frame24.Text = "Gender:"
        Me.Label213.ForeColor = System.Drawing.Color.Black
        Me.Label213.Location = New System.Drawing.Point(6, 42)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(96, 19)
        Me.Label213.TabIndex = 143
        Me.Label213.Text = "Female:"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label212.ForeColor = System.Drawing.Color.Black
        Me.Label212.Location = New System.Drawing.Point(6, 19)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(96, 19)
        Me.Label212.TabIndex = 142
        Me.Label212.Text = "Male:"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkParticipantFemale.AutoSize = True
        Me.chkParticipantFemale.Location = New System.Drawing.Point(108, 45)
        Me.chkParticipantFemale.Name = "chkParticipantFemale"
        Me.chkParticipantFemale.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantFemale.TabIndex = 1
        Me.chkParticipantFemale.UseVisualStyleBackColor = True
        Me.chkParticipantMale.AutoSize = True
        Me.chkParticipantMale.Location = New System.Drawing.Point(108, 19)
        Me.chkParticipantMale.Name = "chkParticipantMale"
        Me.chkParticipantMale.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipantMale.TabIndex = 0
        Me.chkParticipantMale.UseVisualStyleBackColor = True
        Me.Label211.ForeColor = System.Drawing.Color.Black
        Me.Label211.Location = New System.Drawing.Point(6, 217)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(116, 19)
        Me.Label211.TabIndex = 141
        Me.Label211.Text = "Phone Number:"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantPhone.Location = New System.Drawing.Point(128, 216)
        Me.txtParticipantPhone.MaxLength = 50
        Me.txtParticipantPhone.Name = "txtParticipantPhone"
        Me.txtParticipantPhone.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantPhone.TabIndex = 140
        Me.Label210.ForeColor = System.Drawing.Color.Black
        Me.Label210.Location = New System.Drawing.Point(6, 191)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(116, 19)
        Me.Label210.TabIndex = 139
        Me.Label210.Text = "Email Address:"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantMail.Location = New System.Drawing.Point(128, 192)
        Me.txtParticipantMail.MaxLength = 100
        Me.txtParticipantMail.Name = "txtParticipantMail"
        Me.txtParticipantMail.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantMail.TabIndex = 138
        Me.Label209.ForeColor = System.Drawing.Color.Black
        Me.Label209.Location = New System.Drawing.Point(6, 75)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(116, 19)
        Me.Label209.TabIndex = 137
        Me.Label209.Text = "Address:"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantAddress1.Location = New System.Drawing.Point(128, 64)
        Me.txtParticipantAddress1.MaxLength = 70
        Me.txtParticipantAddress1.Name = "txtParticipantAddress1"
        Me.txtParticipantAddress1.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantAddress1.TabIndex = 136
        Me.Label208.ForeColor = System.Drawing.Color.Black
        Me.Label208.Location = New System.Drawing.Point(6, 43)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(116, 19)
        Me.Label208.TabIndex = 135
        Me.Label208.Text = "Last Name:"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantLastName.Location = New System.Drawing.Point(128, 42)
        Me.txtParticipantLastName.MaxLength = 70
        Me.txtParticipantLastName.Name = "txtParticipantLastName"
        Me.txtParticipantLastName.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantLastName.TabIndex = 134
        Me.Label207.ForeColor = System.Drawing.Color.Black
        Me.Label207.Location = New System.Drawing.Point(6, 20)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(116, 19)
        Me.Label207.TabIndex = 133
        Me.Label207.Text = "First Name:"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipantFirstName.Location = New System.Drawing.Point(128, 19)
        Me.txtParticipantFirstName.MaxLength = 70
        Me.txtParticipantFirstName.Name = "txtParticipantFirstName"
        Me.txtParticipantFirstName.Size = New System.Drawing.Size(182, 20)
        Me.txtParticipantFirstName.TabIndex = 0
        Me.Label206.ForeColor = System.Drawing.Color.Black
        Me.Label206.Location = New System.Drawing.Point(19, 19)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(138, 16)
        Me.Label206.TabIndex = 16
        Me.Label206.Text = "Party Participants"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ListParticipants_1.FormattingEnabled = True
        Me.ListParticipants_1.Location = New System.Drawing.Point(121, 38)
        Me.ListParticipants_1.Name = "ListParticipants_1"
        Me.ListParticipants_1.Size = New System.Drawing.Size(36, 537)
        Me.ListParticipants_1.TabIndex = 15
        Me.ListParticipants_1.Visible = False
        Me.ListParticipants.FormattingEnabled = True
        Me.ListParticipants.HorizontalScrollbar = True
        Me.ListParticipants.Location = New System.Drawing.Point(18, 38)
        Me.ListParticipants.Name = "ListParticipants"
        Me.ListParticipants.Size = New System.Drawing.Size(139, 537)
        Me.ListParticipants.TabIndex = 14
        Me.TabPage20.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage20.Controls.Add(Me.TabControl1)
        Me.TabPage20.Controls.Add(Me.Label145)
        Me.TabPage20.Location = New System.Drawing.Point(4, 58)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(525, 587)
        Me.TabPage20.TabIndex = 19
        Me.TabPage20.Text = "General Party Text"
        Me.TabControl1.Controls.Add(Me.TabPage25)
        Me.TabControl1.Controls.Add(Me.TabPage26)
        Me.TabControl1.Location = New System.Drawing.Point(8, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(511, 515)
        Me.TabControl1.TabIndex = 20
        Me.TabPage25.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage25.Controls.Add(Me.Frame16)
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(503, 489)
        Me.TabPage25.TabIndex = 0
        Me.TabPage25.Text = "Email Invitation Text"
        Me.Frame16.Controls.Add(Me.Label284)
        Me.Frame16.Controls.Add(Me.Label283)
        Me.Frame16.Controls.Add(Me.Label282)
        Me.Frame16.Controls.Add(Me.Label281)
        Me.Frame16.Controls.Add(Me.Label280)
        Me.Frame16.Controls.Add(Me.Label279)
        Me.Frame16.Controls.Add(Me.Label278)
        Me.Frame16.Controls.Add(Me.Label277)
        Me.Frame16.Controls.Add(Me.cmdPreview)
        Me.Frame16.Controls.Add(Me.txtCancel2)
        Me.Frame16.Controls.Add(Me.txtCancel1)
        Me.Frame16.Controls.Add(Me.txtRegards)
        Me.Frame16.Controls.Add(Me.txtWhat)
        Me.Frame16.Controls.Add(Me.txtPlace)
        Me.Frame16.Controls.Add(Me.txtAt)
        Me.Frame16.Controls.Add(Me.txtWeWouldLike)
        Me.Frame16.Controls.Add(Me.txtDear)
        Me.Frame16.ForeColor = System.Drawing.Color.Red
        Me.Frame16.Location = New System.Drawing.Point(6, 11)
        Me.Frame16.Name = "Frame16"
        Me.Frame16.Size = New System.Drawing.Size(491, 490)
        Me.Frame16.TabIndex = 20
        Me.Frame16.TabStop = False
        Me.Label284.ForeColor = System.Drawing.Color.Black
        Me.Label284.Location = New System.Drawing.Point(23, 344)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(193, 19)
        Me.Label284.TabIndex = 148
        Me.Label284.Text = "Text: ""Cancel 2"":"
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label283.ForeColor = System.Drawing.Color.Black
        Me.Label283.Location = New System.Drawing.Point(23, 273)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(193, 19)
        Me.Label283.TabIndex = 147
        Me.Label283.Text = "Text: ""Cancel 1"":"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label282.ForeColor = System.Drawing.Color.Black
        Me.Label282.Location = New System.Drawing.Point(23, 237)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(193, 19)
        Me.Label282.TabIndex = 146
        Me.Label282.Text = "Text: ""Regards"":"
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label281.ForeColor = System.Drawing.Color.Black
        Me.Label281.Location = New System.Drawing.Point(23, 202)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(193, 19)
        Me.Label281.TabIndex = 145
        Me.Label281.Text = "Text: ""What"":"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label280.ForeColor = System.Drawing.Color.Black
        Me.Label280.Location = New System.Drawing.Point(23, 166)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(193, 19)
        Me.Label280.TabIndex = 144
        Me.Label280.Text = "Text: ""Place"":"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label279.ForeColor = System.Drawing.Color.Black
        Me.Label279.Location = New System.Drawing.Point(23, 130)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(193, 19)
        Me.Label279.TabIndex = 143
        Me.Label279.Text = "Text: ""At"":"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label278.ForeColor = System.Drawing.Color.Black
        Me.Label278.Location = New System.Drawing.Point(23, 57)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(193, 19)
        Me.Label278.TabIndex = 142
        Me.Label278.Text = "Text: ""We would like to.."":"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label277.ForeColor = System.Drawing.Color.Black
        Me.Label277.Location = New System.Drawing.Point(23, 20)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(193, 19)
        Me.Label277.TabIndex = 141
        Me.Label277.Text = "Text: ""Dear"":"
        Me.Label277.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreview.ForeColor = System.Drawing.Color.Black
        Me.cmdPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPreview.Location = New System.Drawing.Point(17, 420)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(453, 58)
        Me.cmdPreview.TabIndex = 33
        Me.cmdPreview.Text = "&Pre-View the Invitation"
        Me.cmdPreview.UseVisualStyleBackColor = True
        Me.txtCancel2.Location = New System.Drawing.Point(222, 344)
        Me.txtCancel2.Multiline = True
        Me.txtCancel2.Name = "txtCancel2"
        Me.txtCancel2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCancel2.Size = New System.Drawing.Size(248, 70)
        Me.txtCancel2.TabIndex = 27
        Me.txtCancel1.Location = New System.Drawing.Point(222, 273)
        Me.txtCancel1.Multiline = True
        Me.txtCancel1.Name = "txtCancel1"
        Me.txtCancel1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCancel1.Size = New System.Drawing.Size(248, 54)
        Me.txtCancel1.TabIndex = 26
        Me.txtRegards.Location = New System.Drawing.Point(222, 237)
        Me.txtRegards.Name = "txtRegards"
        Me.txtRegards.Size = New System.Drawing.Size(248, 20)
        Me.txtRegards.TabIndex = 24
        Me.txtWhat.Location = New System.Drawing.Point(222, 201)
        Me.txtWhat.Name = "txtWhat"
        Me.txtWhat.Size = New System.Drawing.Size(248, 20)
        Me.txtWhat.TabIndex = 23
        Me.txtPlace.Location = New System.Drawing.Point(222, 166)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(248, 20)
        Me.txtPlace.TabIndex = 22
        Me.txtAt.Location = New System.Drawing.Point(222, 129)
        Me.txtAt.Name = "txtAt"
        Me.txtAt.Size = New System.Drawing.Size(248, 20)
        Me.txtAt.TabIndex = 21
        Me.txtWeWouldLike.Location = New System.Drawing.Point(222, 57)
        Me.txtWeWouldLike.Multiline = True
        Me.txtWeWouldLike.Name = "txtWeWouldLike"
        Me.txtWeWouldLike.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWeWouldLike.Size = New System.Drawing.Size(248, 52)
        Me.txtWeWouldLike.TabIndex = 20
        Me.txtDear.Location = New System.Drawing.Point(222, 19)
        Me.txtDear.Name = "txtDear"
        Me.txtDear.Size = New System.Drawing.Size(248, 20)
        Me.txtDear.TabIndex = 19
        Me.TabPage26.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage26.Controls.Add(Me.txtFontRest)
        Me.TabPage26.Controls.Add(Me.txtFontHead)
        Me.TabPage26.Controls.Add(Me.cmdPreviewPost)
        Me.TabPage26.Controls.Add(Me.Label276)
        Me.TabPage26.Controls.Add(Me.txttAt)
        Me.TabPage26.Controls.Add(Me.Label275)
        Me.TabPage26.Controls.Add(Me.txtThe)
        Me.TabPage26.Controls.Add(Me.Label274)
        Me.TabPage26.Controls.Add(Me.txtAnswerBack)
        Me.TabPage26.Controls.Add(Me.dpAnswerBack)
        Me.TabPage26.Controls.Add(Me.Label273)
        Me.TabPage26.Controls.Add(Me.txtAnswer)
        Me.TabPage26.Controls.Add(Me.Label271)
        Me.TabPage26.Controls.Add(Me.numRestFont)
        Me.TabPage26.Controls.Add(Me.Label272)
        Me.TabPage26.Controls.Add(Me.Label270)
        Me.TabPage26.Controls.Add(Me.txtDress)
        Me.TabPage26.Controls.Add(Me.Label269)
        Me.TabPage26.Controls.Add(Me.txtInvite)
        Me.TabPage26.Controls.Add(Me.Label268)
        Me.TabPage26.Controls.Add(Me.numHeadFont)
        Me.TabPage26.Controls.Add(Me.Label267)
        Me.TabPage26.Controls.Add(Me.txtDressCode)
        Me.TabPage26.Controls.Add(Me.Label266)
        Me.TabPage26.Location = New System.Drawing.Point(4, 22)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage26.Size = New System.Drawing.Size(503, 489)
        Me.TabPage26.TabIndex = 1
        Me.TabPage26.Text = "Postal Invitation Text"
        Me.txtFontRest.Location = New System.Drawing.Point(318, 107)
        Me.txtFontRest.MaxLength = 70
        Me.txtFontRest.Name = "txtFontRest"
        Me.txtFontRest.Size = New System.Drawing.Size(169, 20)
        Me.txtFontRest.TabIndex = 169
        Me.txtFontHead.Location = New System.Drawing.Point(318, 17)
        Me.txtFontHead.MaxLength = 70
        Me.txtFontHead.Name = "txtFontHead"
        Me.txtFontHead.Size = New System.Drawing.Size(169, 20)
        Me.txtFontHead.TabIndex = 168
        Me.cmdPreviewPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewPost.ForeColor = System.Drawing.Color.Black
        Me.cmdPreviewPost.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPreviewPost.Location = New System.Drawing.Point(19, 416)
        Me.cmdPreviewPost.Name = "cmdPreviewPost"
        Me.cmdPreviewPost.Size = New System.Drawing.Size(468, 58)
        Me.cmdPreviewPost.TabIndex = 167
        Me.cmdPreviewPost.Text = "&Pre-View the Invitation"
        Me.cmdPreviewPost.UseVisualStyleBackColor = True
        Me.Label276.ForeColor = System.Drawing.Color.Black
        Me.Label276.Location = New System.Drawing.Point(82, 263)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(230, 19)
        Me.Label276.TabIndex = 166
        Me.Label276.Text = "Text ""At"":"
        Me.Label276.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txttAt.Location = New System.Drawing.Point(318, 262)
        Me.txttAt.MaxLength = 70
        Me.txttAt.Name = "txttAt"
        Me.txttAt.Size = New System.Drawing.Size(53, 20)
        Me.txttAt.TabIndex = 165
        Me.Label275.ForeColor = System.Drawing.Color.Black
        Me.Label275.Location = New System.Drawing.Point(82, 241)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(230, 19)
        Me.Label275.TabIndex = 164
        Me.Label275.Text = "Text ""The"":"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtThe.Location = New System.Drawing.Point(318, 240)
        Me.txtThe.MaxLength = 70
        Me.txtThe.Name = "txtThe"
        Me.txtThe.Size = New System.Drawing.Size(53, 20)
        Me.txtThe.TabIndex = 163
        Me.Label274.ForeColor = System.Drawing.Color.Black
        Me.Label274.Location = New System.Drawing.Point(82, 214)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(230, 19)
        Me.Label274.TabIndex = 162
        Me.Label274.Text = "Answer back Date:"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtAnswerBack.Location = New System.Drawing.Point(318, 214)
        Me.txtAnswerBack.MaxLength = 70
        Me.txtAnswerBack.Name = "txtAnswerBack"
        Me.txtAnswerBack.Size = New System.Drawing.Size(99, 20)
        Me.txtAnswerBack.TabIndex = 161
        Me.txtAnswerBack.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dpAnswerBack.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpAnswerBack.Location = New System.Drawing.Point(318, 214)
        Me.dpAnswerBack.Name = "dpAnswerBack"
        Me.dpAnswerBack.Size = New System.Drawing.Size(99, 20)
        Me.dpAnswerBack.TabIndex = 160
        Me.dpAnswerBack.Visible = False
        Me.Label273.ForeColor = System.Drawing.Color.Black
        Me.Label273.Location = New System.Drawing.Point(82, 186)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(230, 19)
        Me.Label273.TabIndex = 159
        Me.Label273.Text = "Answer back text:"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtAnswer.Location = New System.Drawing.Point(318, 185)
        Me.txtAnswer.MaxLength = 70
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(169, 20)
        Me.txtAnswer.TabIndex = 158
        Me.Label271.ForeColor = System.Drawing.Color.Black
        Me.Label271.Location = New System.Drawing.Point(82, 134)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(230, 19)
        Me.Label271.TabIndex = 157
        Me.Label271.Text = "Font Size rest of Text:"
        Me.Label271.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.numRestFont.Location = New System.Drawing.Point(318, 133)
        Me.numRestFont.Name = "numRestFont"
        Me.numRestFont.Size = New System.Drawing.Size(40, 20)
        Me.numRestFont.TabIndex = 156
        Me.Label272.ForeColor = System.Drawing.Color.Black
        Me.Label272.Location = New System.Drawing.Point(82, 106)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(230, 19)
        Me.Label272.TabIndex = 155
        Me.Label272.Text = "Font Name rest of Text:"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label270.ForeColor = System.Drawing.Color.Black
        Me.Label270.Location = New System.Drawing.Point(82, 160)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(230, 19)
        Me.Label270.TabIndex = 153
        Me.Label270.Text = "Text Dress Code:"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtDress.Location = New System.Drawing.Point(318, 159)
        Me.txtDress.MaxLength = 70
        Me.txtDress.Name = "txtDress"
        Me.txtDress.Size = New System.Drawing.Size(169, 20)
        Me.txtDress.TabIndex = 152
        Me.Label269.ForeColor = System.Drawing.Color.Black
        Me.Label269.Location = New System.Drawing.Point(16, 58)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(230, 19)
        Me.Label269.TabIndex = 151
        Me.Label269.Text = "Invitation Heading:"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtInvite.Location = New System.Drawing.Point(19, 80)
        Me.txtInvite.MaxLength = 70
        Me.txtInvite.Name = "txtInvite"
        Me.txtInvite.Size = New System.Drawing.Size(468, 20)
        Me.txtInvite.TabIndex = 150
        Me.Label268.ForeColor = System.Drawing.Color.Black
        Me.Label268.Location = New System.Drawing.Point(82, 44)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(230, 19)
        Me.Label268.TabIndex = 149
        Me.Label268.Text = "Font Size Heading:"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.numHeadFont.Location = New System.Drawing.Point(318, 43)
        Me.numHeadFont.Name = "numHeadFont"
        Me.numHeadFont.Size = New System.Drawing.Size(40, 20)
        Me.numHeadFont.TabIndex = 148
        Me.Label267.ForeColor = System.Drawing.Color.Black
        Me.Label267.Location = New System.Drawing.Point(16, 278)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(230, 19)
        Me.Label267.TabIndex = 147
        Me.Label267.Text = "Dress Code:"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtDressCode.Location = New System.Drawing.Point(19, 300)
        Me.txtDressCode.Multiline = True
        Me.txtDressCode.Name = "txtDressCode"
        Me.txtDressCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDressCode.Size = New System.Drawing.Size(468, 92)
        Me.txtDressCode.TabIndex = 146
        Me.Label266.ForeColor = System.Drawing.Color.Black
        Me.Label266.Location = New System.Drawing.Point(82, 16)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(230, 19)
        Me.Label266.TabIndex = 140
        Me.Label266.Text = "Font Name Heading:"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label145.Location = New System.Drawing.Point(28, 15)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(460, 48)
        Me.Label145.TabIndex = 8
        Me.Label145.Text = "This party text is the standard text which appears on this particular invitation. " &
    "If you want to change anything, just change the wording. It will be updated autom" &
    "atically."
        Me.List1.FormattingEnabled = True
        Me.List1.HorizontalScrollbar = True
        Me.List1.Location = New System.Drawing.Point(12, 30)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(71, 602)
        Me.List1.TabIndex = 3
        Me.List1_1.FormattingEnabled = True
        Me.List1_1.Location = New System.Drawing.Point(37, 36)
        Me.List1_1.Name = "List1_1"
        Me.List1_1.Size = New System.Drawing.Size(46, 589)
        Me.List1_1.TabIndex = 4
        Me.List1_1.Visible = False
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(267, 20)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Parties"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPartyPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPartyPrint.Image = CType(resources.GetObject("cmdPartyPrint.Image"), System.Drawing.Image)
        Me.cmdPartyPrint.Location = New System.Drawing.Point(242, 634)
        Me.cmdPartyPrint.Name = "cmdPartyPrint"
        Me.cmdPartyPrint.Size = New System.Drawing.Size(32, 26)
        Me.cmdPartyPrint.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.cmdPartyPrint, "Print ")
        Me.cmdPartyPrint.UseVisualStyleBackColor = True
        Me.cmdPartyDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPartyDelete.Image = CType(resources.GetObject("cmdPartyDelete.Image"), System.Drawing.Image)
        Me.cmdPartyDelete.Location = New System.Drawing.Point(208, 635)
        Me.cmdPartyDelete.Name = "cmdPartyDelete"
        Me.cmdPartyDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdPartyDelete.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cmdPartyDelete, "Delete marked Party record")
        Me.cmdPartyDelete.UseVisualStyleBackColor = True
        Me.cmdPartyNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPartyNew.Image = CType(resources.GetObject("cmdPartyNew.Image"), System.Drawing.Image)
        Me.cmdPartyNew.Location = New System.Drawing.Point(174, 635)
        Me.cmdPartyNew.Name = "cmdPartyNew"
        Me.cmdPartyNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdPartyNew.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.cmdPartyNew, "Make a new Party record")
        Me.cmdPartyNew.UseVisualStyleBackColor = True
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(12, 638)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(31, 26)
        Me.cmdHelp.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Help")
        Me.cmdHelp.UseVisualStyleBackColor = True
        Me.Cmd1.FileName = "OpenFileDialog1"
        Me.List2.FormattingEnabled = True
        Me.List2.HorizontalScrollbar = True
        Me.List2.Location = New System.Drawing.Point(83, 30)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(193, 602)
        Me.List2.TabIndex = 35
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(829, 667)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdPartyPrint)
        Me.Controls.Add(Me.cmdPartyDelete)
        Me.Controls.Add(Me.cmdPartyNew)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.List1_1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Tab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Party Planning"
        Me.Tab1.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage21.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Frame26.ResumeLayout(False)
        Me.Frame26.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.TabPage24.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Frame13.ResumeLayout(False)
        Me.Frame13.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Frame17.ResumeLayout(False)
        Me.Frame17.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.Frame18.ResumeLayout(False)
        Me.Frame18.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.Frame19.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Frame20.ResumeLayout(False)
        Me.Frame20.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Frame21.ResumeLayout(False)
        Me.Frame21.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Frame22.ResumeLayout(False)
        Me.Frame22.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.Frame23.ResumeLayout(False)
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.Frame15.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.Frame25.ResumeLayout(False)
        Me.Frame25.PerformLayout()
        Me.Frame24.ResumeLayout(False)
        Me.Frame24.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.Frame16.ResumeLayout(False)
        Me.Frame16.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.TabPage26.PerformLayout()
        CType(Me.numRestFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeadFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
