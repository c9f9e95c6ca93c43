Partial Class frmParty
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart5()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))
		Me.cmdLocationMail.Location = New System.Drawing.Point(320, 161)
		Me.cmdLocationMail.Name = "cmdLocationMail"
		Me.cmdLocationMail.Size = New System.Drawing.Size(28, 22)
		Me.cmdLocationMail.TabIndex = 75
		Me.ToolTip1.SetToolTip(Me.cmdLocationMail, "Send Mail to Location contact")
		Me.cmdLocationMail.UseVisualStyleBackColor = True
		'
		'dpRentTimeTo
		'
		Me.dpRentTimeTo.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dpRentTimeTo.Location = New System.Drawing.Point(381, 279)
		Me.dpRentTimeTo.Name = "dpRentTimeTo"
		Me.dpRentTimeTo.ShowUpDown = True
		Me.dpRentTimeTo.Size = New System.Drawing.Size(95, 20)
		Me.dpRentTimeTo.TabIndex = 74
		Me.dpRentTimeTo.Visible = False
		'
		'dpRentTimeFrom
		'
		Me.dpRentTimeFrom.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dpRentTimeFrom.Location = New System.Drawing.Point(381, 251)
		Me.dpRentTimeFrom.Name = "dpRentTimeFrom"
		Me.dpRentTimeFrom.ShowUpDown = True
		Me.dpRentTimeFrom.Size = New System.Drawing.Size(95, 20)
		Me.dpRentTimeFrom.TabIndex = 73
		Me.dpRentTimeFrom.Visible = False
		'
		'dpRentDateTo
		'
		Me.dpRentDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.dpRentDateTo.Location = New System.Drawing.Point(131, 273)
		Me.dpRentDateTo.Name = "dpRentDateTo"
		Me.dpRentDateTo.ShowUpDown = True
		Me.dpRentDateTo.Size = New System.Drawing.Size(95, 20)
		Me.dpRentDateTo.TabIndex = 72
		Me.dpRentDateTo.Visible = False
		'
		'dpRentDateFrom
		'
		Me.dpRentDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.dpRentDateFrom.Location = New System.Drawing.Point(131, 247)
		Me.dpRentDateFrom.Name = "dpRentDateFrom"
		Me.dpRentDateFrom.ShowUpDown = True
		Me.dpRentDateFrom.Size = New System.Drawing.Size(95, 20)
		Me.dpRentDateFrom.TabIndex = 71
		Me.dpRentDateFrom.Visible = False
		'
		'Label105
		'
		Me.Label105.ForeColor = System.Drawing.Color.Black
		Me.Label105.Location = New System.Drawing.Point(9, 213)
		Me.Label105.Name = "Label105"
		Me.Label105.Size = New System.Drawing.Size(119, 33)
		Me.Label105.TabIndex = 70
		Me.Label105.Text = "Location Lessor Contact:"
		Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLocationLessorContact
		'
		Me.txtLocationLessorContact.Location = New System.Drawing.Point(131, 219)
		Me.txtLocationLessorContact.MaxLength = 100
		Me.txtLocationLessorContact.Name = "txtLocationLessorContact"
		Me.txtLocationLessorContact.Size = New System.Drawing.Size(217, 20)
		Me.txtLocationLessorContact.TabIndex = 69
		'
		'Label104
		'
		Me.Label104.ForeColor = System.Drawing.Color.Black
		Me.Label104.Location = New System.Drawing.Point(6, 188)
		Me.Label104.Name = "Label104"
		Me.Label104.Size = New System.Drawing.Size(119, 19)
		Me.Label104.TabIndex = 68
		Me.Label104.Text = "Location Lessor Phone:"
		Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label103
		'
		Me.Label103.ForeColor = System.Drawing.Color.Black
		Me.Label103.Location = New System.Drawing.Point(6, 162)
		Me.Label103.Name = "Label103"
		Me.Label103.Size = New System.Drawing.Size(119, 19)
		Me.Label103.TabIndex = 67
		Me.Label103.Text = "Location Lessor Mail:"
		Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLocationLessorPhone
		'
		Me.txtLocationLessorPhone.Location = New System.Drawing.Point(131, 187)
		Me.txtLocationLessorPhone.MaxLength = 100
		Me.txtLocationLessorPhone.Name = "txtLocationLessorPhone"
		Me.txtLocationLessorPhone.Size = New System.Drawing.Size(217, 20)
		Me.txtLocationLessorPhone.TabIndex = 66
		'
		'txtLocationLessorMail
		'
		Me.txtLocationLessorMail.Location = New System.Drawing.Point(131, 161)
		Me.txtLocationLessorMail.MaxLength = 100
		Me.txtLocationLessorMail.Name = "txtLocationLessorMail"
		Me.txtLocationLessorMail.Size = New System.Drawing.Size(190, 20)
		Me.txtLocationLessorMail.TabIndex = 65
		'
		'Label102
		'
		Me.Label102.ForeColor = System.Drawing.Color.Black
		Me.Label102.Location = New System.Drawing.Point(6, 136)
		Me.Label102.Name = "Label102"
		Me.Label102.Size = New System.Drawing.Size(119, 19)
		Me.Label102.TabIndex = 64
		Me.Label102.Text = "Location Lessor:"
		Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLocationLessor
		'
		Me.txtLocationLessor.Location = New System.Drawing.Point(131, 135)
		Me.txtLocationLessor.MaxLength = 100
		Me.txtLocationLessor.Name = "txtLocationLessor"
		Me.txtLocationLessor.Size = New System.Drawing.Size(217, 20)
		Me.txtLocationLessor.TabIndex = 63
		'
		'Label101
		'
		Me.Label101.ForeColor = System.Drawing.Color.Black
		Me.Label101.Location = New System.Drawing.Point(6, 307)
		Me.Label101.Name = "Label101"
		Me.Label101.Size = New System.Drawing.Size(119, 19)
		Me.Label101.TabIndex = 62
		Me.Label101.Text = "Rent Cost Total:"
		Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLocationCost
		'
		Me.txtLocationCost.Location = New System.Drawing.Point(131, 307)
		Me.txtLocationCost.Name = "txtLocationCost"
		Me.txtLocationCost.Size = New System.Drawing.Size(95, 20)
		Me.txtLocationCost.TabIndex = 61
		Me.txtLocationCost.Text = "0"
		Me.txtLocationCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label100
		'
		Me.Label100.ForeColor = System.Drawing.Color.Black
		Me.Label100.Location = New System.Drawing.Point(6, 347)
		Me.Label100.Name = "Label100"
		Me.Label100.Size = New System.Drawing.Size(122, 19)
		Me.Label100.TabIndex = 57
		Me.Label100.Text = "Location Note:"
		Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLocationNote
		'
		Me.txtLocationNote.Location = New System.Drawing.Point(131, 347)
		Me.txtLocationNote.Multiline = True
		Me.txtLocationNote.Name = "txtLocationNote"
		Me.txtLocationNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtLocationNote.Size = New System.Drawing.Size(345, 141)
		Me.txtLocationNote.TabIndex = 56
		'
		'Label98
		'
		Me.Label98.ForeColor = System.Drawing.Color.Black
		Me.Label98.Location = New System.Drawing.Point(232, 279)
		Me.Label98.Name = "Label98"
		Me.Label98.Size = New System.Drawing.Size(143, 19)
		Me.Label98.TabIndex = 55
		Me.Label98.Text = "Rent Time To:"
		Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRentTimeTo
		'
		Me.txtRentTimeTo.Location = New System.Drawing.Point(381, 278)
		Me.txtRentTimeTo.Name = "txtRentTimeTo"
		Me.txtRentTimeTo.Size = New System.Drawing.Size(95, 20)
		Me.txtRentTimeTo.TabIndex = 54
		Me.txtRentTimeTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label99
		'
		Me.Label99.ForeColor = System.Drawing.Color.Black
		Me.Label99.Location = New System.Drawing.Point(232, 252)
		Me.Label99.Name = "Label99"
		Me.Label99.Size = New System.Drawing.Size(143, 19)
		Me.Label99.TabIndex = 53
		Me.Label99.Text = "Rent Time From:"
		Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRentTimeFrom
		'
		Me.txtRentTimeFrom.Location = New System.Drawing.Point(381, 250)
		Me.txtRentTimeFrom.Name = "txtRentTimeFrom"
		Me.txtRentTimeFrom.Size = New System.Drawing.Size(95, 20)
		Me.txtRentTimeFrom.TabIndex = 52
		Me.txtRentTimeFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label97
		'
		Me.Label97.ForeColor = System.Drawing.Color.Black
		Me.Label97.Location = New System.Drawing.Point(6, 273)
		Me.Label97.Name = "Label97"
		Me.Label97.Size = New System.Drawing.Size(122, 19)
		Me.Label97.TabIndex = 51
		Me.Label97.Text = "Rent Date To:"
		Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRentDateTo
		'
		Me.txtRentDateTo.Location = New System.Drawing.Point(131, 272)
		Me.txtRentDateTo.Name = "txtRentDateTo"
		Me.txtRentDateTo.Size = New System.Drawing.Size(95, 20)
		Me.txtRentDateTo.TabIndex = 50
		Me.txtRentDateTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label96
		'
		Me.Label96.ForeColor = System.Drawing.Color.Black
		Me.Label96.Location = New System.Drawing.Point(6, 246)
		Me.Label96.Name = "Label96"
		Me.Label96.Size = New System.Drawing.Size(119, 19)
		Me.Label96.TabIndex = 49
		Me.Label96.Text = "Rent Date From:"
		Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtRentDateFrom
		'
		Me.txtRentDateFrom.Location = New System.Drawing.Point(131, 246)
		Me.txtRentDateFrom.Name = "txtRentDateFrom"
		Me.txtRentDateFrom.Size = New System.Drawing.Size(95, 20)
		Me.txtRentDateFrom.TabIndex = 48
		Me.txtRentDateFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtLocationAddress
		'
		Me.txtLocationAddress.Location = New System.Drawing.Point(131, 52)
		Me.txtLocationAddress.Multiline = True
		Me.txtLocationAddress.Name = "txtLocationAddress"
		Me.txtLocationAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtLocationAddress.Size = New System.Drawing.Size(217, 68)
		Me.txtLocationAddress.TabIndex = 47
		'
		'Label95
		'
		Me.Label95.ForeColor = System.Drawing.Color.Black
		Me.Label95.Location = New System.Drawing.Point(6, 52)
		Me.Label95.Name = "Label95"
		Me.Label95.Size = New System.Drawing.Size(122, 50)
		Me.Label95.TabIndex = 46
		Me.Label95.Text = "Location Address:"
		Me.Label95.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label94
		'
		Me.Label94.ForeColor = System.Drawing.Color.Black
		Me.Label94.Location = New System.Drawing.Point(6, 26)
		Me.Label94.Name = "Label94"
		Me.Label94.Size = New System.Drawing.Size(119, 19)
		Me.Label94.TabIndex = 44
		Me.Label94.Text = "Location Name:"
		Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLocationName
		'
		Me.txtLocationName.Location = New System.Drawing.Point(131, 26)
		Me.txtLocationName.MaxLength = 100
		Me.txtLocationName.Name = "txtLocationName"
		Me.txtLocationName.Size = New System.Drawing.Size(217, 20)
		Me.txtLocationName.TabIndex = 0
		'
		'TabPage7
		'
		Me.TabPage7.BackColor = System.Drawing.Color.AliceBlue
		Me.TabPage7.Controls.Add(Me.Frame13)
		Me.TabPage7.Location = New System.Drawing.Point(4, 58)
		Me.TabPage7.Name = "TabPage7"
		Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage7.Size = New System.Drawing.Size(525, 587)
		Me.TabPage7.TabIndex = 6
		Me.TabPage7.Text = "Audio-Visual"
		'
		'Frame13
		'
		Me.Frame13.Controls.Add(Me.Label118)
		Me.Frame13.Controls.Add(Me.txtAudioVisualSumCost)
		Me.Frame13.Controls.Add(Me.Label106)
		Me.Frame13.Controls.Add(Me.GroupBox25)
		Me.Frame13.Controls.Add(Me.ListAudioVisual_1)
		Me.Frame13.Controls.Add(Me.ListAudioVisual)
		Me.Frame13.ForeColor = System.Drawing.Color.Red
		Me.Frame13.Location = New System.Drawing.Point(16, 18)
		Me.Frame13.Name = "Frame13"
		Me.Frame13.Size = New System.Drawing.Size(503, 555)
		Me.Frame13.TabIndex = 1
		Me.Frame13.TabStop = False
		Me.Frame13.Text = "Audo-Visuals:"
		'
		'Label118
		'
		Me.Label118.ForeColor = System.Drawing.Color.Black
		Me.Label118.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label118.Location = New System.Drawing.Point(187, 526)
		Me.Label118.Name = "Label118"
		Me.Label118.Size = New System.Drawing.Size(186, 18)
		Me.Label118.TabIndex = 44
		Me.Label118.Text = "Sum Audio Visual Cost:"
		Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtAudioVisualSumCost
		'
		Me.txtAudioVisualSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAudioVisualSumCost.Location = New System.Drawing.Point(379, 524)
		Me.txtAudioVisualSumCost.Name = "txtAudioVisualSumCost"
		Me.txtAudioVisualSumCost.Size = New System.Drawing.Size(118, 20)
		Me.txtAudioVisualSumCost.TabIndex = 43
		Me.txtAudioVisualSumCost.Text = "0"
		Me.txtAudioVisualSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label106
		'
		Me.Label106.ForeColor = System.Drawing.Color.Black
		Me.Label106.Location = New System.Drawing.Point(13, 19)
		Me.Label106.Name = "Label106"
		Me.Label106.Size = New System.Drawing.Size(151, 30)
		Me.Label106.TabIndex = 40
		Me.Label106.Text = "Audio Visuals"
		Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox25
		'
		Me.GroupBox25.Controls.Add(Me.cmdAudioVisualMail)
		Me.GroupBox25.Controls.Add(Me.cmdAudioVisualDelete)
		Me.GroupBox25.Controls.Add(Me.cmdAudioVisualNew)
		Me.GroupBox25.Controls.Add(Me.Label107)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualNote)
		Me.GroupBox25.Controls.Add(Me.Label108)
		Me.GroupBox25.Controls.Add(Me.Label109)
		Me.GroupBox25.Controls.Add(Me.dpAudioVisualTime)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualTime)
		Me.GroupBox25.Controls.Add(Me.dpAudioVisualDate)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualDate)
		Me.GroupBox25.Controls.Add(Me.Label110)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualContact)
		Me.GroupBox25.Controls.Add(Me.Label111)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualPhone)
		Me.GroupBox25.Controls.Add(Me.Label112)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualSupplierMail)
		Me.GroupBox25.Controls.Add(Me.Label113)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualSupplier)
		Me.GroupBox25.Controls.Add(Me.cmdCalcAudioVisual)
		Me.GroupBox25.Controls.Add(Me.Label114)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualCostTot)
		Me.GroupBox25.Controls.Add(Me.Label115)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualCost)
		Me.GroupBox25.Controls.Add(Me.Label116)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualQuantity)
		Me.GroupBox25.Controls.Add(Me.Label117)
		Me.GroupBox25.Controls.Add(Me.txtAudioVisualName)
		Me.GroupBox25.Location = New System.Drawing.Point(186, 19)
		Me.GroupBox25.Name = "GroupBox25"
		Me.GroupBox25.Size = New System.Drawing.Size(311, 494)
		Me.GroupBox25.TabIndex = 2
		Me.GroupBox25.TabStop = False
		'
		'cmdAudioVisualMail
		'
		Me.cmdAudioVisualMail.ForeColor = System.Drawing.Color.Black
		Me.cmdAudioVisualMail.Image = CType(resources.GetObject("cmdAudioVisualMail.Image"), System.Drawing.Image)
		Me.cmdAudioVisualMail.Location = New System.Drawing.Point(279, 155)
		Me.cmdAudioVisualMail.Name = "cmdAudioVisualMail"
		Me.cmdAudioVisualMail.Size = New System.Drawing.Size(28, 22)
		Me.cmdAudioVisualMail.TabIndex = 102
		Me.ToolTip1.SetToolTip(Me.cmdAudioVisualMail, "Send Mail to AV shop")
		Me.cmdAudioVisualMail.UseVisualStyleBackColor = True
		'
		'cmdAudioVisualDelete
		'
		Me.cmdAudioVisualDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdAudioVisualDelete.Image = CType(resources.GetObject("cmdAudioVisualDelete.Image"), System.Drawing.Image)
		Me.cmdAudioVisualDelete.Location = New System.Drawing.Point(45, 463)
		Me.cmdAudioVisualDelete.Name = "cmdAudioVisualDelete"
		Me.cmdAudioVisualDelete.Size = New System.Drawing.Size(28, 25)
		Me.cmdAudioVisualDelete.TabIndex = 100
		Me.ToolTip1.SetToolTip(Me.cmdAudioVisualDelete, "Delete marked Audio-Visual record")
		Me.cmdAudioVisualDelete.UseVisualStyleBackColor = True
		'
		'cmdAudioVisualNew
		'
		Me.cmdAudioVisualNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdAudioVisualNew.Image = CType(resources.GetObject("cmdAudioVisualNew.Image"), System.Drawing.Image)
		Me.cmdAudioVisualNew.Location = New System.Drawing.Point(11, 462)
		Me.cmdAudioVisualNew.Name = "cmdAudioVisualNew"
		Me.cmdAudioVisualNew.Size = New System.Drawing.Size(28, 26)
		Me.cmdAudioVisualNew.TabIndex = 99
		Me.ToolTip1.SetToolTip(Me.cmdAudioVisualNew, "Make a new Audio-Visual record")
		Me.cmdAudioVisualNew.UseVisualStyleBackColor = True
		'
		'Label107
		'
		Me.Label107.ForeColor = System.Drawing.Color.Black
		Me.Label107.Location = New System.Drawing.Point(14, 322)
		Me.Label107.Name = "Label107"
		Me.Label107.Size = New System.Drawing.Size(73, 43)
		Me.Label107.TabIndex = 98
		Me.Label107.Text = "Note:"
		Me.Label107.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualNote
		'
		Me.txtAudioVisualNote.Location = New System.Drawing.Point(93, 322)
		Me.txtAudioVisualNote.MaxLength = 100
		Me.txtAudioVisualNote.Multiline = True
		Me.txtAudioVisualNote.Name = "txtAudioVisualNote"
		Me.txtAudioVisualNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtAudioVisualNote.Size = New System.Drawing.Size(204, 133)
		Me.txtAudioVisualNote.TabIndex = 97
		'
		'Label108
		'
		Me.Label108.ForeColor = System.Drawing.Color.Black
		Me.Label108.Location = New System.Drawing.Point(14, 287)
		Me.Label108.Name = "Label108"
		Me.Label108.Size = New System.Drawing.Size(73, 43)
		Me.Label108.TabIndex = 96
		Me.Label108.Text = "To be supplied time:"
		Me.Label108.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label109
		'
		Me.Label109.ForeColor = System.Drawing.Color.Black
		Me.Label109.Location = New System.Drawing.Point(16, 257)
		Me.Label109.Name = "Label109"
		Me.Label109.Size = New System.Drawing.Size(73, 43)
		Me.Label109.TabIndex = 95
		Me.Label109.Text = "To be supplied date:"
		Me.Label109.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'dpAudioVisualTime
		'
		Me.dpAudioVisualTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dpAudioVisualTime.Location = New System.Drawing.Point(95, 296)
		Me.dpAudioVisualTime.Name = "dpAudioVisualTime"
		Me.dpAudioVisualTime.ShowUpDown = True
		Me.dpAudioVisualTime.Size = New System.Drawing.Size(77, 20)
		Me.dpAudioVisualTime.TabIndex = 94
		Me.dpAudioVisualTime.Visible = False
		'
		'txtAudioVisualTime
		'
		Me.txtAudioVisualTime.Location = New System.Drawing.Point(93, 296)
		Me.txtAudioVisualTime.Name = "txtAudioVisualTime"
		Me.txtAudioVisualTime.Size = New System.Drawing.Size(77, 20)
		Me.txtAudioVisualTime.TabIndex = 93
		Me.txtAudioVisualTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'dpAudioVisualDate
		'
		Me.dpAudioVisualDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.dpAudioVisualDate.Location = New System.Drawing.Point(95, 262)
		Me.dpAudioVisualDate.Name = "dpAudioVisualDate"
		Me.dpAudioVisualDate.ShowUpDown = True
		Me.dpAudioVisualDate.Size = New System.Drawing.Size(77, 20)
		Me.dpAudioVisualDate.TabIndex = 92
		Me.dpAudioVisualDate.Visible = False
		'
		'txtAudioVisualDate
		'
		Me.txtAudioVisualDate.Location = New System.Drawing.Point(95, 262)
		Me.txtAudioVisualDate.Name = "txtAudioVisualDate"
		Me.txtAudioVisualDate.Size = New System.Drawing.Size(77, 20)
		Me.txtAudioVisualDate.TabIndex = 91
		Me.txtAudioVisualDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label110
		'
		Me.Label110.ForeColor = System.Drawing.Color.Black
		Me.Label110.Location = New System.Drawing.Point(14, 221)
		Me.Label110.Name = "Label110"
		Me.Label110.Size = New System.Drawing.Size(73, 36)
		Me.Label110.TabIndex = 90
		Me.Label110.Text = "Supplier contact:"
		Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtAudioVisualContact
		'
		Me.txtAudioVisualContact.Location = New System.Drawing.Point(95, 230)
		Me.txtAudioVisualContact.MaxLength = 100
		Me.txtAudioVisualContact.Name = "txtAudioVisualContact"
		Me.txtAudioVisualContact.Size = New System.Drawing.Size(210, 20)
		Me.txtAudioVisualContact.TabIndex = 89
		'
		'Label111
		'
		Me.Label111.ForeColor = System.Drawing.Color.Black
		Me.Label111.Location = New System.Drawing.Point(14, 182)
		Me.Label111.Name = "Label111"
		Me.Label111.Size = New System.Drawing.Size(73, 36)
		Me.Label111.TabIndex = 88
		Me.Label111.Text = "Supplier phone:"
		Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtAudioVisualPhone
		'
		Me.txtAudioVisualPhone.Location = New System.Drawing.Point(93, 185)
		Me.txtAudioVisualPhone.MaxLength = 100
		Me.txtAudioVisualPhone.Name = "txtAudioVisualPhone"
		Me.txtAudioVisualPhone.Size = New System.Drawing.Size(212, 20)
		Me.txtAudioVisualPhone.TabIndex = 87
		'
		'Label112
		'
		Me.Label112.ForeColor = System.Drawing.Color.Black
		Me.Label112.Location = New System.Drawing.Point(14, 155)
		Me.Label112.Name = "Label112"
		Me.Label112.Size = New System.Drawing.Size(73, 27)
		Me.Label112.TabIndex = 86
		Me.Label112.Text = "Supplier mail:"
		Me.Label112.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualSupplierMail
		'
		Me.txtAudioVisualSupplierMail.Location = New System.Drawing.Point(93, 155)
		Me.txtAudioVisualSupplierMail.MaxLength = 100
		Me.txtAudioVisualSupplierMail.Name = "txtAudioVisualSupplierMail"
		Me.txtAudioVisualSupplierMail.Size = New System.Drawing.Size(184, 20)
		Me.txtAudioVisualSupplierMail.TabIndex = 85
		'
		'Label113
		'
		Me.Label113.ForeColor = System.Drawing.Color.Black
		Me.Label113.Location = New System.Drawing.Point(14, 129)
		Me.Label113.Name = "Label113"
		Me.Label113.Size = New System.Drawing.Size(73, 36)
		Me.Label113.TabIndex = 84
		Me.Label113.Text = "Supplier:"
		Me.Label113.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualSupplier
		'
		Me.txtAudioVisualSupplier.Location = New System.Drawing.Point(93, 129)
		Me.txtAudioVisualSupplier.MaxLength = 100
		Me.txtAudioVisualSupplier.Name = "txtAudioVisualSupplier"
		Me.txtAudioVisualSupplier.Size = New System.Drawing.Size(212, 20)
		Me.txtAudioVisualSupplier.TabIndex = 83
		'
		'cmdCalcAudioVisual
		'
		Me.cmdCalcAudioVisual.Image = CType(resources.GetObject("cmdCalcAudioVisual.Image"), System.Drawing.Image)
		Me.cmdCalcAudioVisual.Location = New System.Drawing.Point(178, 83)
		Me.cmdCalcAudioVisual.Name = "cmdCalcAudioVisual"
		Me.cmdCalcAudioVisual.Size = New System.Drawing.Size(30, 40)
		Me.cmdCalcAudioVisual.TabIndex = 82
		Me.ToolTip1.SetToolTip(Me.cmdCalcAudioVisual, "Calculate sum cost")
		Me.cmdCalcAudioVisual.UseVisualStyleBackColor = True
		'
		'Label114
		'
		Me.Label114.ForeColor = System.Drawing.Color.Black
		Me.Label114.Location = New System.Drawing.Point(14, 101)
		Me.Label114.Name = "Label114"
		Me.Label114.Size = New System.Drawing.Size(73, 36)
		Me.Label114.TabIndex = 81
		Me.Label114.Text = "Sum Price:"
		Me.Label114.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualCostTot
		'
		Me.txtAudioVisualCostTot.Location = New System.Drawing.Point(93, 103)
		Me.txtAudioVisualCostTot.Name = "txtAudioVisualCostTot"
		Me.txtAudioVisualCostTot.Size = New System.Drawing.Size(79, 20)
		Me.txtAudioVisualCostTot.TabIndex = 80
		Me.txtAudioVisualCostTot.Text = "0"
		Me.txtAudioVisualCostTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label115
		'
		Me.Label115.ForeColor = System.Drawing.Color.Black
		Me.Label115.Location = New System.Drawing.Point(14, 67)
		Me.Label115.Name = "Label115"
		Me.Label115.Size = New System.Drawing.Size(73, 36)
		Me.Label115.TabIndex = 79
		Me.Label115.Text = "Price A Piece:"
		Me.Label115.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualCost
		'
		Me.txtAudioVisualCost.Location = New System.Drawing.Point(93, 67)
		Me.txtAudioVisualCost.Name = "txtAudioVisualCost"
		Me.txtAudioVisualCost.Size = New System.Drawing.Size(79, 20)
		Me.txtAudioVisualCost.TabIndex = 78
		Me.txtAudioVisualCost.Text = "0"
		Me.txtAudioVisualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label116
		'
		Me.Label116.ForeColor = System.Drawing.Color.Black
		Me.Label116.Location = New System.Drawing.Point(6, 39)
		Me.Label116.Name = "Label116"
		Me.Label116.Size = New System.Drawing.Size(81, 36)
		Me.Label116.TabIndex = 77
		Me.Label116.Text = "Quantity:"
		Me.Label116.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualQuantity
		'
		Me.txtAudioVisualQuantity.Location = New System.Drawing.Point(93, 39)
		Me.txtAudioVisualQuantity.Name = "txtAudioVisualQuantity"
		Me.txtAudioVisualQuantity.Size = New System.Drawing.Size(79, 20)
		Me.txtAudioVisualQuantity.TabIndex = 76
		Me.txtAudioVisualQuantity.Text = "0"
		Me.txtAudioVisualQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label117
		'
		Me.Label117.ForeColor = System.Drawing.Color.Black
		Me.Label117.Location = New System.Drawing.Point(14, 9)
		Me.Label117.Name = "Label117"
		Me.Label117.Size = New System.Drawing.Size(73, 36)
		Me.Label117.TabIndex = 75
		Me.Label117.Text = "Name:"
		Me.Label117.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtAudioVisualName
		'
		Me.txtAudioVisualName.Location = New System.Drawing.Point(93, 12)
		Me.txtAudioVisualName.MaxLength = 100
		Me.txtAudioVisualName.Name = "txtAudioVisualName"
		Me.txtAudioVisualName.Size = New System.Drawing.Size(204, 20)
		Me.txtAudioVisualName.TabIndex = 74
		'
		'ListAudioVisual_1
		'
		Me.ListAudioVisual_1.FormattingEnabled = True
		Me.ListAudioVisual_1.Location = New System.Drawing.Point(113, 66)
		Me.ListAudioVisual_1.Name = "ListAudioVisual_1"
		Me.ListAudioVisual_1.Size = New System.Drawing.Size(51, 472)
		Me.ListAudioVisual_1.TabIndex = 1
		Me.ListAudioVisual_1.Visible = False
		'
		'ListAudioVisual
		'
		Me.ListAudioVisual.FormattingEnabled = True
		Me.ListAudioVisual.HorizontalScrollbar = True
		Me.ListAudioVisual.Location = New System.Drawing.Point(16, 53)
		Me.ListAudioVisual.Name = "ListAudioVisual"
		Me.ListAudioVisual.Size = New System.Drawing.Size(148, 485)
		Me.ListAudioVisual.TabIndex = 0
		'
		'TabPage8
		'
		Me.TabPage8.BackColor = System.Drawing.Color.AliceBlue
		Me.TabPage8.Controls.Add(Me.Frame17)
		Me.TabPage8.Location = New System.Drawing.Point(4, 58)
		Me.TabPage8.Name = "TabPage8"
		Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage8.Size = New System.Drawing.Size(525, 587)
		Me.TabPage8.TabIndex = 7
		Me.TabPage8.Text = "Lodging"
		'
		'Frame17
		'
		Me.Frame17.Controls.Add(Me.Label127)
		Me.Frame17.Controls.Add(Me.txtLodgingSumCost)
		Me.Frame17.Controls.Add(Me.GroupBox27)
		Me.Frame17.Controls.Add(Me.ListLodging_1)
		Me.Frame17.Controls.Add(Me.ListLodging)
		Me.Frame17.Controls.Add(Me.Label119)
		Me.Frame17.ForeColor = System.Drawing.Color.Red
		Me.Frame17.Location = New System.Drawing.Point(18, 6)
		Me.Frame17.Name = "Frame17"
		Me.Frame17.Size = New System.Drawing.Size(491, 566)
		Me.Frame17.TabIndex = 1
		Me.Frame17.TabStop = False
		Me.Frame17.Text = "Lodging:"
		'
		'Label127
		'
		Me.Label127.ForeColor = System.Drawing.Color.Black
		Me.Label127.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label127.Location = New System.Drawing.Point(170, 541)
		Me.Label127.Name = "Label127"
		Me.Label127.Size = New System.Drawing.Size(186, 18)
		Me.Label127.TabIndex = 46
		Me.Label127.Text = "Sum Lodging Cost:"
		Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtLodgingSumCost
		'
		Me.txtLodgingSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLodgingSumCost.Location = New System.Drawing.Point(362, 538)
		Me.txtLodgingSumCost.Name = "txtLodgingSumCost"
		Me.txtLodgingSumCost.Size = New System.Drawing.Size(118, 20)
		Me.txtLodgingSumCost.TabIndex = 45
		Me.txtLodgingSumCost.Text = "0"
		Me.txtLodgingSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'GroupBox27
		'
		Me.GroupBox27.Controls.Add(Me.dpLodgingToDate)
		Me.GroupBox27.Controls.Add(Me.dpLodgingFromDate)
		Me.GroupBox27.Controls.Add(Me.txtLodgingToDate)
		Me.GroupBox27.Controls.Add(Me.Label253)
		Me.GroupBox27.Controls.Add(Me.txtLodgingFromDate)
		Me.GroupBox27.Controls.Add(Me.Label254)
		Me.GroupBox27.Controls.Add(Me.Label131)
		Me.GroupBox27.Controls.Add(Me.txtLodgingNights)
		Me.GroupBox27.Controls.Add(Me.cmdLodgingMail)
		Me.GroupBox27.Controls.Add(Me.txtLodgingNote)
		Me.GroupBox27.Controls.Add(Me.cmdCalcLodging)
		Me.GroupBox27.Controls.Add(Me.Label129)
		Me.GroupBox27.Controls.Add(Me.txtLodgingPriceTot)
		Me.GroupBox27.Controls.Add(Me.Label128)
		Me.GroupBox27.Controls.Add(Me.txtLodgingPrice)
		Me.GroupBox27.Controls.Add(Me.cmdLodgingDelete)
		Me.GroupBox27.Controls.Add(Me.cmdLodgingNew)
		Me.GroupBox27.Controls.Add(Me.txtLodgingWho)
		Me.GroupBox27.Controls.Add(Me.Label125)
		Me.GroupBox27.Controls.Add(Me.txtLodgingNumber)
		Me.GroupBox27.Controls.Add(Me.Label124)
		Me.GroupBox27.Controls.Add(Me.txtLodgingContact)
		Me.GroupBox27.Controls.Add(Me.Label123)
		Me.GroupBox27.Controls.Add(Me.txtLodgingPhone)
		Me.GroupBox27.Controls.Add(Me.txtLodgingMail)
		Me.GroupBox27.Controls.Add(Me.Label121)
		Me.GroupBox27.Controls.Add(Me.txtLodgingAddress)
		Me.GroupBox27.Controls.Add(Me.Label120)
		Me.GroupBox27.Controls.Add(Me.txtLodgingName)
		Me.GroupBox27.Controls.Add(Me.Label122)
		Me.GroupBox27.Controls.Add(Me.Label130)
		Me.GroupBox27.Controls.Add(Me.Label126)
		Me.GroupBox27.Location = New System.Drawing.Point(169, 10)
		Me.GroupBox27.Name = "GroupBox27"
		Me.GroupBox27.Size = New System.Drawing.Size(311, 522)
		Me.GroupBox27.TabIndex = 2
		Me.GroupBox27.TabStop = False
		'
		'dpLodgingToDate
		'
		Me.dpLodgingToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.dpLodgingToDate.Location = New System.Drawing.Point(208, 353)
		Me.dpLodgingToDate.Name = "dpLodgingToDate"
		Me.dpLodgingToDate.ShowUpDown = True
		Me.dpLodgingToDate.Size = New System.Drawing.Size(89, 20)
		Me.dpLodgingToDate.TabIndex = 120
		Me.dpLodgingToDate.Visible = False
		'
		'dpLodgingFromDate
		'
		Me.dpLodgingFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.dpLodgingFromDate.Location = New System.Drawing.Point(16, 353)
		Me.dpLodgingFromDate.Name = "dpLodgingFromDate"
		Me.dpLodgingFromDate.ShowUpDown = True
		Me.dpLodgingFromDate.Size = New System.Drawing.Size(87, 20)
		Me.dpLodgingFromDate.TabIndex = 119
		Me.dpLodgingFromDate.Visible = False
		'
		'txtLodgingToDate
		'
		Me.txtLodgingToDate.Location = New System.Drawing.Point(208, 353)
		Me.txtLodgingToDate.MaxLength = 100
		Me.txtLodgingToDate.Name = "txtLodgingToDate"
		Me.txtLodgingToDate.Size = New System.Drawing.Size(89, 20)
		Me.txtLodgingToDate.TabIndex = 117
		Me.txtLodgingToDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label253
		'
		Me.Label253.ForeColor = System.Drawing.Color.Black
		Me.Label253.Location = New System.Drawing.Point(178, 334)
		Me.Label253.Name = "Label253"
		Me.Label253.Size = New System.Drawing.Size(122, 16)
		Me.Label253.TabIndex = 118
		Me.Label253.Text = "Lodging To Date:"
		Me.Label253.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtLodgingFromDate
		'
		Me.txtLodgingFromDate.Location = New System.Drawing.Point(16, 353)
		Me.txtLodgingFromDate.MaxLength = 100
		Me.txtLodgingFromDate.Name = "txtLodgingFromDate"
		Me.txtLodgingFromDate.Size = New System.Drawing.Size(89, 20)
		Me.txtLodgingFromDate.TabIndex = 115
		Me.txtLodgingFromDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label254
		'
		Me.Label254.ForeColor = System.Drawing.Color.Black
		Me.Label254.Location = New System.Drawing.Point(13, 334)
		Me.Label254.Name = "Label254"
		Me.Label254.Size = New System.Drawing.Size(122, 16)
		Me.Label254.TabIndex = 116
		Me.Label254.Text = "Lodging From Date:"
		'
		'Label131
		'
		Me.Label131.ForeColor = System.Drawing.Color.Black
		Me.Label131.Location = New System.Drawing.Point(175, 297)
		Me.Label131.Name = "Label131"
		Me.Label131.Size = New System.Drawing.Size(122, 16)
		Me.Label131.TabIndex = 114
		Me.Label131.Text = "No. Of Nights:"
		Me.Label131.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtLodgingNights
		'
		Me.txtLodgingNights.Location = New System.Drawing.Point(193, 314)
		Me.txtLodgingNights.Name = "txtLodgingNights"
		Me.txtLodgingNights.Size = New System.Drawing.Size(104, 20)
		Me.txtLodgingNights.TabIndex = 113
		Me.txtLodgingNights.Text = "0"
		Me.txtLodgingNights.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdLodgingMail
		'
		Me.cmdLodgingMail.ForeColor = System.Drawing.Color.Black
		Me.cmdLodgingMail.Image = CType(resources.GetObject("cmdLodgingMail.Image"), System.Drawing.Image)
		Me.cmdLodgingMail.Location = New System.Drawing.Point(277, 147)
		Me.cmdLodgingMail.Name = "cmdLodgingMail"
		Me.cmdLodgingMail.Size = New System.Drawing.Size(28, 22)
		Me.cmdLodgingMail.TabIndex = 112
		Me.ToolTip1.SetToolTip(Me.cmdLodgingMail, "Send Mail to Lodging Bureau")
		Me.cmdLodgingMail.UseVisualStyleBackColor = True
		'
		'txtLodgingNote
		'
		Me.txtLodgingNote.Location = New System.Drawing.Point(13, 452)
		Me.txtLodgingNote.Multiline = True
		Me.txtLodgingNote.Name = "txtLodgingNote"
		Me.txtLodgingNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtLodgingNote.Size = New System.Drawing.Size(284, 35)
		Me.txtLodgingNote.TabIndex = 110
		'
		'cmdCalcLodging
		'
		Me.cmdCalcLodging.Image = CType(resources.GetObject("cmdCalcLodging.Image"), System.Drawing.Image)
		Me.cmdCalcLodging.Location = New System.Drawing.Point(123, 294)
		Me.cmdCalcLodging.Name = "cmdCalcLodging"
		Me.cmdCalcLodging.Size = New System.Drawing.Size(30, 40)
		Me.cmdCalcLodging.TabIndex = 109
		Me.ToolTip1.SetToolTip(Me.cmdCalcLodging, "Calculate sum cost")
		Me.cmdCalcLodging.UseVisualStyleBackColor = True
		'
		'Label129
		'
		Me.Label129.ForeColor = System.Drawing.Color.Black
		Me.Label129.Location = New System.Drawing.Point(15, 297)
		Me.Label129.Name = "Label129"
		Me.Label129.Size = New System.Drawing.Size(122, 16)
		Me.Label129.TabIndex = 108
		Me.Label129.Text = "Sum Price Lodgings:"
		'
		'txtLodgingPriceTot
		'
		Me.txtLodgingPriceTot.Location = New System.Drawing.Point(15, 314)
		Me.txtLodgingPriceTot.Name = "txtLodgingPriceTot"
		Me.txtLodgingPriceTot.Size = New System.Drawing.Size(102, 20)
		Me.txtLodgingPriceTot.TabIndex = 107
		Me.txtLodgingPriceTot.Text = "0"
		Me.txtLodgingPriceTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label128
		'
		Me.Label128.ForeColor = System.Drawing.Color.Black
		Me.Label128.Location = New System.Drawing.Point(175, 257)
		Me.Label128.Name = "Label128"
		Me.Label128.Size = New System.Drawing.Size(122, 16)
		Me.Label128.TabIndex = 106
		Me.Label128.Text = "A Price:"
		Me.Label128.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtLodgingPrice
		'
		Me.txtLodgingPrice.Location = New System.Drawing.Point(193, 274)
		Me.txtLodgingPrice.Name = "txtLodgingPrice"
		Me.txtLodgingPrice.Size = New System.Drawing.Size(104, 20)
		Me.txtLodgingPrice.TabIndex = 105
		Me.txtLodgingPrice.Text = "0"
		Me.txtLodgingPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdLodgingDelete
		'
		Me.cmdLodgingDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdLodgingDelete.Image = CType(resources.GetObject("cmdLodgingDelete.Image"), System.Drawing.Image)
		Me.cmdLodgingDelete.Location = New System.Drawing.Point(49, 493)
		Me.cmdLodgingDelete.Name = "cmdLodgingDelete"
		Me.cmdLodgingDelete.Size = New System.Drawing.Size(28, 25)
		Me.cmdLodgingDelete.TabIndex = 103
		Me.ToolTip1.SetToolTip(Me.cmdLodgingDelete, "Delete marked Lodging record")
		Me.cmdLodgingDelete.UseVisualStyleBackColor = True
		'
		'cmdLodgingNew
		'
		Me.cmdLodgingNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdLodgingNew.Image = CType(resources.GetObject("cmdLodgingNew.Image"), System.Drawing.Image)
		Me.cmdLodgingNew.Location = New System.Drawing.Point(15, 492)
		Me.cmdLodgingNew.Name = "cmdLodgingNew"
		Me.cmdLodgingNew.Size = New System.Drawing.Size(28, 26)
		Me.cmdLodgingNew.TabIndex = 102
		Me.ToolTip1.SetToolTip(Me.cmdLodgingNew, "Make a new Lodging record")
		Me.cmdLodgingNew.UseVisualStyleBackColor = True
		'
		'txtLodgingWho
		'
		Me.txtLodgingWho.Location = New System.Drawing.Point(13, 390)
		Me.txtLodgingWho.Multiline = True
		Me.txtLodgingWho.Name = "txtLodgingWho"
		Me.txtLodgingWho.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtLodgingWho.Size = New System.Drawing.Size(284, 41)
		Me.txtLodgingWho.TabIndex = 12
		'
		'Label125
		'
		Me.Label125.ForeColor = System.Drawing.Color.Black
		Me.Label125.Location = New System.Drawing.Point(15, 257)
		Me.Label125.Name = "Label125"
		Me.Label125.Size = New System.Drawing.Size(172, 16)
		Me.Label125.TabIndex = 11
		Me.Label125.Text = "Number of Lodgings:"
		'
		'txtLodgingNumber
		'
		Me.txtLodgingNumber.Location = New System.Drawing.Point(15, 274)
		Me.txtLodgingNumber.Name = "txtLodgingNumber"
		Me.txtLodgingNumber.Size = New System.Drawing.Size(102, 20)
		Me.txtLodgingNumber.TabIndex = 10
		Me.txtLodgingNumber.Text = "0"
		Me.txtLodgingNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label124
		'
		Me.Label124.ForeColor = System.Drawing.Color.Black
		Me.Label124.Location = New System.Drawing.Point(15, 214)
		Me.Label124.Name = "Label124"
		Me.Label124.Size = New System.Drawing.Size(122, 16)
		Me.Label124.TabIndex = 9
		Me.Label124.Text = "Lodging Contact:"
		'
		'txtLodgingContact
		'
		Me.txtLodgingContact.Location = New System.Drawing.Point(16, 232)
		Me.txtLodgingContact.Name = "txtLodgingContact"
		Me.txtLodgingContact.Size = New System.Drawing.Size(185, 20)
		Me.txtLodgingContact.TabIndex = 8
		'
		'Label123
		'
		Me.Label123.ForeColor = System.Drawing.Color.Black
		Me.Label123.Location = New System.Drawing.Point(15, 172)
		Me.Label123.Name = "Label123"
		Me.Label123.Size = New System.Drawing.Size(122, 16)
		Me.Label123.TabIndex = 7
		Me.Label123.Text = "Lodging Phone:"
		'
		'txtLodgingPhone
		'
		Me.txtLodgingPhone.Location = New System.Drawing.Point(15, 190)
		Me.txtLodgingPhone.Name = "txtLodgingPhone"
		Me.txtLodgingPhone.Size = New System.Drawing.Size(186, 20)
		Me.txtLodgingPhone.TabIndex = 6
		'
		'txtLodgingMail
		'
		Me.txtLodgingMail.Location = New System.Drawing.Point(16, 149)
		Me.txtLodgingMail.Name = "txtLodgingMail"
		Me.txtLodgingMail.Size = New System.Drawing.Size(259, 20)
		Me.txtLodgingMail.TabIndex = 4
		'
		'Label121
		'
		Me.Label121.ForeColor = System.Drawing.Color.Black
		Me.Label121.Location = New System.Drawing.Point(18, 59)
		Me.Label121.Name = "Label121"
		Me.Label121.Size = New System.Drawing.Size(122, 16)
		Me.Label121.TabIndex = 3
		Me.Label121.Text = "Lodging Address:"
		'
		'txtLodgingAddress
		'
		Me.txtLodgingAddress.Location = New System.Drawing.Point(16, 78)
		Me.txtLodgingAddress.Multiline = True
		Me.txtLodgingAddress.Name = "txtLodgingAddress"
		Me.txtLodgingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtLodgingAddress.Size = New System.Drawing.Size(284, 49)
		Me.txtLodgingAddress.TabIndex = 2
		'
		'Label120
		'
		Me.Label120.ForeColor = System.Drawing.Color.Black
		Me.Label120.Location = New System.Drawing.Point(18, 16)
		Me.Label120.Name = "Label120"
		Me.Label120.Size = New System.Drawing.Size(122, 16)
		Me.Label120.TabIndex = 1
		Me.Label120.Text = "Lodging Name:"
		'
		'txtLodgingName
		'
		Me.txtLodgingName.Location = New System.Drawing.Point(16, 35)
		Me.txtLodgingName.Name = "txtLodgingName"
		Me.txtLodgingName.Size = New System.Drawing.Size(284, 20)
		Me.txtLodgingName.TabIndex = 0
		'
		'Label122
		'
		Me.Label122.ForeColor = System.Drawing.Color.Black
		Me.Label122.Location = New System.Drawing.Point(15, 130)
		Me.Label122.Name = "Label122"
		Me.Label122.Size = New System.Drawing.Size(122, 16)
		Me.Label122.TabIndex = 5
		Me.Label122.Text = "Lodging Email:"
		'
		'Label130
		'
		Me.Label130.ForeColor = System.Drawing.Color.Black
		Me.Label130.Location = New System.Drawing.Point(15, 433)
		Me.Label130.Name = "Label130"
		Me.Label130.Size = New System.Drawing.Size(122, 16)
		Me.Label130.TabIndex = 111
		Me.Label130.Text = "Notes"
		'
		'Label126
		'
		Me.Label126.ForeColor = System.Drawing.Color.Black
		Me.Label126.Location = New System.Drawing.Point(15, 373)
		Me.Label126.Name = "Label126"
		Me.Label126.Size = New System.Drawing.Size(122, 16)
		Me.Label126.TabIndex = 13
		Me.Label126.Text = "Lodging who ?:"
		'
		'ListLodging_1
		'
		Me.ListLodging_1.FormattingEnabled = True
		Me.ListLodging_1.Location = New System.Drawing.Point(98, 53)
		Me.ListLodging_1.Name = "ListLodging_1"
		Me.ListLodging_1.Size = New System.Drawing.Size(51, 433)
		Me.ListLodging_1.TabIndex = 1
		Me.ListLodging_1.Visible = False
		'
		'ListLodging
		'
		Me.ListLodging.FormattingEnabled = True
		Me.ListLodging.HorizontalScrollbar = True
		Me.ListLodging.Location = New System.Drawing.Point(10, 53)
		Me.ListLodging.Name = "ListLodging"
		Me.ListLodging.Size = New System.Drawing.Size(139, 498)
		Me.ListLodging.TabIndex = 0
		'
		'Label119
		'
		Me.Label119.ForeColor = System.Drawing.Color.Black
		Me.Label119.Location = New System.Drawing.Point(12, 21)
		Me.Label119.Name = "Label119"
		Me.Label119.Size = New System.Drawing.Size(137, 30)
		Me.Label119.TabIndex = 41
		Me.Label119.Text = "Stored Lodgings"
		Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabPage9
		'
		Me.TabPage9.BackColor = System.Drawing.Color.AliceBlue
		Me.TabPage9.Controls.Add(Me.Frame18)
		Me.TabPage9.Location = New System.Drawing.Point(4, 58)
		Me.TabPage9.Name = "TabPage9"
		Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage9.Size = New System.Drawing.Size(525, 587)
		Me.TabPage9.TabIndex = 8
		Me.TabPage9.Text = "Security"
		'
		'Frame18
		'
		Me.Frame18.BackColor = System.Drawing.Color.AliceBlue
		Me.Frame18.Controls.Add(Me.Label144)
		Me.Frame18.Controls.Add(Me.txtSecuritySumCost)
		Me.Frame18.Controls.Add(Me.GroupBox28)
		Me.Frame18.Controls.Add(Me.Label132)
		Me.Frame18.Controls.Add(Me.ListSecurity_1)
		Me.Frame18.Controls.Add(Me.ListSecurity)
		Me.Frame18.ForeColor = System.Drawing.Color.Red
		Me.Frame18.Location = New System.Drawing.Point(19, 20)
		Me.Frame18.Name = "Frame18"
		Me.Frame18.Size = New System.Drawing.Size(500, 549)
		Me.Frame18.TabIndex = 1
		Me.Frame18.TabStop = False
		Me.Frame18.Text = "Security:"
		'
		'Label144
		'
		Me.Label144.ForeColor = System.Drawing.Color.Black
		Me.Label144.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label144.Location = New System.Drawing.Point(214, 524)
		Me.Label144.Name = "Label144"
		Me.Label144.Size = New System.Drawing.Size(175, 18)
		Me.Label144.TabIndex = 48
		Me.Label144.Text = "Sum Security Cost:"
		Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtSecuritySumCost
		'
		Me.txtSecuritySumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSecuritySumCost.Location = New System.Drawing.Point(395, 522)
		Me.txtSecuritySumCost.Name = "txtSecuritySumCost"
		Me.txtSecuritySumCost.Size = New System.Drawing.Size(99, 20)
		Me.txtSecuritySumCost.TabIndex = 47
		Me.txtSecuritySumCost.Text = "0"
		Me.txtSecuritySumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'GroupBox28
		'
		Me.GroupBox28.Controls.Add(Me.cmdSecurityMail)
		Me.GroupBox28.Controls.Add(Me.dpSecurityToTime)
		Me.GroupBox28.Controls.Add(Me.dpSecurityFromTime)
		Me.GroupBox28.Controls.Add(Me.dpSecurityToDate)
		Me.GroupBox28.Controls.Add(Me.dpSecurityFromDate)
		Me.GroupBox28.Controls.Add(Me.cmdSecurityDelete)
		Me.GroupBox28.Controls.Add(Me.cmdSecurityNew)
		Me.GroupBox28.Controls.Add(Me.Label143)
		Me.GroupBox28.Controls.Add(Me.txtSecurityPrice)
		Me.GroupBox28.Controls.Add(Me.Label142)
		Me.GroupBox28.Controls.Add(Me.txtSecurityNotes)
		Me.GroupBox28.Controls.Add(Me.txtSecurityToTime)
		Me.GroupBox28.Controls.Add(Me.Label141)
		Me.GroupBox28.Controls.Add(Me.txtSecurityFromTime)
		Me.GroupBox28.Controls.Add(Me.txtSecurityToDate)
		Me.GroupBox28.Controls.Add(Me.Label139)
		Me.GroupBox28.Controls.Add(Me.txtSecurityFromDate)
		Me.GroupBox28.Controls.Add(Me.Label137)
		Me.GroupBox28.Controls.Add(Me.txtSecurityContact)
		Me.GroupBox28.Controls.Add(Me.Label136)
		Me.GroupBox28.Controls.Add(Me.txtSecurityPhone)
		Me.GroupBox28.Controls.Add(Me.Label135)
		Me.GroupBox28.Controls.Add(Me.txtSecurityMail)
		Me.GroupBox28.Controls.Add(Me.Label134)
		Me.GroupBox28.Controls.Add(Me.txtSecurityAddress)
		Me.GroupBox28.Controls.Add(Me.Label133)
		Me.GroupBox28.Controls.Add(Me.txtSecurityCompany)
		Me.GroupBox28.Controls.Add(Me.Label138)
		Me.GroupBox28.Controls.Add(Me.Label140)
	End Sub
End Class
