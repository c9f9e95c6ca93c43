Partial Class frmParty
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))
        Me.txtPartyDate.Location = New System.Drawing.Point(16, 84)
        Me.txtPartyDate.Name = "txtPartyDate"
        Me.txtPartyDate.Size = New System.Drawing.Size(101, 20)
        Me.txtPartyDate.TabIndex = 1
        Me.txtPartyDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(327, 416)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 16)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Picture:"
        Me.btnPaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.Location = New System.Drawing.Point(455, 521)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(26, 23)
        Me.btnPaste.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.btnPaste, "Paste a Picture from the Clipboard")
        Me.btnPaste.UseVisualStyleBackColor = True
        Me.cmdCopyPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCopyPic.Image = CType(resources.GetObject("cmdCopyPic.Image"), System.Drawing.Image)
        Me.cmdCopyPic.Location = New System.Drawing.Point(455, 499)
        Me.cmdCopyPic.Name = "cmdCopyPic"
        Me.cmdCopyPic.Size = New System.Drawing.Size(26, 23)
        Me.cmdCopyPic.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.cmdCopyPic, "Copy this Picture")
        Me.cmdCopyPic.UseVisualStyleBackColor = True
        Me.cmdDeletePic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeletePic.Image = CType(resources.GetObject("cmdDeletePic.Image"), System.Drawing.Image)
        Me.cmdDeletePic.Location = New System.Drawing.Point(455, 476)
        Me.cmdDeletePic.Name = "cmdDeletePic"
        Me.cmdDeletePic.Size = New System.Drawing.Size(26, 23)
        Me.cmdDeletePic.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmdDeletePic, "Delete this Picture")
        Me.cmdDeletePic.UseVisualStyleBackColor = True
        Me.cmdNewPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewPic.Image = CType(resources.GetObject("cmdNewPic.Image"), System.Drawing.Image)
        Me.cmdNewPic.Location = New System.Drawing.Point(455, 454)
        Me.cmdNewPic.Name = "cmdNewPic"
        Me.cmdNewPic.Size = New System.Drawing.Size(26, 23)
        Me.cmdNewPic.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.cmdNewPic, "Read Picture from disk")
        Me.cmdNewPic.UseVisualStyleBackColor = True
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(330, 435)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(120, 109)
        Me.Picture1.TabIndex = 10
        Me.Picture1.TabStop = False
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(16, 166)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(257, 16)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Invitation Text:"
        Me.txtPartyWhat.Location = New System.Drawing.Point(16, 185)
        Me.txtPartyWhat.Multiline = True
        Me.txtPartyWhat.Name = "txtPartyWhat"
        Me.txtPartyWhat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPartyWhat.Size = New System.Drawing.Size(465, 67)
        Me.txtPartyWhat.TabIndex = 4
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(16, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(257, 16)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Where (Address):"
        Me.txtPartyAddress.Location = New System.Drawing.Point(16, 127)
        Me.txtPartyAddress.MaxLength = 150
        Me.txtPartyAddress.Multiline = True
        Me.txtPartyAddress.Name = "txtPartyAddress"
        Me.txtPartyAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPartyAddress.Size = New System.Drawing.Size(465, 36)
        Me.txtPartyAddress.TabIndex = 3
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(412, 65)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 19)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Party Time:"
        Me.dpPartyTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpPartyTime.Location = New System.Drawing.Point(415, 84)
        Me.dpPartyTime.Name = "dpPartyTime"
        Me.dpPartyTime.ShowUpDown = True
        Me.dpPartyTime.Size = New System.Drawing.Size(66, 20)
        Me.dpPartyTime.TabIndex = 4
        Me.dpPartyTime.Visible = False
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(16, 65)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 16)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Party Date:"
        Me.dpPartyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpPartyDate.Location = New System.Drawing.Point(19, 84)
        Me.dpPartyDate.Name = "dpPartyDate"
        Me.dpPartyDate.Size = New System.Drawing.Size(101, 20)
        Me.dpPartyDate.TabIndex = 2
        Me.dpPartyDate.Visible = False
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(16, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(257, 16)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Party Name:"
        Me.txtPartyName.Location = New System.Drawing.Point(16, 41)
        Me.txtPartyName.MaxLength = 100
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.Size = New System.Drawing.Size(465, 20)
        Me.txtPartyName.TabIndex = 0
        Me.Label262.ForeColor = System.Drawing.Color.Black
        Me.Label262.Location = New System.Drawing.Point(16, 255)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(206, 16)
        Me.Label262.TabIndex = 51
        Me.Label262.Text = "Menu:"
        Me.TabPage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 58)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(525, 587)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Grand Total"
        Me.Frame2.Controls.Add(Me.Label173)
        Me.Frame2.Controls.Add(Me.txtPriceAParticipant)
        Me.Frame2.Controls.Add(Me.Label172)
        Me.Frame2.Controls.Add(Me.txtParticipants)
        Me.Frame2.Controls.Add(Me.Label62)
        Me.Frame2.Controls.Add(Me.txtTotAttire)
        Me.Frame2.Controls.Add(Me.cmdCalcSumParty)
        Me.Frame2.Controls.Add(Me.PictureBox1)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.TxtTotAll)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.txtTotExtra)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.txtTotVaste)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.txtTotPromotional)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.txtTotGifts)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.txtTotVideo)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.txtTotTransport)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.txtTotSecurity)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.txtTotLodging)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.txtTotAudio)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.txtTotPremises)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.txtTotEntertainment)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.txtTotDecorations)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.txtTotBaker)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.txtTotCatering)
        Me.Frame2.ForeColor = System.Drawing.Color.Red
        Me.Frame2.Location = New System.Drawing.Point(6, 11)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(513, 556)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Grand Total:"
        Me.Label173.ForeColor = System.Drawing.Color.Black
        Me.Label173.Location = New System.Drawing.Point(6, 518)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(142, 20)
        Me.Label173.TabIndex = 37
        Me.Label173.Text = "Price a participant:"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtPriceAParticipant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceAParticipant.Location = New System.Drawing.Point(159, 519)
        Me.txtPriceAParticipant.Name = "txtPriceAParticipant"
        Me.txtPriceAParticipant.Size = New System.Drawing.Size(116, 20)
        Me.txtPriceAParticipant.TabIndex = 36
        Me.txtPriceAParticipant.Text = "0"
        Me.txtPriceAParticipant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label172.ForeColor = System.Drawing.Color.Black
        Me.Label172.Location = New System.Drawing.Point(6, 491)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(142, 20)
        Me.Label172.TabIndex = 35
        Me.Label172.Text = "Number of participant:"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtParticipants.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParticipants.Location = New System.Drawing.Point(159, 492)
        Me.txtParticipants.Name = "txtParticipants"
        Me.txtParticipants.Size = New System.Drawing.Size(116, 20)
        Me.txtParticipants.TabIndex = 34
        Me.txtParticipants.Text = "0"
        Me.txtParticipants.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(33, 53)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(108, 18)
        Me.Label62.TabIndex = 33
        Me.Label62.Text = "Attire:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotAttire.Location = New System.Drawing.Point(159, 51)
        Me.txtTotAttire.Name = "txtTotAttire"
        Me.txtTotAttire.Size = New System.Drawing.Size(116, 20)
        Me.txtTotAttire.TabIndex = 32
        Me.txtTotAttire.Text = "0"
        Me.txtTotAttire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cmdCalcSumParty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalcSumParty.ForeColor = System.Drawing.Color.Black
        Me.cmdCalcSumParty.Image = CType(resources.GetObject("cmdCalcSumParty.Image"), System.Drawing.Image)
        Me.cmdCalcSumParty.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCalcSumParty.Location = New System.Drawing.Point(291, 466)
        Me.cmdCalcSumParty.Name = "cmdCalcSumParty"
        Me.cmdCalcSumParty.Size = New System.Drawing.Size(204, 73)
        Me.cmdCalcSumParty.TabIndex = 31
        Me.cmdCalcSumParty.Text = "&Calculate Total"
        Me.cmdCalcSumParty.UseVisualStyleBackColor = True
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(305, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(179, 259)
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(33, 466)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Grand Total:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtTotAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotAll.Location = New System.Drawing.Point(159, 466)
        Me.TxtTotAll.Name = "TxtTotAll"
        Me.TxtTotAll.Size = New System.Drawing.Size(116, 20)
        Me.TxtTotAll.TabIndex = 28
        Me.TxtTotAll.Text = "0"
        Me.TxtTotAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(40, 410)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 29)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Extra Expences:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotExtra.Location = New System.Drawing.Point(159, 415)
        Me.txtTotExtra.Name = "txtTotExtra"
        Me.txtTotExtra.Size = New System.Drawing.Size(116, 20)
        Me.txtTotExtra.TabIndex = 26
        Me.txtTotExtra.Text = "0"
        Me.txtTotExtra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(40, 385)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 29)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Vaste Disposal / Cleaning:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotVaste.Location = New System.Drawing.Point(159, 389)
        Me.txtTotVaste.Name = "txtTotVaste"
        Me.txtTotVaste.Size = New System.Drawing.Size(116, 20)
        Me.txtTotVaste.TabIndex = 24
        Me.txtTotVaste.Text = "0"
        Me.txtTotVaste.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(40, 365)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 18)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Promotional:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotPromotional.Location = New System.Drawing.Point(159, 363)
        Me.txtTotPromotional.Name = "txtTotPromotional"
        Me.txtTotPromotional.Size = New System.Drawing.Size(116, 20)
        Me.txtTotPromotional.TabIndex = 22
        Me.txtTotPromotional.Text = "0"
        Me.txtTotPromotional.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(40, 339)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 18)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Gifts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotGifts.Location = New System.Drawing.Point(159, 337)
        Me.txtTotGifts.Name = "txtTotGifts"
        Me.txtTotGifts.Size = New System.Drawing.Size(116, 20)
        Me.txtTotGifts.TabIndex = 20
        Me.txtTotGifts.Text = "0"
        Me.txtTotGifts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(40, 313)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 18)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Video / Photo:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotVideo.Location = New System.Drawing.Point(159, 311)
        Me.txtTotVideo.Name = "txtTotVideo"
        Me.txtTotVideo.Size = New System.Drawing.Size(116, 20)
        Me.txtTotVideo.TabIndex = 18
        Me.txtTotVideo.Text = "0"
        Me.txtTotVideo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(40, 287)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 18)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Transportation:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotTransport.Location = New System.Drawing.Point(159, 285)
        Me.txtTotTransport.Name = "txtTotTransport"
        Me.txtTotTransport.Size = New System.Drawing.Size(116, 20)
        Me.txtTotTransport.TabIndex = 16
        Me.txtTotTransport.Text = "0"
        Me.txtTotTransport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(40, 261)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 18)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Security:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotSecurity.Location = New System.Drawing.Point(159, 259)
        Me.txtTotSecurity.Name = "txtTotSecurity"
        Me.txtTotSecurity.Size = New System.Drawing.Size(116, 20)
        Me.txtTotSecurity.TabIndex = 14
        Me.txtTotSecurity.Text = "0"
        Me.txtTotSecurity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(40, 235)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 18)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Lodging:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotLodging.Location = New System.Drawing.Point(159, 233)
        Me.txtTotLodging.Name = "txtTotLodging"
        Me.txtTotLodging.Size = New System.Drawing.Size(116, 20)
        Me.txtTotLodging.TabIndex = 12
        Me.txtTotLodging.Text = "0"
        Me.txtTotLodging.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(40, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 18)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Audi-Visual:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotAudio.Location = New System.Drawing.Point(159, 207)
        Me.txtTotAudio.Name = "txtTotAudio"
        Me.txtTotAudio.Size = New System.Drawing.Size(116, 20)
        Me.txtTotAudio.TabIndex = 10
        Me.txtTotAudio.Text = "0"
        Me.txtTotAudio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(40, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Premises :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotPremises.Location = New System.Drawing.Point(159, 181)
        Me.txtTotPremises.Name = "txtTotPremises"
        Me.txtTotPremises.Size = New System.Drawing.Size(116, 20)
        Me.txtTotPremises.TabIndex = 8
        Me.txtTotPremises.Text = "0"
        Me.txtTotPremises.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(40, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 18)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Entertainment:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotEntertainment.Location = New System.Drawing.Point(159, 155)
        Me.txtTotEntertainment.Name = "txtTotEntertainment"
        Me.txtTotEntertainment.Size = New System.Drawing.Size(116, 20)
        Me.txtTotEntertainment.TabIndex = 6
        Me.txtTotEntertainment.Text = "0"
        Me.txtTotEntertainment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(40, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Decorations:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotDecorations.Location = New System.Drawing.Point(159, 129)
        Me.txtTotDecorations.Name = "txtTotDecorations"
        Me.txtTotDecorations.Size = New System.Drawing.Size(116, 20)
        Me.txtTotDecorations.TabIndex = 4
        Me.txtTotDecorations.Text = "0"
        Me.txtTotDecorations.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(40, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Baker:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotBaker.Location = New System.Drawing.Point(159, 103)
        Me.txtTotBaker.Name = "txtTotBaker"
        Me.txtTotBaker.Size = New System.Drawing.Size(116, 20)
        Me.txtTotBaker.TabIndex = 2
        Me.txtTotBaker.Text = "0"
        Me.txtTotBaker.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(40, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Catering:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTotCatering.Location = New System.Drawing.Point(159, 77)
        Me.txtTotCatering.Name = "txtTotCatering"
        Me.txtTotCatering.Size = New System.Drawing.Size(116, 20)
        Me.txtTotCatering.TabIndex = 0
        Me.txtTotCatering.Text = "0"
        Me.txtTotCatering.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TabPage16.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage16.Controls.Add(Me.Frame3)
        Me.TabPage16.Location = New System.Drawing.Point(4, 58)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(525, 587)
        Me.TabPage16.TabIndex = 15
        Me.TabPage16.Text = "Attire"
        Me.Frame3.Controls.Add(Me.GroupBox21)
        Me.Frame3.Controls.Add(Me.Label53)
        Me.Frame3.Controls.Add(Me.txtAttireSumCost)
        Me.Frame3.Controls.Add(Me.Label52)
        Me.Frame3.Controls.Add(Me.ListAttire_1)
        Me.Frame3.Controls.Add(Me.ListAttire)
        Me.Frame3.ForeColor = System.Drawing.Color.Red
        Me.Frame3.Location = New System.Drawing.Point(6, 20)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(513, 551)
        Me.Frame3.TabIndex = 1
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Attire/Dressing/Clothes:"
        Me.GroupBox21.Controls.Add(Me.cmdAttireMail)
        Me.GroupBox21.Controls.Add(Me.Label93)
        Me.GroupBox21.Controls.Add(Me.txtAttireSupplierContact)
        Me.GroupBox21.Controls.Add(Me.Label92)
        Me.GroupBox21.Controls.Add(Me.txtAttireSupplierPhone)
        Me.GroupBox21.Controls.Add(Me.Label91)
        Me.GroupBox21.Controls.Add(Me.txtAttireSupplierMail)
        Me.GroupBox21.Controls.Add(Me.Label90)
        Me.GroupBox21.Controls.Add(Me.Label88)
        Me.GroupBox21.Controls.Add(Me.Label89)
        Me.GroupBox21.Controls.Add(Me.dpAttireTime)
        Me.GroupBox21.Controls.Add(Me.txtAttireTime)
        Me.GroupBox21.Controls.Add(Me.dpAttireDate)
        Me.GroupBox21.Controls.Add(Me.txtAttireDate)
        Me.GroupBox21.Controls.Add(Me.txtAttireNote)
        Me.GroupBox21.Controls.Add(Me.Label54)
        Me.GroupBox21.Controls.Add(Me.txtAttireSupplier)
        Me.GroupBox21.Controls.Add(Me.cmdClotheDelete)
        Me.GroupBox21.Controls.Add(Me.cmdClotheNew)
        Me.GroupBox21.Controls.Add(Me.Label51)
        Me.GroupBox21.Controls.Add(Me.txtAttireCost)
        Me.GroupBox21.Controls.Add(Me.Label50)
        Me.GroupBox21.Controls.Add(Me.txtAttireName)
        Me.GroupBox21.Location = New System.Drawing.Point(188, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(319, 497)
        Me.GroupBox21.TabIndex = 35
        Me.GroupBox21.TabStop = False
        Me.cmdAttireMail.ForeColor = System.Drawing.Color.Black
        Me.cmdAttireMail.Image = CType(resources.GetObject("cmdAttireMail.Image"), System.Drawing.Image)
        Me.cmdAttireMail.Location = New System.Drawing.Point(272, 114)
        Me.cmdAttireMail.Name = "cmdAttireMail"
        Me.cmdAttireMail.Size = New System.Drawing.Size(28, 22)
        Me.cmdAttireMail.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.cmdAttireMail, "Send Mail to the Attire Shop:")
        Me.cmdAttireMail.UseVisualStyleBackColor = True
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(10, 177)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(290, 18)
        Me.Label93.TabIndex = 83
        Me.Label93.Text = "Clothe supplier Contact:"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAttireSupplierContact.Location = New System.Drawing.Point(15, 196)
        Me.txtAttireSupplierContact.Name = "txtAttireSupplierContact"
        Me.txtAttireSupplierContact.Size = New System.Drawing.Size(287, 20)
        Me.txtAttireSupplierContact.TabIndex = 82
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(12, 135)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(290, 18)
        Me.Label92.TabIndex = 81
        Me.Label92.Text = "Clothe supplier Phone:"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAttireSupplierPhone.Location = New System.Drawing.Point(13, 154)
        Me.txtAttireSupplierPhone.Name = "txtAttireSupplierPhone"
        Me.txtAttireSupplierPhone.Size = New System.Drawing.Size(287, 20)
        Me.txtAttireSupplierPhone.TabIndex = 80
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(12, 93)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(290, 18)
        Me.Label91.TabIndex = 79
        Me.Label91.Text = "Clothe supplier mail:"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAttireSupplierMail.Location = New System.Drawing.Point(13, 114)
        Me.txtAttireSupplierMail.Name = "txtAttireSupplierMail"
        Me.txtAttireSupplierMail.Size = New System.Drawing.Size(253, 20)
        Me.txtAttireSupplierMail.TabIndex = 78
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(10, 245)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(186, 18)
        Me.Label90.TabIndex = 77
        Me.Label90.Text = "Clothing Notes:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(10, 412)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(157, 19)
        Me.Label88.TabIndex = 76
        Me.Label88.Text = "To be supplied time:"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(10, 369)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(290, 20)
        Me.Label89.TabIndex = 75
        Me.Label89.Text = "To be supplied/picked up date:"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.dpAttireTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpAttireTime.Location = New System.Drawing.Point(15, 434)
        Me.dpAttireTime.Name = "dpAttireTime"
        Me.dpAttireTime.ShowUpDown = True
        Me.dpAttireTime.Size = New System.Drawing.Size(77, 20)
        Me.dpAttireTime.TabIndex = 74
        Me.dpAttireTime.Visible = False
        Me.txtAttireTime.Location = New System.Drawing.Point(15, 433)
        Me.txtAttireTime.Name = "txtAttireTime"
        Me.txtAttireTime.Size = New System.Drawing.Size(77, 20)
        Me.txtAttireTime.TabIndex = 73
        Me.txtAttireTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dpAttireDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpAttireDate.Location = New System.Drawing.Point(15, 389)
        Me.dpAttireDate.Name = "dpAttireDate"
        Me.dpAttireDate.ShowUpDown = True
        Me.dpAttireDate.Size = New System.Drawing.Size(77, 20)
        Me.dpAttireDate.TabIndex = 72
        Me.dpAttireDate.Visible = False
        Me.txtAttireDate.Location = New System.Drawing.Point(15, 389)
        Me.txtAttireDate.Name = "txtAttireDate"
        Me.txtAttireDate.Size = New System.Drawing.Size(77, 20)
        Me.txtAttireDate.TabIndex = 71
        Me.txtAttireDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAttireNote.Location = New System.Drawing.Point(13, 266)
        Me.txtAttireNote.Multiline = True
        Me.txtAttireNote.Name = "txtAttireNote"
        Me.txtAttireNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAttireNote.Size = New System.Drawing.Size(287, 100)
        Me.txtAttireNote.TabIndex = 44
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(10, 53)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(290, 18)
        Me.Label54.TabIndex = 42
        Me.Label54.Text = "Clothe supplier:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAttireSupplier.Location = New System.Drawing.Point(13, 72)
        Me.txtAttireSupplier.Name = "txtAttireSupplier"
        Me.txtAttireSupplier.Size = New System.Drawing.Size(287, 20)
        Me.txtAttireSupplier.TabIndex = 41
        Me.cmdClotheDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClotheDelete.Image = CType(resources.GetObject("cmdClotheDelete.Image"), System.Drawing.Image)
        Me.cmdClotheDelete.Location = New System.Drawing.Point(272, 466)
        Me.cmdClotheDelete.Name = "cmdClotheDelete"
        Me.cmdClotheDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdClotheDelete.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.cmdClotheDelete, "Delete marked clothing record")
        Me.cmdClotheDelete.UseVisualStyleBackColor = True
        Me.cmdClotheNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClotheNew.Image = CType(resources.GetObject("cmdClotheNew.Image"), System.Drawing.Image)
        Me.cmdClotheNew.Location = New System.Drawing.Point(241, 466)
        Me.cmdClotheNew.Name = "cmdClotheNew"
        Me.cmdClotheNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdClotheNew.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.cmdClotheNew, "Make a new clothing record")
        Me.cmdClotheNew.UseVisualStyleBackColor = True
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(12, 222)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(166, 18)
        Me.Label51.TabIndex = 38
        Me.Label51.Text = "Clothing Cost:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtAttireCost.Location = New System.Drawing.Point(182, 222)
        Me.txtAttireCost.Name = "txtAttireCost"
        Me.txtAttireCost.Size = New System.Drawing.Size(118, 20)
        Me.txtAttireCost.TabIndex = 37
        Me.txtAttireCost.Text = "0"
        Me.txtAttireCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(10, 13)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(290, 18)
        Me.Label50.TabIndex = 36
        Me.Label50.Text = "Clothing name:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAttireName.Location = New System.Drawing.Point(13, 32)
        Me.txtAttireName.Name = "txtAttireName"
        Me.txtAttireName.Size = New System.Drawing.Size(287, 20)
        Me.txtAttireName.TabIndex = 35
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label53.Location = New System.Drawing.Point(180, 524)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(186, 18)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "Sum clothing cost:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtAttireSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttireSumCost.Location = New System.Drawing.Point(372, 522)
        Me.txtAttireSumCost.Name = "txtAttireSumCost"
        Me.txtAttireSumCost.Size = New System.Drawing.Size(118, 20)
        Me.txtAttireSumCost.TabIndex = 7
        Me.txtAttireSumCost.Text = "0"
        Me.txtAttireSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(16, 25)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(156, 18)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "Clothing"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ListAttire_1.FormattingEnabled = True
        Me.ListAttire_1.Location = New System.Drawing.Point(109, 45)
        Me.ListAttire_1.Name = "ListAttire_1"
        Me.ListAttire_1.Size = New System.Drawing.Size(63, 472)
        Me.ListAttire_1.TabIndex = 1
        Me.ListAttire_1.Visible = False
        Me.ListAttire.FormattingEnabled = True
        Me.ListAttire.HorizontalScrollbar = True
        Me.ListAttire.Location = New System.Drawing.Point(19, 45)
        Me.ListAttire.Name = "ListAttire"
        Me.ListAttire.Size = New System.Drawing.Size(153, 472)
        Me.ListAttire.TabIndex = 0
        Me.TabPage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 58)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(525, 587)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Catering"
        Me.TabControl2.Controls.Add(Me.TabPage21)
        Me.TabControl2.Controls.Add(Me.TabPage22)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(513, 575)
        Me.TabControl2.TabIndex = 50
        Me.TabPage21.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage21.Controls.Add(Me.Frame8)
        Me.TabPage21.Controls.Add(Me.Frame7)
        Me.TabPage21.Controls.Add(Me.Frame6)
        Me.TabPage21.Controls.Add(Me.Frame5)
        Me.TabPage21.Controls.Add(Me.Frame4)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(505, 549)
        Me.TabPage21.TabIndex = 0
        Me.TabPage21.Text = "Catering"
        Me.Frame8.Controls.Add(Me.Label49)
        Me.Frame8.Controls.Add(Me.txtValueMiscellaneousChild)
        Me.Frame8.Controls.Add(Me.Label39)
        Me.Frame8.Controls.Add(Me.txtMiscellaneous)
        Me.Frame8.Controls.Add(Me.Label37)
        Me.Frame8.Controls.Add(Me.txtValueMiscellaneous)
        Me.Frame8.Controls.Add(Me.Label31)
        Me.Frame8.Controls.Add(Me.txtSupplierMiscellaneous)
        Me.Frame8.ForeColor = System.Drawing.Color.Red
        Me.Frame8.Location = New System.Drawing.Point(12, 437)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(481, 108)
        Me.Frame8.TabIndex = 54
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Miscellaneous:"
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(360, 67)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(117, 16)
        Me.Label49.TabIndex = 18
        Me.Label49.Text = "Price pro Child:"
        Me.txtValueMiscellaneousChild.Location = New System.Drawing.Point(358, 83)
        Me.txtValueMiscellaneousChild.Name = "txtValueMiscellaneousChild"
        Me.txtValueMiscellaneousChild.Size = New System.Drawing.Size(117, 20)
        Me.txtValueMiscellaneousChild.TabIndex = 17
        Me.txtValueMiscellaneousChild.Text = "0"
        Me.txtValueMiscellaneousChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(9, 66)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(84, 42)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "Supplies:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtMiscellaneous.Location = New System.Drawing.Point(99, 66)
        Me.txtMiscellaneous.Multiline = True
        Me.txtMiscellaneous.Name = "txtMiscellaneous"
        Me.txtMiscellaneous.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMiscellaneous.Size = New System.Drawing.Size(243, 34)
        Me.txtMiscellaneous.TabIndex = 15
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(360, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(117, 16)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Price pro Adult:"
        Me.txtValueMiscellaneous.Location = New System.Drawing.Point(358, 40)
        Me.txtValueMiscellaneous.Name = "txtValueMiscellaneous"
        Me.txtValueMiscellaneous.Size = New System.Drawing.Size(117, 20)
        Me.txtValueMiscellaneous.TabIndex = 13
        Me.txtValueMiscellaneous.Text = "0"
        Me.txtValueMiscellaneous.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(9, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(257, 16)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Supplier Name:"
        Me.txtSupplierMiscellaneous.Location = New System.Drawing.Point(12, 40)
        Me.txtSupplierMiscellaneous.MaxLength = 100
        Me.txtSupplierMiscellaneous.Name = "txtSupplierMiscellaneous"
        Me.txtSupplierMiscellaneous.Size = New System.Drawing.Size(330, 20)
        Me.txtSupplierMiscellaneous.TabIndex = 3
        Me.Frame7.Controls.Add(Me.Label48)
        Me.Frame7.Controls.Add(Me.txtValuePlatesChild)
        Me.Frame7.Controls.Add(Me.Label38)
        Me.Frame7.Controls.Add(Me.txtPlates)
        Me.Frame7.Controls.Add(Me.Label36)
        Me.Frame7.Controls.Add(Me.txtValuePlates)
        Me.Frame7.Controls.Add(Me.Label30)
        Me.Frame7.Controls.Add(Me.txtSupplierPlates)
        Me.Frame7.ForeColor = System.Drawing.Color.Red
        Me.Frame7.Location = New System.Drawing.Point(12, 327)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(481, 109)
        Me.Frame7.TabIndex = 53
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Plates:"
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(361, 63)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(117, 16)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "Price pro Child:"
        Me.txtValuePlatesChild.Location = New System.Drawing.Point(361, 83)
        Me.txtValuePlatesChild.Name = "txtValuePlatesChild"
        Me.txtValuePlatesChild.Size = New System.Drawing.Size(117, 20)
        Me.txtValuePlatesChild.TabIndex = 14
        Me.txtValuePlatesChild.Text = "0"
        Me.txtValuePlatesChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(9, 61)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(84, 42)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Supplies:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtPlates.Location = New System.Drawing.Point(102, 63)
        Me.txtPlates.Multiline = True
        Me.txtPlates.Name = "txtPlates"
        Me.txtPlates.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPlates.Size = New System.Drawing.Size(238, 40)
        Me.txtPlates.TabIndex = 12
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(358, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(117, 16)
        Me.Label36.TabIndex = 11
        Me.Label36.Text = "Price pro Adult:"
        Me.txtValuePlates.Location = New System.Drawing.Point(361, 37)
        Me.txtValuePlates.Name = "txtValuePlates"
        Me.txtValuePlates.Size = New System.Drawing.Size(117, 20)
        Me.txtValuePlates.TabIndex = 10
        Me.txtValuePlates.Text = "0"
        Me.txtValuePlates.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(9, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(257, 16)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Supplier Name:"
        Me.txtSupplierPlates.Location = New System.Drawing.Point(15, 37)
        Me.txtSupplierPlates.MaxLength = 100
        Me.txtSupplierPlates.Name = "txtSupplierPlates"
        Me.txtSupplierPlates.Size = New System.Drawing.Size(325, 20)
        Me.txtSupplierPlates.TabIndex = 3
        Me.Frame6.Controls.Add(Me.Label47)
        Me.Frame6.Controls.Add(Me.txtValueCutleryChild)
        Me.Frame6.Controls.Add(Me.Label34)
        Me.Frame6.Controls.Add(Me.txtValueCutlery)
        Me.Frame6.Controls.Add(Me.Label35)
        Me.Frame6.Controls.Add(Me.txtCutlery)
        Me.Frame6.Controls.Add(Me.Label29)
        Me.Frame6.Controls.Add(Me.txtSupplierCutlery)
        Me.Frame6.ForeColor = System.Drawing.Color.Red
        Me.Frame6.Location = New System.Drawing.Point(12, 216)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(481, 111)
        Me.Frame6.TabIndex = 52
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Cutlery:"
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(358, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(117, 16)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "Price pro Child:"
        Me.txtValueCutleryChild.Location = New System.Drawing.Point(361, 81)
        Me.txtValueCutleryChild.Name = "txtValueCutleryChild"
        Me.txtValueCutleryChild.Size = New System.Drawing.Size(117, 20)
        Me.txtValueCutleryChild.TabIndex = 11
        Me.txtValueCutleryChild.Text = "0"
        Me.txtValueCutleryChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(358, 23)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(117, 16)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "Price pro Adult:"
    End Sub

End Class
