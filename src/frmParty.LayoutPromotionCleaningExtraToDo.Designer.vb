Partial Class frmParty
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))
        '
        'cmdPromotionDelete
        '
        Me.cmdPromotionDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdPromotionDelete.TabIndex = 125
        Me.ToolTip1.SetToolTip(Me.cmdPromotionDelete, "Delete marked Promotional record")
        Me.cmdPromotionDelete.UseVisualStyleBackColor = True
        '
        'cmdPromotionNew
        '
        Me.cmdPromotionNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPromotionNew.Image = CType(resources.GetObject("cmdPromotionNew.Image"), System.Drawing.Image)
        Me.cmdPromotionNew.Location = New System.Drawing.Point(13, 428)
        Me.cmdPromotionNew.Name = "cmdPromotionNew"
        Me.cmdPromotionNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdPromotionNew.TabIndex = 124
        Me.ToolTip1.SetToolTip(Me.cmdPromotionNew, "Make a new Promotional record")
        Me.cmdPromotionNew.UseVisualStyleBackColor = True
        '
        'dpPromotionalToTime
        '
        Me.dpPromotionalToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpPromotionalToTime.Location = New System.Drawing.Point(203, 393)
        Me.dpPromotionalToTime.Name = "dpPromotionalToTime"
        Me.dpPromotionalToTime.ShowUpDown = True
        Me.dpPromotionalToTime.Size = New System.Drawing.Size(89, 20)
        Me.dpPromotionalToTime.TabIndex = 123
        Me.dpPromotionalToTime.Visible = False
        '
        'dpPromotionalFromTime
        '
        Me.dpPromotionalFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpPromotionalFromTime.Location = New System.Drawing.Point(17, 393)
        Me.dpPromotionalFromTime.Name = "dpPromotionalFromTime"
        Me.dpPromotionalFromTime.ShowUpDown = True
        Me.dpPromotionalFromTime.Size = New System.Drawing.Size(87, 20)
        Me.dpPromotionalFromTime.TabIndex = 122
        Me.dpPromotionalFromTime.Visible = False
        '
        'dpPromotionalToDate
        '
        Me.dpPromotionalToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpPromotionalToDate.Location = New System.Drawing.Point(203, 347)
        Me.dpPromotionalToDate.Name = "dpPromotionalToDate"
        Me.dpPromotionalToDate.ShowUpDown = True
        Me.dpPromotionalToDate.Size = New System.Drawing.Size(89, 20)
        Me.dpPromotionalToDate.TabIndex = 121
        Me.dpPromotionalToDate.Visible = False
        '
        'dpPromotionalFromDate
        '
        Me.dpPromotionalFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpPromotionalFromDate.Location = New System.Drawing.Point(17, 347)
        Me.dpPromotionalFromDate.Name = "dpPromotionalFromDate"
        Me.dpPromotionalFromDate.ShowUpDown = True
        Me.dpPromotionalFromDate.Size = New System.Drawing.Size(87, 20)
        Me.dpPromotionalFromDate.TabIndex = 120
        Me.dpPromotionalFromDate.Visible = False
        '
        'txtPromotionalToTime
        '
        Me.txtPromotionalToTime.Location = New System.Drawing.Point(203, 393)
        Me.txtPromotionalToTime.MaxLength = 100
        Me.txtPromotionalToTime.Name = "txtPromotionalToTime"
        Me.txtPromotionalToTime.Size = New System.Drawing.Size(89, 20)
        Me.txtPromotionalToTime.TabIndex = 118
        Me.txtPromotionalToTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label182
        '
        Me.Label182.ForeColor = System.Drawing.Color.Black
        Me.Label182.Location = New System.Drawing.Point(170, 374)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(122, 16)
        Me.Label182.TabIndex = 119
        Me.Label182.Text = "Promotional  To Time:"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPromotionalFromTime
        '
        Me.txtPromotionalFromTime.Location = New System.Drawing.Point(15, 393)
        Me.txtPromotionalFromTime.MaxLength = 100
        Me.txtPromotionalFromTime.Name = "txtPromotionalFromTime"
        Me.txtPromotionalFromTime.Size = New System.Drawing.Size(89, 20)
        Me.txtPromotionalFromTime.TabIndex = 116
        Me.txtPromotionalFromTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPromotionalToDate
        '
        Me.txtPromotionalToDate.Location = New System.Drawing.Point(203, 347)
        Me.txtPromotionalToDate.MaxLength = 100
        Me.txtPromotionalToDate.Name = "txtPromotionalToDate"
        Me.txtPromotionalToDate.Size = New System.Drawing.Size(89, 20)
        Me.txtPromotionalToDate.TabIndex = 114
        Me.txtPromotionalToDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label183
        '
        Me.Label183.ForeColor = System.Drawing.Color.Black
        Me.Label183.Location = New System.Drawing.Point(170, 328)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(122, 16)
        Me.Label183.TabIndex = 115
        Me.Label183.Text = "Promotional  To Date:"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPromotionalFromDate
        '
        Me.txtPromotionalFromDate.Location = New System.Drawing.Point(15, 347)
        Me.txtPromotionalFromDate.MaxLength = 100
        Me.txtPromotionalFromDate.Name = "txtPromotionalFromDate"
        Me.txtPromotionalFromDate.Size = New System.Drawing.Size(89, 20)
        Me.txtPromotionalFromDate.TabIndex = 112
        Me.txtPromotionalFromDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label184
        '
        Me.Label184.ForeColor = System.Drawing.Color.Black
        Me.Label184.Location = New System.Drawing.Point(12, 328)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(122, 16)
        Me.Label184.TabIndex = 113
        Me.Label184.Text = "Promotional  From Date:"
        '
        'Label185
        '
        Me.Label185.ForeColor = System.Drawing.Color.Black
        Me.Label185.Location = New System.Drawing.Point(12, 374)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(122, 16)
        Me.Label185.TabIndex = 117
        Me.Label185.Text = "Promotional  From Time:"
        '
        'Label181
        '
        Me.Label181.ForeColor = System.Drawing.Color.Black
        Me.Label181.Location = New System.Drawing.Point(13, 286)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(138, 16)
        Me.Label181.TabIndex = 26
        Me.Label181.Text = "Promotional Price:"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalPrice
        '
        Me.txtPromotionalPrice.Location = New System.Drawing.Point(16, 303)
        Me.txtPromotionalPrice.Name = "txtPromotionalPrice"
        Me.txtPromotionalPrice.Size = New System.Drawing.Size(101, 20)
        Me.txtPromotionalPrice.TabIndex = 25
        Me.txtPromotionalPrice.Text = "0"
        Me.txtPromotionalPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label180
        '
        Me.Label180.ForeColor = System.Drawing.Color.Black
        Me.Label180.Location = New System.Drawing.Point(13, 247)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(138, 16)
        Me.Label180.TabIndex = 24
        Me.Label180.Text = "Supplier Contact:"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalContact
        '
        Me.txtPromotionalContact.Location = New System.Drawing.Point(16, 264)
        Me.txtPromotionalContact.Name = "txtPromotionalContact"
        Me.txtPromotionalContact.Size = New System.Drawing.Size(276, 20)
        Me.txtPromotionalContact.TabIndex = 23
        '
        'Label179
        '
        Me.Label179.ForeColor = System.Drawing.Color.Black
        Me.Label179.Location = New System.Drawing.Point(13, 209)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(138, 16)
        Me.Label179.TabIndex = 22
        Me.Label179.Text = "Supplier Phone:"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalPhone
        '
        Me.txtPromotionalPhone.Location = New System.Drawing.Point(16, 226)
        Me.txtPromotionalPhone.Name = "txtPromotionalPhone"
        Me.txtPromotionalPhone.Size = New System.Drawing.Size(276, 20)
        Me.txtPromotionalPhone.TabIndex = 21
        '
        'Label178
        '
        Me.Label178.ForeColor = System.Drawing.Color.Black
        Me.Label178.Location = New System.Drawing.Point(13, 172)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(138, 16)
        Me.Label178.TabIndex = 20
        Me.Label178.Text = "Supplier Mail:"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalMail
        '
        Me.txtPromotionalMail.Location = New System.Drawing.Point(16, 189)
        Me.txtPromotionalMail.Name = "txtPromotionalMail"
        Me.txtPromotionalMail.Size = New System.Drawing.Size(255, 20)
        Me.txtPromotionalMail.TabIndex = 19
        '
        'Label175
        '
        Me.Label175.ForeColor = System.Drawing.Color.Black
        Me.Label175.Location = New System.Drawing.Point(13, 133)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(138, 16)
        Me.Label175.TabIndex = 18
        Me.Label175.Text = "Supplier:"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalSupplier
        '
        Me.txtPromotionalSupplier.Location = New System.Drawing.Point(16, 150)
        Me.txtPromotionalSupplier.Name = "txtPromotionalSupplier"
        Me.txtPromotionalSupplier.Size = New System.Drawing.Size(276, 20)
        Me.txtPromotionalSupplier.TabIndex = 17
        '
        'Label176
        '
        Me.Label176.ForeColor = System.Drawing.Color.Black
        Me.Label176.Location = New System.Drawing.Point(13, 54)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(138, 16)
        Me.Label176.TabIndex = 16
        Me.Label176.Text = "Promotional Text:"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalDescription
        '
        Me.txtPromotionalDescription.Location = New System.Drawing.Point(16, 71)
        Me.txtPromotionalDescription.Multiline = True
        Me.txtPromotionalDescription.Name = "txtPromotionalDescription"
        Me.txtPromotionalDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPromotionalDescription.Size = New System.Drawing.Size(276, 58)
        Me.txtPromotionalDescription.TabIndex = 15
        '
        'Label177
        '
        Me.Label177.ForeColor = System.Drawing.Color.Black
        Me.Label177.Location = New System.Drawing.Point(13, 15)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(138, 16)
        Me.Label177.TabIndex = 14
        Me.Label177.Text = "Promotional Name:"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPromotionalName
        '
        Me.txtPromotionalName.Location = New System.Drawing.Point(16, 32)
        Me.txtPromotionalName.Name = "txtPromotionalName"
        Me.txtPromotionalName.Size = New System.Drawing.Size(276, 20)
        Me.txtPromotionalName.TabIndex = 13
        '
        'Label174
        '
        Me.Label174.ForeColor = System.Drawing.Color.Black
        Me.Label174.Location = New System.Drawing.Point(18, 23)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(138, 16)
        Me.Label174.TabIndex = 10
        Me.Label174.Text = "Promotionals"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListPromotional_1
        '
        Me.ListPromotional_1.FormattingEnabled = True
        Me.ListPromotional_1.Location = New System.Drawing.Point(120, 42)
        Me.ListPromotional_1.Name = "ListPromotional_1"
        Me.ListPromotional_1.Size = New System.Drawing.Size(36, 420)
        Me.ListPromotional_1.TabIndex = 9
        Me.ListPromotional_1.Visible = False
        '
        'ListPromotional
        '
        Me.ListPromotional.FormattingEnabled = True
        Me.ListPromotional.HorizontalScrollbar = True
        Me.ListPromotional.Location = New System.Drawing.Point(17, 42)
        Me.ListPromotional.Name = "ListPromotional"
        Me.ListPromotional.Size = New System.Drawing.Size(139, 485)
        Me.ListPromotional.TabIndex = 8
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage15.Controls.Add(Me.Label196)
        Me.TabPage15.Controls.Add(Me.txtCleaningSumCost)
        Me.TabPage15.Controls.Add(Me.Frame23)
        Me.TabPage15.Location = New System.Drawing.Point(4, 58)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(525, 587)
        Me.TabPage15.TabIndex = 14
        Me.TabPage15.Text = "Vaste Disposal / Cleaning"
        '
        'Label196
        '
        Me.Label196.ForeColor = System.Drawing.Color.Black
        Me.Label196.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label196.Location = New System.Drawing.Point(222, 544)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(175, 18)
        Me.Label196.TabIndex = 58
        Me.Label196.Text = "Sum Cleaning Cost:"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCleaningSumCost
        '
        Me.txtCleaningSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCleaningSumCost.Location = New System.Drawing.Point(403, 542)
        Me.txtCleaningSumCost.Name = "txtCleaningSumCost"
        Me.txtCleaningSumCost.Size = New System.Drawing.Size(99, 20)
        Me.txtCleaningSumCost.TabIndex = 57
        Me.txtCleaningSumCost.Text = "0"
        Me.txtCleaningSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame23
        '
        Me.Frame23.Controls.Add(Me.GroupBox34)
        Me.Frame23.Controls.Add(Me.Label187)
        Me.Frame23.Controls.Add(Me.ListCleaning_1)
        Me.Frame23.Controls.Add(Me.ListCleaning)
        Me.Frame23.ForeColor = System.Drawing.Color.Red
        Me.Frame23.Location = New System.Drawing.Point(20, 27)
        Me.Frame23.Name = "Frame23"
        Me.Frame23.Size = New System.Drawing.Size(482, 509)
        Me.Frame23.TabIndex = 1
        Me.Frame23.TabStop = False
        Me.Frame23.Text = "Vaste Disposal / Cleaning:"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Label255)
        Me.GroupBox34.Controls.Add(Me.txtCleaningNote)
        Me.GroupBox34.Controls.Add(Me.cmdCleaningMail)
        Me.GroupBox34.Controls.Add(Me.cmdCleaningDelete)
        Me.GroupBox34.Controls.Add(Me.cmdCleaningNew)
        Me.GroupBox34.Controls.Add(Me.dpCleaningDate)
        Me.GroupBox34.Controls.Add(Me.txtCleaningDate)
        Me.GroupBox34.Controls.Add(Me.Label195)
        Me.GroupBox34.Controls.Add(Me.txtCleaningSupplier)
        Me.GroupBox34.Controls.Add(Me.txtCleaningMail)
        Me.GroupBox34.Controls.Add(Me.Label194)
        Me.GroupBox34.Controls.Add(Me.txtCleaningPrice)
        Me.GroupBox34.Controls.Add(Me.Label188)
        Me.GroupBox34.Controls.Add(Me.txtCleaningContact)
        Me.GroupBox34.Controls.Add(Me.Label189)
        Me.GroupBox34.Controls.Add(Me.txtCleaningPhone)
        Me.GroupBox34.Controls.Add(Me.Label190)
        Me.GroupBox34.Controls.Add(Me.Label191)
        Me.GroupBox34.Controls.Add(Me.Label192)
        Me.GroupBox34.Controls.Add(Me.txtCleaningWhat)
        Me.GroupBox34.Controls.Add(Me.Label193)
        Me.GroupBox34.Controls.Add(Me.txtCleaningName)
        Me.GroupBox34.Location = New System.Drawing.Point(161, 19)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(305, 484)
        Me.GroupBox34.TabIndex = 14
        Me.GroupBox34.TabStop = False
        '
        'Label255
        '
        Me.Label255.ForeColor = System.Drawing.Color.Black
        Me.Label255.Location = New System.Drawing.Point(20, 372)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(138, 16)
        Me.Label255.TabIndex = 132
        Me.Label255.Text = "Cleaning Notes:"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCleaningNote
        '
        Me.txtCleaningNote.Location = New System.Drawing.Point(23, 389)
        Me.txtCleaningNote.Multiline = True
        Me.txtCleaningNote.Name = "txtCleaningNote"
        Me.txtCleaningNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCleaningNote.Size = New System.Drawing.Size(276, 58)
        Me.txtCleaningNote.TabIndex = 131
        '
        'cmdCleaningMail
        '
        Me.cmdCleaningMail.ForeColor = System.Drawing.Color.Black
        Me.cmdCleaningMail.Image = CType(resources.GetObject("cmdCleaningMail.Image"), System.Drawing.Image)
        Me.cmdCleaningMail.Location = New System.Drawing.Point(271, 189)
        Me.cmdCleaningMail.Name = "cmdCleaningMail"
        Me.cmdCleaningMail.Size = New System.Drawing.Size(28, 22)
        Me.cmdCleaningMail.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.cmdCleaningMail, "Send Mail to Entertainment Bureau")
        Me.cmdCleaningMail.UseVisualStyleBackColor = True
        '
        'cmdCleaningDelete
        '
        Me.cmdCleaningDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCleaningDelete.Image = CType(resources.GetObject("cmdCleaningDelete.Image"), System.Drawing.Image)
        Me.cmdCleaningDelete.Location = New System.Drawing.Point(57, 453)
        Me.cmdCleaningDelete.Name = "cmdCleaningDelete"
        Me.cmdCleaningDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdCleaningDelete.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.cmdCleaningDelete, "Delete marked Cleaning record")
        Me.cmdCleaningDelete.UseVisualStyleBackColor = True
        '
        'cmdCleaningNew
        '
        Me.cmdCleaningNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCleaningNew.Image = CType(resources.GetObject("cmdCleaningNew.Image"), System.Drawing.Image)
        Me.cmdCleaningNew.Location = New System.Drawing.Point(23, 452)
        Me.cmdCleaningNew.Name = "cmdCleaningNew"
        Me.cmdCleaningNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdCleaningNew.TabIndex = 127
        Me.ToolTip1.SetToolTip(Me.cmdCleaningNew, "Make a new Cleaning record")
        Me.cmdCleaningNew.UseVisualStyleBackColor = True
        '
        'dpCleaningDate
        '
        Me.dpCleaningDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpCleaningDate.Location = New System.Drawing.Point(25, 350)
        Me.dpCleaningDate.Name = "dpCleaningDate"
        Me.dpCleaningDate.ShowUpDown = True
        Me.dpCleaningDate.Size = New System.Drawing.Size(87, 20)
        Me.dpCleaningDate.TabIndex = 121
        Me.dpCleaningDate.Visible = False
        '
        'txtCleaningDate
        '
        Me.txtCleaningDate.Location = New System.Drawing.Point(23, 350)
        Me.txtCleaningDate.MaxLength = 100
        Me.txtCleaningDate.Name = "txtCleaningDate"
        Me.txtCleaningDate.Size = New System.Drawing.Size(89, 20)
        Me.txtCleaningDate.TabIndex = 114
        Me.txtCleaningDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label195
        '
        Me.Label195.ForeColor = System.Drawing.Color.Black
        Me.Label195.Location = New System.Drawing.Point(20, 331)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(122, 16)
        Me.Label195.TabIndex = 115
        Me.Label195.Text = "Cleaning Date:"
        '
        'txtCleaningSupplier
        '
        Me.txtCleaningSupplier.Location = New System.Drawing.Point(23, 152)
        Me.txtCleaningSupplier.Name = "txtCleaningSupplier"
        Me.txtCleaningSupplier.Size = New System.Drawing.Size(276, 20)
        Me.txtCleaningSupplier.TabIndex = 38
        '
        'txtCleaningMail
        '
        Me.txtCleaningMail.Location = New System.Drawing.Point(23, 191)
        Me.txtCleaningMail.Name = "txtCleaningMail"
        Me.txtCleaningMail.Size = New System.Drawing.Size(242, 20)
        Me.txtCleaningMail.TabIndex = 37
        '
        'Label194
        '
        Me.Label194.ForeColor = System.Drawing.Color.Black
        Me.Label194.Location = New System.Drawing.Point(20, 289)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(138, 16)
        Me.Label194.TabIndex = 36
        Me.Label194.Text = "Cleaning Price:"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCleaningPrice
        '
        Me.txtCleaningPrice.Location = New System.Drawing.Point(23, 308)
        Me.txtCleaningPrice.Name = "txtCleaningPrice"
        Me.txtCleaningPrice.Size = New System.Drawing.Size(101, 20)
        Me.txtCleaningPrice.TabIndex = 35
        Me.txtCleaningPrice.Text = "0"
        Me.txtCleaningPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label188
        '
        Me.Label188.ForeColor = System.Drawing.Color.Black
        Me.Label188.Location = New System.Drawing.Point(20, 247)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(138, 16)
        Me.Label188.TabIndex = 34
        Me.Label188.Text = "Supplier Contact:"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCleaningContact
        '
        Me.txtCleaningContact.Location = New System.Drawing.Point(23, 264)
        Me.txtCleaningContact.Name = "txtCleaningContact"
        Me.txtCleaningContact.Size = New System.Drawing.Size(276, 20)
        Me.txtCleaningContact.TabIndex = 33
        '
        'Label189
        '
        Me.Label189.ForeColor = System.Drawing.Color.Black
        Me.Label189.Location = New System.Drawing.Point(20, 209)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(138, 16)
        Me.Label189.TabIndex = 32
        Me.Label189.Text = "Supplier Phone:"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCleaningPhone
        '
        Me.txtCleaningPhone.Location = New System.Drawing.Point(23, 226)
        Me.txtCleaningPhone.Name = "txtCleaningPhone"
        Me.txtCleaningPhone.Size = New System.Drawing.Size(276, 20)
        Me.txtCleaningPhone.TabIndex = 31
        '
        'Label190
        '
        Me.Label190.ForeColor = System.Drawing.Color.Black
        Me.Label190.Location = New System.Drawing.Point(20, 172)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(138, 16)
        Me.Label190.TabIndex = 30
        Me.Label190.Text = "Supplier Mail:"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label191
        '
        Me.Label191.ForeColor = System.Drawing.Color.Black
        Me.Label191.Location = New System.Drawing.Point(20, 133)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(138, 16)
        Me.Label191.TabIndex = 29
        Me.Label191.Text = "Supplier:"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label192
        '
        Me.Label192.ForeColor = System.Drawing.Color.Black
        Me.Label192.Location = New System.Drawing.Point(20, 54)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(138, 16)
        Me.Label192.TabIndex = 28
        Me.Label192.Text = "What to be done:"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCleaningWhat
        '
        Me.txtCleaningWhat.Location = New System.Drawing.Point(23, 71)
        Me.txtCleaningWhat.Multiline = True
        Me.txtCleaningWhat.Name = "txtCleaningWhat"
        Me.txtCleaningWhat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCleaningWhat.Size = New System.Drawing.Size(276, 58)
        Me.txtCleaningWhat.TabIndex = 27
        '
        'Label193
        '
        Me.Label193.ForeColor = System.Drawing.Color.Black
        Me.Label193.Location = New System.Drawing.Point(20, 15)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(138, 16)
        Me.Label193.TabIndex = 26
        Me.Label193.Text = "Cleaning Operation:"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCleaningName
        '
        Me.txtCleaningName.Location = New System.Drawing.Point(23, 32)
        Me.txtCleaningName.Name = "txtCleaningName"
        Me.txtCleaningName.Size = New System.Drawing.Size(276, 20)
        Me.txtCleaningName.TabIndex = 25
        '
        'Label187
        '
        Me.Label187.ForeColor = System.Drawing.Color.Black
        Me.Label187.Location = New System.Drawing.Point(7, 44)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(138, 16)
        Me.Label187.TabIndex = 13
        Me.Label187.Text = "Cleanings"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListCleaning_1
        '
        Me.ListCleaning_1.FormattingEnabled = True
        Me.ListCleaning_1.Location = New System.Drawing.Point(109, 63)
        Me.ListCleaning_1.Name = "ListCleaning_1"
        Me.ListCleaning_1.Size = New System.Drawing.Size(36, 381)
        Me.ListCleaning_1.TabIndex = 12
        Me.ListCleaning_1.Visible = False
        '
        'ListCleaning
        '
        Me.ListCleaning.FormattingEnabled = True
        Me.ListCleaning.HorizontalScrollbar = True
        Me.ListCleaning.Location = New System.Drawing.Point(6, 63)
        Me.ListCleaning.Name = "ListCleaning"
        Me.ListCleaning.Size = New System.Drawing.Size(139, 433)
        Me.ListCleaning.TabIndex = 11
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage14.Controls.Add(Me.Frame14)
        Me.TabPage14.Location = New System.Drawing.Point(4, 58)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(525, 587)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "To-Do List"
        '
        'Frame14
        '
        Me.Frame14.Controls.Add(Me.dpTimeToDo)
        Me.Frame14.Controls.Add(Me.ListToDo2)
        Me.Frame14.Controls.Add(Me.Label260)
        Me.Frame14.Controls.Add(Me.txtToDoName)
        Me.Frame14.Controls.Add(Me.Label259)
        Me.Frame14.Controls.Add(Me.txtTimeToDo)
        Me.Frame14.Controls.Add(Me.Label258)
        Me.Frame14.Controls.Add(Me.chkTransToOutlook)
        Me.Frame14.Controls.Add(Me.cmdTransferToOutlook)
        Me.Frame14.Controls.Add(Me.cmdToDoDelete)
        Me.Frame14.Controls.Add(Me.cmdToDoNew)
        Me.Frame14.Controls.Add(Me.Label19)
        Me.Frame14.Controls.Add(Me.txtWhatToTo)
        Me.Frame14.Controls.Add(Me.Label18)
        Me.Frame14.Controls.Add(Me.txtDateToDo)
        Me.Frame14.Controls.Add(Me.Label17)
        Me.Frame14.Controls.Add(Me.ListToDo_1)
        Me.Frame14.Controls.Add(Me.ListToDo)
        Me.Frame14.Controls.Add(Me.dpDateToDo)
        Me.Frame14.ForeColor = System.Drawing.Color.Red
        Me.Frame14.Location = New System.Drawing.Point(15, 12)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.Size = New System.Drawing.Size(495, 557)
        Me.Frame14.TabIndex = 1
        Me.Frame14.TabStop = False
        Me.Frame14.Text = "To-Do List:"
        '
        'dpTimeToDo
        '
        Me.dpTimeToDo.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpTimeToDo.Location = New System.Drawing.Point(378, 85)
        Me.dpTimeToDo.Name = "dpTimeToDo"
        Me.dpTimeToDo.ShowUpDown = True
        Me.dpTimeToDo.Size = New System.Drawing.Size(77, 20)
        Me.dpTimeToDo.TabIndex = 166
        Me.dpTimeToDo.Visible = False
        '
        'ListToDo2
        '
        Me.ListToDo2.FormattingEnabled = True
        Me.ListToDo2.HorizontalScrollbar = True
        Me.ListToDo2.Location = New System.Drawing.Point(73, 40)
        Me.ListToDo2.Name = "ListToDo2"
        Me.ListToDo2.Size = New System.Drawing.Size(118, 472)
        Me.ListToDo2.TabIndex = 165
        '
        'Label260
        '
        Me.Label260.ForeColor = System.Drawing.Color.Black
        Me.Label260.Location = New System.Drawing.Point(200, 18)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(289, 19)
        Me.Label260.TabIndex = 164
        Me.Label260.Text = "To-Do Text:"
        Me.Label260.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtToDoName
        '
        Me.txtToDoName.Location = New System.Drawing.Point(203, 40)
        Me.txtToDoName.MaxLength = 100
        Me.txtToDoName.Name = "txtToDoName"
        Me.txtToDoName.Size = New System.Drawing.Size(286, 20)
        Me.txtToDoName.TabIndex = 163
        '
        'Label259
        '
        Me.Label259.ForeColor = System.Drawing.Color.Black
        Me.Label259.Location = New System.Drawing.Point(375, 66)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(114, 19)
        Me.Label259.TabIndex = 161
        Me.Label259.Text = "Time To-Do:"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTimeToDo
        '
        Me.txtTimeToDo.Location = New System.Drawing.Point(378, 85)
        Me.txtTimeToDo.Name = "txtTimeToDo"
        Me.txtTimeToDo.Size = New System.Drawing.Size(77, 20)
        Me.txtTimeToDo.TabIndex = 160
        Me.txtTimeToDo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label258
        '
        Me.Label258.ForeColor = System.Drawing.Color.Black
        Me.Label258.Location = New System.Drawing.Point(224, 116)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(202, 19)
        Me.Label258.TabIndex = 159
        Me.Label258.Text = "Transfered To Outlook"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTransToOutlook
        '
        Me.chkTransToOutlook.AutoSize = True
        Me.chkTransToOutlook.Location = New System.Drawing.Point(203, 119)
        Me.chkTransToOutlook.Name = "chkTransToOutlook"
        Me.chkTransToOutlook.Size = New System.Drawing.Size(15, 14)
        Me.chkTransToOutlook.TabIndex = 158
        Me.chkTransToOutlook.UseVisualStyleBackColor = True
        '
        'cmdTransferToOutlook
        '
        Me.cmdTransferToOutlook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTransferToOutlook.ForeColor = System.Drawing.Color.Black
        Me.cmdTransferToOutlook.Location = New System.Drawing.Point(206, 519)
        Me.cmdTransferToOutlook.Name = "cmdTransferToOutlook"
        Me.cmdTransferToOutlook.Size = New System.Drawing.Size(283, 24)
        Me.cmdTransferToOutlook.TabIndex = 37
        Me.cmdTransferToOutlook.Text = "&Transfer To Outlook Calendar "
        Me.cmdTransferToOutlook.UseVisualStyleBackColor = True
        '
        'cmdToDoDelete
        '
        Me.cmdToDoDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdToDoDelete.Image = CType(resources.GetObject("cmdToDoDelete.Image"), System.Drawing.Image)
        Me.cmdToDoDelete.Location = New System.Drawing.Point(45, 520)
        Me.cmdToDoDelete.Name = "cmdToDoDelete"
        Me.cmdToDoDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdToDoDelete.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.cmdToDoDelete, "Delete marked To-Do date item")
        Me.cmdToDoDelete.UseVisualStyleBackColor = True
        '
        'cmdToDoNew
        '
        Me.cmdToDoNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdToDoNew.Image = CType(resources.GetObject("cmdToDoNew.Image"), System.Drawing.Image)
        Me.cmdToDoNew.Location = New System.Drawing.Point(17, 519)
        Me.cmdToDoNew.Name = "cmdToDoNew"
        Me.cmdToDoNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdToDoNew.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.cmdToDoNew, "Make a new To-Do date item")
        Me.cmdToDoNew.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(203, 146)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(286, 19)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "What To-Do:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWhatToTo
        '
        Me.txtWhatToTo.Location = New System.Drawing.Point(206, 168)
        Me.txtWhatToTo.Multiline = True
        Me.txtWhatToTo.Name = "txtWhatToTo"
        Me.txtWhatToTo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWhatToTo.Size = New System.Drawing.Size(283, 344)
        Me.txtWhatToTo.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(203, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 19)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Date To-Do:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDateToDo
        '
        Me.txtDateToDo.Location = New System.Drawing.Point(203, 88)
        Me.txtDateToDo.Name = "txtDateToDo"
        Me.txtDateToDo.Size = New System.Drawing.Size(105, 20)
        Me.txtDateToDo.TabIndex = 3
        Me.txtDateToDo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(13, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(178, 19)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Date To-Do"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListToDo_1
        '
        Me.ListToDo_1.FormattingEnabled = True
        Me.ListToDo_1.Location = New System.Drawing.Point(27, 40)
        Me.ListToDo_1.Name = "ListToDo_1"
        Me.ListToDo_1.Size = New System.Drawing.Size(46, 472)
        Me.ListToDo_1.TabIndex = 1
        Me.ListToDo_1.Visible = False
        '
        'ListToDo
        '
        Me.ListToDo.FormattingEnabled = True
        Me.ListToDo.Location = New System.Drawing.Point(6, 40)
        Me.ListToDo.Name = "ListToDo"
        Me.ListToDo.Size = New System.Drawing.Size(67, 472)
        Me.ListToDo.TabIndex = 0
        '
        'dpDateToDo
        '
        Me.dpDateToDo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpDateToDo.Location = New System.Drawing.Point(203, 88)
        Me.dpDateToDo.Name = "dpDateToDo"
        Me.dpDateToDo.Size = New System.Drawing.Size(105, 20)
        Me.dpDateToDo.TabIndex = 36
        Me.dpDateToDo.Visible = False
        '
        'TabPage18
        '
        Me.TabPage18.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage18.Controls.Add(Me.Label205)
        Me.TabPage18.Controls.Add(Me.txtExtraSumCost)
        Me.TabPage18.Controls.Add(Me.Frame15)
        Me.TabPage18.Location = New System.Drawing.Point(4, 58)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(525, 587)
        Me.TabPage18.TabIndex = 17
        Me.TabPage18.Text = "Extra Expenses"
        '
        'Label205
        '
        Me.Label205.ForeColor = System.Drawing.Color.Black
        Me.Label205.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label205.Location = New System.Drawing.Point(216, 556)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(175, 18)
        Me.Label205.TabIndex = 60
        Me.Label205.Text = "Sum Extra Cost:"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExtraSumCost
        '
        Me.txtExtraSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraSumCost.Location = New System.Drawing.Point(397, 554)
        Me.txtExtraSumCost.Name = "txtExtraSumCost"
        Me.txtExtraSumCost.Size = New System.Drawing.Size(99, 20)
        Me.txtExtraSumCost.TabIndex = 59
        Me.txtExtraSumCost.Text = "0"
        Me.txtExtraSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame15
        '
        Me.Frame15.Controls.Add(Me.GroupBox35)
        Me.Frame15.Controls.Add(Me.Label197)
        Me.Frame15.Controls.Add(Me.ListExtra_1)
        Me.Frame15.Controls.Add(Me.ListExtra)
        Me.Frame15.ForeColor = System.Drawing.Color.Red
        Me.Frame15.Location = New System.Drawing.Point(26, 27)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.Size = New System.Drawing.Size(471, 498)
        Me.Frame15.TabIndex = 2
        Me.Frame15.TabStop = False
        Me.Frame15.Text = "Miscellaneous  Expenses:"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Label256)
        Me.GroupBox35.Controls.Add(Me.txtExtraNote)
        Me.GroupBox35.Controls.Add(Me.cmdExtraMail)
        Me.GroupBox35.Controls.Add(Me.cmdExtraDelete)
        Me.GroupBox35.Controls.Add(Me.cmdExtraNew)
        Me.GroupBox35.Controls.Add(Me.txtExtraSupplier)
        Me.GroupBox35.Controls.Add(Me.txtExtraMail)
        Me.GroupBox35.Controls.Add(Me.Label198)
        Me.GroupBox35.Controls.Add(Me.txtExtraPrice)
        Me.GroupBox35.Controls.Add(Me.Label199)
        Me.GroupBox35.Controls.Add(Me.txtExtraContact)
        Me.GroupBox35.Controls.Add(Me.Label200)
        Me.GroupBox35.Controls.Add(Me.txtExtraPhone)
        Me.GroupBox35.Controls.Add(Me.Label201)
        Me.GroupBox35.Controls.Add(Me.Label202)
        Me.GroupBox35.Controls.Add(Me.Label203)
        Me.GroupBox35.Controls.Add(Me.txtExtraDescription)
        Me.GroupBox35.Controls.Add(Me.Label204)
        Me.GroupBox35.Controls.Add(Me.txtExtraName)
        Me.GroupBox35.Location = New System.Drawing.Point(160, 19)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(297, 460)
        Me.GroupBox35.TabIndex = 17
        Me.GroupBox35.TabStop = False
        '
        'Label256
        '
        Me.Label256.ForeColor = System.Drawing.Color.Black
        Me.Label256.Location = New System.Drawing.Point(10, 335)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(138, 16)
        Me.Label256.TabIndex = 150
        Me.Label256.Text = "Expense Text:"
        Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraNote
        '
        Me.txtExtraNote.Location = New System.Drawing.Point(13, 352)
        Me.txtExtraNote.Multiline = True
        Me.txtExtraNote.Name = "txtExtraNote"
        Me.txtExtraNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExtraNote.Size = New System.Drawing.Size(276, 70)
        Me.txtExtraNote.TabIndex = 149
        '
        'cmdExtraMail
        '
        Me.cmdExtraMail.ForeColor = System.Drawing.Color.Black
        Me.cmdExtraMail.Image = CType(resources.GetObject("cmdExtraMail.Image"), System.Drawing.Image)
        Me.cmdExtraMail.Location = New System.Drawing.Point(260, 187)
        Me.cmdExtraMail.Name = "cmdExtraMail"
        Me.cmdExtraMail.Size = New System.Drawing.Size(28, 22)
        Me.cmdExtraMail.TabIndex = 148
        Me.ToolTip1.SetToolTip(Me.cmdExtraMail, "Send Mail to Entertainment Bureau")
        Me.cmdExtraMail.UseVisualStyleBackColor = True
        '
        'cmdExtraDelete
        '
        Me.cmdExtraDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExtraDelete.Image = CType(resources.GetObject("cmdExtraDelete.Image"), System.Drawing.Image)
        Me.cmdExtraDelete.Location = New System.Drawing.Point(47, 429)
        Me.cmdExtraDelete.Name = "cmdExtraDelete"
        Me.cmdExtraDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdExtraDelete.TabIndex = 146
        Me.ToolTip1.SetToolTip(Me.cmdExtraDelete, "Delete marked Expence record")
        Me.cmdExtraDelete.UseVisualStyleBackColor = True
        '
        'cmdExtraNew
        '
        Me.cmdExtraNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExtraNew.Image = CType(resources.GetObject("cmdExtraNew.Image"), System.Drawing.Image)
        Me.cmdExtraNew.Location = New System.Drawing.Point(13, 428)
        Me.cmdExtraNew.Name = "cmdExtraNew"
        Me.cmdExtraNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdExtraNew.TabIndex = 145
        Me.ToolTip1.SetToolTip(Me.cmdExtraNew, "Make a new Expence record")
        Me.cmdExtraNew.UseVisualStyleBackColor = True
        '
        'txtExtraSupplier
        '
        Me.txtExtraSupplier.Location = New System.Drawing.Point(12, 150)
        Me.txtExtraSupplier.Name = "txtExtraSupplier"
        Me.txtExtraSupplier.Size = New System.Drawing.Size(276, 20)
        Me.txtExtraSupplier.TabIndex = 144
        '
        'txtExtraMail
        '
        Me.txtExtraMail.Location = New System.Drawing.Point(12, 189)
        Me.txtExtraMail.Name = "txtExtraMail"
        Me.txtExtraMail.Size = New System.Drawing.Size(242, 20)
        Me.txtExtraMail.TabIndex = 143
        '
        'Label198
        '
        Me.Label198.ForeColor = System.Drawing.Color.Black
        Me.Label198.Location = New System.Drawing.Point(9, 287)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(138, 16)
        Me.Label198.TabIndex = 142
        Me.Label198.Text = "Expense Price:"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraPrice
        '
        Me.txtExtraPrice.Location = New System.Drawing.Point(12, 306)
        Me.txtExtraPrice.Name = "txtExtraPrice"
        Me.txtExtraPrice.Size = New System.Drawing.Size(101, 20)
        Me.txtExtraPrice.TabIndex = 141
        Me.txtExtraPrice.Text = "0"
        Me.txtExtraPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label199
        '
        Me.Label199.ForeColor = System.Drawing.Color.Black
        Me.Label199.Location = New System.Drawing.Point(9, 245)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(138, 16)
        Me.Label199.TabIndex = 140
        Me.Label199.Text = "Supplier Contact:"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraContact
        '
        Me.txtExtraContact.Location = New System.Drawing.Point(12, 262)
        Me.txtExtraContact.Name = "txtExtraContact"
        Me.txtExtraContact.Size = New System.Drawing.Size(276, 20)
        Me.txtExtraContact.TabIndex = 139
        '
        'Label200
        '
        Me.Label200.ForeColor = System.Drawing.Color.Black
        Me.Label200.Location = New System.Drawing.Point(9, 207)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(138, 16)
        Me.Label200.TabIndex = 138
        Me.Label200.Text = "Supplier Phone:"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraPhone
        '
        Me.txtExtraPhone.Location = New System.Drawing.Point(12, 224)
        Me.txtExtraPhone.Name = "txtExtraPhone"
        Me.txtExtraPhone.Size = New System.Drawing.Size(276, 20)
        Me.txtExtraPhone.TabIndex = 137
        '
        'Label201
        '
        Me.Label201.ForeColor = System.Drawing.Color.Black
        Me.Label201.Location = New System.Drawing.Point(9, 170)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(138, 16)
        Me.Label201.TabIndex = 136
        Me.Label201.Text = "Supplier Mail:"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label202
        '
        Me.Label202.ForeColor = System.Drawing.Color.Black
        Me.Label202.Location = New System.Drawing.Point(9, 131)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(138, 16)
        Me.Label202.TabIndex = 135
        Me.Label202.Text = "Supplier:"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label203
        '
        Me.Label203.ForeColor = System.Drawing.Color.Black
        Me.Label203.Location = New System.Drawing.Point(9, 52)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(138, 16)
        Me.Label203.TabIndex = 134
        Me.Label203.Text = "Expense Text:"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraDescription
        '
        Me.txtExtraDescription.Location = New System.Drawing.Point(12, 69)
        Me.txtExtraDescription.Multiline = True
        Me.txtExtraDescription.Name = "txtExtraDescription"
        Me.txtExtraDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExtraDescription.Size = New System.Drawing.Size(276, 58)
        Me.txtExtraDescription.TabIndex = 133
        '
        'Label204
        '
        Me.Label204.ForeColor = System.Drawing.Color.Black
        Me.Label204.Location = New System.Drawing.Point(9, 13)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(138, 16)
        Me.Label204.TabIndex = 132
        Me.Label204.Text = "Expense Name:"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraName
        '
        Me.txtExtraName.Location = New System.Drawing.Point(12, 30)
        Me.txtExtraName.Name = "txtExtraName"
        Me.txtExtraName.Size = New System.Drawing.Size(276, 20)
        Me.txtExtraName.TabIndex = 131
        '
        'Label197
        '
        Me.Label197.ForeColor = System.Drawing.Color.Black
        Me.Label197.Location = New System.Drawing.Point(7, 35)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(138, 16)
        Me.Label197.TabIndex = 16
        Me.Label197.Text = "Expenses"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListExtra_1
        '
        Me.ListExtra_1.FormattingEnabled = True
        Me.ListExtra_1.Location = New System.Drawing.Point(109, 54)
        Me.ListExtra_1.Name = "ListExtra_1"
        Me.ListExtra_1.Size = New System.Drawing.Size(36, 342)
        Me.ListExtra_1.TabIndex = 15
        Me.ListExtra_1.Visible = False
        '
        'ListExtra
        '
        Me.ListExtra.FormattingEnabled = True
        Me.ListExtra.HorizontalScrollbar = True
        Me.ListExtra.Location = New System.Drawing.Point(6, 54)
        Me.ListExtra.Name = "ListExtra"
        Me.ListExtra.Size = New System.Drawing.Size(139, 420)
        Me.ListExtra.TabIndex = 14
        '
        'TabPage19
        '
        Me.TabPage19.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage19.Controls.Add(Me.GroupBox36)
        Me.TabPage19.Controls.Add(Me.Label206)
        Me.TabPage19.Controls.Add(Me.ListParticipants_1)
        Me.TabPage19.Controls.Add(Me.ListParticipants)
        Me.TabPage19.Location = New System.Drawing.Point(4, 58)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(525, 587)
        Me.TabPage19.TabIndex = 18
        Me.TabPage19.Text = "Party Members"
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Label219)
        Me.GroupBox36.Controls.Add(Me.txtParticipantCountry)
        Me.GroupBox36.Controls.Add(Me.Label265)
        Me.GroupBox36.Controls.Add(Me.txtParticipantState)
        Me.GroupBox36.Controls.Add(Me.Label264)
        Me.GroupBox36.Controls.Add(Me.Label263)
        Me.GroupBox36.Controls.Add(Me.txtParticipantTown)
        Me.GroupBox36.Controls.Add(Me.txtParticipantZip)
        Me.GroupBox36.Controls.Add(Me.txtParticipantAddress2)
        Me.GroupBox36.Controls.Add(Me.Label257)
        Me.GroupBox36.Controls.Add(Me.chkParticipantsPost)
        Me.GroupBox36.Controls.Add(Me.cmdSendInvitation)
        Me.GroupBox36.Controls.Add(Me.Label217)
        Me.GroupBox36.Controls.Add(Me.Label218)
        Me.GroupBox36.Controls.Add(Me.chkParticipantAccepted)
        Me.GroupBox36.Controls.Add(Me.chkParticipantInvited)
        Me.GroupBox36.Controls.Add(Me.cmdParticipantDelete)
        Me.GroupBox36.Controls.Add(Me.cmdParticipantNew)
        Me.GroupBox36.Controls.Add(Me.Frame25)
        Me.GroupBox36.Controls.Add(Me.Label215)
        Me.GroupBox36.Controls.Add(Me.txtParticipantAttention)
        Me.GroupBox36.Controls.Add(Me.Frame24)
        Me.GroupBox36.Controls.Add(Me.Label211)
        Me.GroupBox36.Controls.Add(Me.txtParticipantPhone)
        Me.GroupBox36.Controls.Add(Me.Label210)
        Me.GroupBox36.Controls.Add(Me.txtParticipantMail)
        Me.GroupBox36.Controls.Add(Me.Label209)
        Me.GroupBox36.Controls.Add(Me.txtParticipantAddress1)
        Me.GroupBox36.Controls.Add(Me.Label208)
        Me.GroupBox36.Controls.Add(Me.txtParticipantLastName)
        Me.GroupBox36.Controls.Add(Me.Label207)
        Me.GroupBox36.Controls.Add(Me.txtParticipantFirstName)
    End Sub
End Class
