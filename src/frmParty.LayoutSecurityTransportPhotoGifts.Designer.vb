Partial Class frmParty
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))
        '
        'GroupBox28
        '
        Me.GroupBox28.Location = New System.Drawing.Point(225, 19)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(269, 488)
        Me.GroupBox28.TabIndex = 43
        Me.GroupBox28.TabStop = False
        '
        'cmdSecurityMail
        '
        Me.cmdSecurityMail.ForeColor = System.Drawing.Color.Black
        Me.cmdSecurityMail.Image = CType(resources.GetObject("cmdSecurityMail.Image"), System.Drawing.Image)
        Me.cmdSecurityMail.Location = New System.Drawing.Point(237, 149)
        Me.cmdSecurityMail.Name = "cmdSecurityMail"
        Me.cmdSecurityMail.Size = New System.Drawing.Size(28, 22)
        Me.cmdSecurityMail.TabIndex = 113
        Me.ToolTip1.SetToolTip(Me.cmdSecurityMail, "Send Mail to Security Bureau")
        Me.cmdSecurityMail.UseVisualStyleBackColor = True
        '
        'dpSecurityToTime
        '
        Me.dpSecurityToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpSecurityToTime.Location = New System.Drawing.Point(170, 307)
        Me.dpSecurityToTime.Name = "dpSecurityToTime"
        Me.dpSecurityToTime.ShowUpDown = True
        Me.dpSecurityToTime.Size = New System.Drawing.Size(89, 20)
        Me.dpSecurityToTime.TabIndex = 111
        Me.dpSecurityToTime.Visible = False
        '
        'dpSecurityFromTime
        '
        Me.dpSecurityFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dpSecurityFromTime.Location = New System.Drawing.Point(15, 310)
        Me.dpSecurityFromTime.Name = "dpSecurityFromTime"
        Me.dpSecurityFromTime.ShowUpDown = True
        Me.dpSecurityFromTime.Size = New System.Drawing.Size(87, 20)
        Me.dpSecurityFromTime.TabIndex = 110
        Me.dpSecurityFromTime.Visible = False
        '
        'dpSecurityToDate
        '
        Me.dpSecurityToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpSecurityToDate.Location = New System.Drawing.Point(170, 273)
        Me.dpSecurityToDate.Name = "dpSecurityToDate"
        Me.dpSecurityToDate.ShowUpDown = True
        Me.dpSecurityToDate.Size = New System.Drawing.Size(89, 20)
        Me.dpSecurityToDate.TabIndex = 109
        Me.dpSecurityToDate.Visible = False
        '
        'dpSecurityFromDate
        '
        Me.dpSecurityFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpSecurityFromDate.Location = New System.Drawing.Point(13, 273)
        Me.dpSecurityFromDate.Name = "dpSecurityFromDate"
        Me.dpSecurityFromDate.ShowUpDown = True
        Me.dpSecurityFromDate.Size = New System.Drawing.Size(87, 20)
        Me.dpSecurityFromDate.TabIndex = 108
        Me.dpSecurityFromDate.Visible = False
        '
        'cmdSecurityDelete
        '
        Me.cmdSecurityDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSecurityDelete.Image = CType(resources.GetObject("cmdSecurityDelete.Image"), System.Drawing.Image)
        Me.cmdSecurityDelete.Location = New System.Drawing.Point(49, 450)
        Me.cmdSecurityDelete.Name = "cmdSecurityDelete"
        Me.cmdSecurityDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdSecurityDelete.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.cmdSecurityDelete, "Delete marked Security record")
        Me.cmdSecurityDelete.UseVisualStyleBackColor = True
        '
        'cmdSecurityNew
        '
        Me.cmdSecurityNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSecurityNew.Image = CType(resources.GetObject("cmdSecurityNew.Image"), System.Drawing.Image)
        Me.cmdSecurityNew.Location = New System.Drawing.Point(15, 449)
        Me.cmdSecurityNew.Name = "cmdSecurityNew"
        Me.cmdSecurityNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdSecurityNew.TabIndex = 105
        Me.ToolTip1.SetToolTip(Me.cmdSecurityNew, "Make a new Security record")
        Me.cmdSecurityNew.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.ForeColor = System.Drawing.Color.Black
        Me.Label143.Location = New System.Drawing.Point(10, 333)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(122, 16)
        Me.Label143.TabIndex = 22
        Me.Label143.Text = "Security Price:"
        '
        'txtSecurityPrice
        '
        Me.txtSecurityPrice.Location = New System.Drawing.Point(13, 352)
        Me.txtSecurityPrice.MaxLength = 100
        Me.txtSecurityPrice.Name = "txtSecurityPrice"
        Me.txtSecurityPrice.Size = New System.Drawing.Size(89, 20)
        Me.txtSecurityPrice.TabIndex = 21
        Me.txtSecurityPrice.Text = "0"
        Me.txtSecurityPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label142
        '
        Me.Label142.ForeColor = System.Drawing.Color.Black
        Me.Label142.Location = New System.Drawing.Point(10, 375)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(122, 16)
        Me.Label142.TabIndex = 20
        Me.Label142.Text = "Notes:"
        '
        'txtSecurityNotes
        '
        Me.txtSecurityNotes.Location = New System.Drawing.Point(13, 394)
        Me.txtSecurityNotes.MaxLength = 100
        Me.txtSecurityNotes.Multiline = True
        Me.txtSecurityNotes.Name = "txtSecurityNotes"
        Me.txtSecurityNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSecurityNotes.Size = New System.Drawing.Size(246, 50)
        Me.txtSecurityNotes.TabIndex = 19
        '
        'txtSecurityToTime
        '
        Me.txtSecurityToTime.Location = New System.Drawing.Point(170, 310)
        Me.txtSecurityToTime.MaxLength = 100
        Me.txtSecurityToTime.Name = "txtSecurityToTime"
        Me.txtSecurityToTime.Size = New System.Drawing.Size(89, 20)
        Me.txtSecurityToTime.TabIndex = 17
        Me.txtSecurityToTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label141
        '
        Me.Label141.ForeColor = System.Drawing.Color.Black
        Me.Label141.Location = New System.Drawing.Point(137, 291)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(122, 16)
        Me.Label141.TabIndex = 18
        Me.Label141.Text = "Security To Time:"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSecurityFromTime
        '
        Me.txtSecurityFromTime.Location = New System.Drawing.Point(13, 310)
        Me.txtSecurityFromTime.MaxLength = 100
        Me.txtSecurityFromTime.Name = "txtSecurityFromTime"
        Me.txtSecurityFromTime.Size = New System.Drawing.Size(89, 20)
        Me.txtSecurityFromTime.TabIndex = 15
        Me.txtSecurityFromTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSecurityToDate
        '
        Me.txtSecurityToDate.Location = New System.Drawing.Point(170, 273)
        Me.txtSecurityToDate.MaxLength = 100
        Me.txtSecurityToDate.Name = "txtSecurityToDate"
        Me.txtSecurityToDate.Size = New System.Drawing.Size(89, 20)
        Me.txtSecurityToDate.TabIndex = 13
        Me.txtSecurityToDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label139
        '
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.Location = New System.Drawing.Point(137, 254)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(122, 16)
        Me.Label139.TabIndex = 14
        Me.Label139.Text = "Security To Date:"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSecurityFromDate
        '
        Me.txtSecurityFromDate.Location = New System.Drawing.Point(13, 273)
        Me.txtSecurityFromDate.MaxLength = 100
        Me.txtSecurityFromDate.Name = "txtSecurityFromDate"
        Me.txtSecurityFromDate.Size = New System.Drawing.Size(89, 20)
        Me.txtSecurityFromDate.TabIndex = 11
        Me.txtSecurityFromDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label137
        '
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(10, 216)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(122, 16)
        Me.Label137.TabIndex = 10
        Me.Label137.Text = "Contact In Charge:"
        '
        'txtSecurityContact
        '
        Me.txtSecurityContact.Location = New System.Drawing.Point(13, 235)
        Me.txtSecurityContact.MaxLength = 100
        Me.txtSecurityContact.Name = "txtSecurityContact"
        Me.txtSecurityContact.Size = New System.Drawing.Size(246, 20)
        Me.txtSecurityContact.TabIndex = 9
        '
        'Label136
        '
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(10, 174)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(122, 16)
        Me.Label136.TabIndex = 8
        Me.Label136.Text = "Company Phone:"
        '
        'txtSecurityPhone
        '
        Me.txtSecurityPhone.Location = New System.Drawing.Point(13, 193)
        Me.txtSecurityPhone.MaxLength = 100
        Me.txtSecurityPhone.Name = "txtSecurityPhone"
        Me.txtSecurityPhone.Size = New System.Drawing.Size(136, 20)
        Me.txtSecurityPhone.TabIndex = 7
        '
        'Label135
        '
        Me.Label135.ForeColor = System.Drawing.Color.Black
        Me.Label135.Location = New System.Drawing.Point(10, 132)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(122, 16)
        Me.Label135.TabIndex = 6
        Me.Label135.Text = "Company Email:"
        '
        'txtSecurityMail
        '
        Me.txtSecurityMail.Location = New System.Drawing.Point(13, 151)
        Me.txtSecurityMail.MaxLength = 100
        Me.txtSecurityMail.Name = "txtSecurityMail"
        Me.txtSecurityMail.Size = New System.Drawing.Size(225, 20)
        Me.txtSecurityMail.TabIndex = 5
        '
        'Label134
        '
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(10, 61)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(122, 16)
        Me.Label134.TabIndex = 4
        Me.Label134.Text = "Company Address:"
        '
        'txtSecurityAddress
        '
        Me.txtSecurityAddress.Location = New System.Drawing.Point(13, 80)
        Me.txtSecurityAddress.MaxLength = 100
        Me.txtSecurityAddress.Multiline = True
        Me.txtSecurityAddress.Name = "txtSecurityAddress"
        Me.txtSecurityAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSecurityAddress.Size = New System.Drawing.Size(246, 50)
        Me.txtSecurityAddress.TabIndex = 3
        '
        'Label133
        '
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(10, 15)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(122, 16)
        Me.Label133.TabIndex = 2
        Me.Label133.Text = "Company Name:"
        '
        'txtSecurityCompany
        '
        Me.txtSecurityCompany.Location = New System.Drawing.Point(13, 34)
        Me.txtSecurityCompany.MaxLength = 100
        Me.txtSecurityCompany.Name = "txtSecurityCompany"
        Me.txtSecurityCompany.Size = New System.Drawing.Size(246, 20)
        Me.txtSecurityCompany.TabIndex = 0
        '
        'Label138
        '
        Me.Label138.ForeColor = System.Drawing.Color.Black
        Me.Label138.Location = New System.Drawing.Point(10, 254)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(122, 16)
        Me.Label138.TabIndex = 12
        Me.Label138.Text = "Security From Date:"
        '
        'Label140
        '
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.Location = New System.Drawing.Point(10, 291)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(122, 16)
        Me.Label140.TabIndex = 16
        Me.Label140.Text = "Security From Time:"
        '
        'Label132
        '
        Me.Label132.ForeColor = System.Drawing.Color.Black
        Me.Label132.Location = New System.Drawing.Point(6, 27)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(202, 30)
        Me.Label132.TabIndex = 42
        Me.Label132.Text = "Used Security Companies"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListSecurity_1
        '
        Me.ListSecurity_1.FormattingEnabled = True
        Me.ListSecurity_1.Location = New System.Drawing.Point(156, 60)
        Me.ListSecurity_1.Name = "ListSecurity_1"
        Me.ListSecurity_1.Size = New System.Drawing.Size(52, 472)
        Me.ListSecurity_1.TabIndex = 1
        Me.ListSecurity_1.Visible = False
        '
        'ListSecurity
        '
        Me.ListSecurity.FormattingEnabled = True
        Me.ListSecurity.HorizontalScrollbar = True
        Me.ListSecurity.Location = New System.Drawing.Point(9, 60)
        Me.ListSecurity.Name = "ListSecurity"
        Me.ListSecurity.Size = New System.Drawing.Size(199, 472)
        Me.ListSecurity.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage10.Controls.Add(Me.Label146)
        Me.TabPage10.Controls.Add(Me.txtTransportationSumCost)
        Me.TabPage10.Controls.Add(Me.Frame19)
        Me.TabPage10.Location = New System.Drawing.Point(4, 58)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(525, 587)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Transportation"
        '
        'Label146
        '
        Me.Label146.ForeColor = System.Drawing.Color.Black
        Me.Label146.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label146.Location = New System.Drawing.Point(229, 554)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(175, 18)
        Me.Label146.TabIndex = 50
        Me.Label146.Text = "Sum Transportation Cost:"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTransportationSumCost
        '
        Me.txtTransportationSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransportationSumCost.Location = New System.Drawing.Point(410, 552)
        Me.txtTransportationSumCost.Name = "txtTransportationSumCost"
        Me.txtTransportationSumCost.Size = New System.Drawing.Size(99, 20)
        Me.txtTransportationSumCost.TabIndex = 49
        Me.txtTransportationSumCost.Text = "0"
        Me.txtTransportationSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame19
        '
        Me.Frame19.Controls.Add(Me.Label148)
        Me.Frame19.Controls.Add(Me.GroupBox30)
        Me.Frame19.Controls.Add(Me.ListTransport_1)
        Me.Frame19.Controls.Add(Me.ListTransport)
        Me.Frame19.ForeColor = System.Drawing.Color.Red
        Me.Frame19.Location = New System.Drawing.Point(20, 24)
        Me.Frame19.Name = "Frame19"
        Me.Frame19.Size = New System.Drawing.Size(489, 502)
        Me.Frame19.TabIndex = 1
        Me.Frame19.TabStop = False
        Me.Frame19.Text = "Transportation:"
        '
        'Label148
        '
        Me.Label148.ForeColor = System.Drawing.Color.Black
        Me.Label148.Location = New System.Drawing.Point(10, 31)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(149, 16)
        Me.Label148.TabIndex = 5
        Me.Label148.Text = "Transportations"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.txtTransportFromTo)
        Me.GroupBox30.Controls.Add(Me.Label152)
        Me.GroupBox30.Controls.Add(Me.cmdTransportDelete)
        Me.GroupBox30.Controls.Add(Me.cmdTransportNew)
        Me.GroupBox30.Controls.Add(Me.Label151)
        Me.GroupBox30.Controls.Add(Me.txtTransportNote)
        Me.GroupBox30.Controls.Add(Me.Label150)
        Me.GroupBox30.Controls.Add(Me.txtTransportCost)
        Me.GroupBox30.Controls.Add(Me.Label149)
        Me.GroupBox30.Controls.Add(Me.txtTransportWho)
        Me.GroupBox30.Controls.Add(Me.Label147)
        Me.GroupBox30.Controls.Add(Me.txtTransportName)
        Me.GroupBox30.Location = New System.Drawing.Point(176, 23)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(296, 462)
        Me.GroupBox30.TabIndex = 2
        Me.GroupBox30.TabStop = False
        '
        'txtTransportFromTo
        '
        Me.txtTransportFromTo.Location = New System.Drawing.Point(17, 187)
        Me.txtTransportFromTo.MaxLength = 100
        Me.txtTransportFromTo.Multiline = True
        Me.txtTransportFromTo.Name = "txtTransportFromTo"
        Me.txtTransportFromTo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTransportFromTo.Size = New System.Drawing.Size(273, 75)
        Me.txtTransportFromTo.TabIndex = 113
        '
        'Label152
        '
        Me.Label152.ForeColor = System.Drawing.Color.Black
        Me.Label152.Location = New System.Drawing.Point(14, 162)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(275, 22)
        Me.Label152.TabIndex = 112
        Me.Label152.Text = "Transport from where to where:"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdTransportDelete
        '
        Me.cmdTransportDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdTransportDelete.Image = CType(resources.GetObject("cmdTransportDelete.Image"), System.Drawing.Image)
        Me.cmdTransportDelete.Location = New System.Drawing.Point(50, 423)
        Me.cmdTransportDelete.Name = "cmdTransportDelete"
        Me.cmdTransportDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdTransportDelete.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.cmdTransportDelete, "Delete marked Transport record")
        Me.cmdTransportDelete.UseVisualStyleBackColor = True
        '
        'cmdTransportNew
        '
        Me.cmdTransportNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdTransportNew.Image = CType(resources.GetObject("cmdTransportNew.Image"), System.Drawing.Image)
        Me.cmdTransportNew.Location = New System.Drawing.Point(16, 422)
        Me.cmdTransportNew.Name = "cmdTransportNew"
        Me.cmdTransportNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdTransportNew.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.cmdTransportNew, "Make a new Transport record")
        Me.cmdTransportNew.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.ForeColor = System.Drawing.Color.Black
        Me.Label151.Location = New System.Drawing.Point(13, 307)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(149, 16)
        Me.Label151.TabIndex = 10
        Me.Label151.Text = "Transport note:"
        '
        'txtTransportNote
        '
        Me.txtTransportNote.Location = New System.Drawing.Point(16, 326)
        Me.txtTransportNote.MaxLength = 100
        Me.txtTransportNote.Multiline = True
        Me.txtTransportNote.Name = "txtTransportNote"
        Me.txtTransportNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTransportNote.Size = New System.Drawing.Size(273, 90)
        Me.txtTransportNote.TabIndex = 9
        '
        'Label150
        '
        Me.Label150.ForeColor = System.Drawing.Color.Black
        Me.Label150.Location = New System.Drawing.Point(13, 265)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(149, 16)
        Me.Label150.TabIndex = 8
        Me.Label150.Text = "Transport Cost:"
        '
        'txtTransportCost
        '
        Me.txtTransportCost.Location = New System.Drawing.Point(16, 284)
        Me.txtTransportCost.MaxLength = 100
        Me.txtTransportCost.Name = "txtTransportCost"
        Me.txtTransportCost.Size = New System.Drawing.Size(105, 20)
        Me.txtTransportCost.TabIndex = 7
        Me.txtTransportCost.Text = "0"
        Me.txtTransportCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label149
        '
        Me.Label149.ForeColor = System.Drawing.Color.Black
        Me.Label149.Location = New System.Drawing.Point(14, 59)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(149, 16)
        Me.Label149.TabIndex = 6
        Me.Label149.Text = "Who/what to transport:"
        '
        'txtTransportWho
        '
        Me.txtTransportWho.Location = New System.Drawing.Point(17, 78)
        Me.txtTransportWho.MaxLength = 100
        Me.txtTransportWho.Multiline = True
        Me.txtTransportWho.Name = "txtTransportWho"
        Me.txtTransportWho.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTransportWho.Size = New System.Drawing.Size(273, 81)
        Me.txtTransportWho.TabIndex = 5
        '
        'Label147
        '
        Me.Label147.ForeColor = System.Drawing.Color.Black
        Me.Label147.Location = New System.Drawing.Point(14, 13)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(149, 16)
        Me.Label147.TabIndex = 4
        Me.Label147.Text = "Transport means:"
        '
        'txtTransportName
        '
        Me.txtTransportName.Location = New System.Drawing.Point(17, 32)
        Me.txtTransportName.MaxLength = 100
        Me.txtTransportName.Name = "txtTransportName"
        Me.txtTransportName.Size = New System.Drawing.Size(273, 20)
        Me.txtTransportName.TabIndex = 3
        '
        'ListTransport_1
        '
        Me.ListTransport_1.FormattingEnabled = True
        Me.ListTransport_1.Location = New System.Drawing.Point(123, 50)
        Me.ListTransport_1.Name = "ListTransport_1"
        Me.ListTransport_1.Size = New System.Drawing.Size(36, 446)
        Me.ListTransport_1.TabIndex = 1
        Me.ListTransport_1.Visible = False
        '
        'ListTransport
        '
        Me.ListTransport.FormattingEnabled = True
        Me.ListTransport.HorizontalScrollbar = True
        Me.ListTransport.Location = New System.Drawing.Point(8, 50)
        Me.ListTransport.Name = "ListTransport"
        Me.ListTransport.Size = New System.Drawing.Size(151, 446)
        Me.ListTransport.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage11.Controls.Add(Me.Frame20)
        Me.TabPage11.Location = New System.Drawing.Point(4, 58)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(525, 587)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Video / Photo"
        '
        'Frame20
        '
        Me.Frame20.Controls.Add(Me.Label162)
        Me.Frame20.Controls.Add(Me.txtPhotoSumCost)
        Me.Frame20.Controls.Add(Me.GroupBox31)
        Me.Frame20.Controls.Add(Me.Label153)
        Me.Frame20.Controls.Add(Me.ListPhoto_1)
        Me.Frame20.Controls.Add(Me.ListPhoto)
        Me.Frame20.ForeColor = System.Drawing.Color.Red
        Me.Frame20.Location = New System.Drawing.Point(13, 20)
        Me.Frame20.Name = "Frame20"
        Me.Frame20.Size = New System.Drawing.Size(496, 551)
        Me.Frame20.TabIndex = 1
        Me.Frame20.TabStop = False
        Me.Frame20.Text = "Video / Photo:"
        '
        'Label162
        '
        Me.Label162.ForeColor = System.Drawing.Color.Black
        Me.Label162.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label162.Location = New System.Drawing.Point(210, 525)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(175, 18)
        Me.Label162.TabIndex = 52
        Me.Label162.Text = "Sum Photographer Cost:"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhotoSumCost
        '
        Me.txtPhotoSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhotoSumCost.Location = New System.Drawing.Point(391, 523)
        Me.txtPhotoSumCost.Name = "txtPhotoSumCost"
        Me.txtPhotoSumCost.Size = New System.Drawing.Size(99, 20)
        Me.txtPhotoSumCost.TabIndex = 51
        Me.txtPhotoSumCost.Text = "0"
        Me.txtPhotoSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.cmdPhotoDelete)
        Me.GroupBox31.Controls.Add(Me.cmdPhotoNew)
        Me.GroupBox31.Controls.Add(Me.Label161)
        Me.GroupBox31.Controls.Add(Me.txtPhotoNote)
        Me.GroupBox31.Controls.Add(Me.Label160)
        Me.GroupBox31.Controls.Add(Me.txtPhotoPrice)
        Me.GroupBox31.Controls.Add(Me.Label159)
        Me.GroupBox31.Controls.Add(Me.txtPhotoWhat)
        Me.GroupBox31.Controls.Add(Me.Label158)
        Me.GroupBox31.Controls.Add(Me.txtPhotoContact)
        Me.GroupBox31.Controls.Add(Me.Label157)
        Me.GroupBox31.Controls.Add(Me.txtPhotoPhone)
        Me.GroupBox31.Controls.Add(Me.Label156)
        Me.GroupBox31.Controls.Add(Me.txtPhotoMail)
        Me.GroupBox31.Controls.Add(Me.Label155)
        Me.GroupBox31.Controls.Add(Me.txtPhotoAddress)
        Me.GroupBox31.Controls.Add(Me.Label154)
        Me.GroupBox31.Controls.Add(Me.txtPhotoName)
        Me.GroupBox31.Location = New System.Drawing.Point(180, 19)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(310, 498)
        Me.GroupBox31.TabIndex = 7
        Me.GroupBox31.TabStop = False
        '
        'cmdPhotoDelete
        '
        Me.cmdPhotoDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPhotoDelete.Image = CType(resources.GetObject("cmdPhotoDelete.Image"), System.Drawing.Image)
        Me.cmdPhotoDelete.Location = New System.Drawing.Point(44, 467)
        Me.cmdPhotoDelete.Name = "cmdPhotoDelete"
        Me.cmdPhotoDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdPhotoDelete.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.cmdPhotoDelete, "Delete marked Video/Photo record")
        Me.cmdPhotoDelete.UseVisualStyleBackColor = True
        '
        'cmdPhotoNew
        '
        Me.cmdPhotoNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPhotoNew.Image = CType(resources.GetObject("cmdPhotoNew.Image"), System.Drawing.Image)
        Me.cmdPhotoNew.Location = New System.Drawing.Point(10, 466)
        Me.cmdPhotoNew.Name = "cmdPhotoNew"
        Me.cmdPhotoNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdPhotoNew.TabIndex = 111
        Me.ToolTip1.SetToolTip(Me.cmdPhotoNew, "Make a new Video/Photo record")
        Me.cmdPhotoNew.UseVisualStyleBackColor = True
        '
        'Label161
        '
        Me.Label161.ForeColor = System.Drawing.Color.Black
        Me.Label161.Location = New System.Drawing.Point(6, 372)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(149, 16)
        Me.Label161.TabIndex = 20
        Me.Label161.Text = "Notes:"
        '
        'txtPhotoNote
        '
        Me.txtPhotoNote.Location = New System.Drawing.Point(9, 391)
        Me.txtPhotoNote.MaxLength = 100
        Me.txtPhotoNote.Multiline = True
        Me.txtPhotoNote.Name = "txtPhotoNote"
        Me.txtPhotoNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPhotoNote.Size = New System.Drawing.Size(285, 70)
        Me.txtPhotoNote.TabIndex = 19
        '
        'Label160
        '
        Me.Label160.ForeColor = System.Drawing.Color.Black
        Me.Label160.Location = New System.Drawing.Point(6, 325)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(149, 16)
        Me.Label160.TabIndex = 18
        Me.Label160.Text = "Price:"
        '
        'txtPhotoPrice
        '
        Me.txtPhotoPrice.Location = New System.Drawing.Point(9, 344)
        Me.txtPhotoPrice.MaxLength = 100
        Me.txtPhotoPrice.Name = "txtPhotoPrice"
        Me.txtPhotoPrice.Size = New System.Drawing.Size(114, 20)
        Me.txtPhotoPrice.TabIndex = 17
        Me.txtPhotoPrice.Text = "0"
        Me.txtPhotoPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label159
        '
        Me.Label159.ForeColor = System.Drawing.Color.Black
        Me.Label159.Location = New System.Drawing.Point(6, 263)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(149, 16)
        Me.Label159.TabIndex = 16
        Me.Label159.Text = "Doing what:"
        '
        'txtPhotoWhat
        '
        Me.txtPhotoWhat.Location = New System.Drawing.Point(9, 282)
        Me.txtPhotoWhat.MaxLength = 100
        Me.txtPhotoWhat.Multiline = True
        Me.txtPhotoWhat.Name = "txtPhotoWhat"
        Me.txtPhotoWhat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPhotoWhat.Size = New System.Drawing.Size(285, 40)
        Me.txtPhotoWhat.TabIndex = 15
        '
        'Label158
        '
        Me.Label158.ForeColor = System.Drawing.Color.Black
        Me.Label158.Location = New System.Drawing.Point(6, 222)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(149, 16)
        Me.Label158.TabIndex = 14
        Me.Label158.Text = "Contact:"
        '
        'txtPhotoContact
        '
        Me.txtPhotoContact.Location = New System.Drawing.Point(9, 241)
        Me.txtPhotoContact.MaxLength = 100
        Me.txtPhotoContact.Name = "txtPhotoContact"
        Me.txtPhotoContact.Size = New System.Drawing.Size(285, 20)
        Me.txtPhotoContact.TabIndex = 13
        '
        'Label157
        '
        Me.Label157.ForeColor = System.Drawing.Color.Black
        Me.Label157.Location = New System.Drawing.Point(6, 180)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(149, 16)
        Me.Label157.TabIndex = 12
        Me.Label157.Text = "Telephone:"
        '
        'txtPhotoPhone
        '
        Me.txtPhotoPhone.Location = New System.Drawing.Point(9, 199)
        Me.txtPhotoPhone.MaxLength = 100
        Me.txtPhotoPhone.Name = "txtPhotoPhone"
        Me.txtPhotoPhone.Size = New System.Drawing.Size(285, 20)
        Me.txtPhotoPhone.TabIndex = 11
        '
        'Label156
        '
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(6, 135)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(149, 16)
        Me.Label156.TabIndex = 10
        Me.Label156.Text = "Email:"
        '
        'txtPhotoMail
        '
        Me.txtPhotoMail.Location = New System.Drawing.Point(9, 154)
        Me.txtPhotoMail.MaxLength = 100
        Me.txtPhotoMail.Name = "txtPhotoMail"
        Me.txtPhotoMail.Size = New System.Drawing.Size(285, 20)
        Me.txtPhotoMail.TabIndex = 9
        '
        'Label155
        '
        Me.Label155.ForeColor = System.Drawing.Color.Black
        Me.Label155.Location = New System.Drawing.Point(6, 61)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(149, 16)
        Me.Label155.TabIndex = 8
        Me.Label155.Text = "Address:"
        '
        'txtPhotoAddress
        '
        Me.txtPhotoAddress.Location = New System.Drawing.Point(9, 80)
        Me.txtPhotoAddress.MaxLength = 100
        Me.txtPhotoAddress.Multiline = True
        Me.txtPhotoAddress.Name = "txtPhotoAddress"
        Me.txtPhotoAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPhotoAddress.Size = New System.Drawing.Size(285, 52)
        Me.txtPhotoAddress.TabIndex = 7
        '
        'Label154
        '
        Me.Label154.ForeColor = System.Drawing.Color.Black
        Me.Label154.Location = New System.Drawing.Point(6, 19)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(149, 16)
        Me.Label154.TabIndex = 6
        Me.Label154.Text = "Photographer name:"
        '
        'txtPhotoName
        '
        Me.txtPhotoName.Location = New System.Drawing.Point(6, 38)
        Me.txtPhotoName.MaxLength = 100
        Me.txtPhotoName.Name = "txtPhotoName"
        Me.txtPhotoName.Size = New System.Drawing.Size(285, 20)
        Me.txtPhotoName.TabIndex = 5
        '
        'Label153
        '
        Me.Label153.ForeColor = System.Drawing.Color.Black
        Me.Label153.Location = New System.Drawing.Point(8, 47)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(149, 16)
        Me.Label153.TabIndex = 6
        Me.Label153.Text = "Photographer"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListPhoto_1
        '
        Me.ListPhoto_1.FormattingEnabled = True
        Me.ListPhoto_1.Location = New System.Drawing.Point(121, 66)
        Me.ListPhoto_1.Name = "ListPhoto_1"
        Me.ListPhoto_1.Size = New System.Drawing.Size(36, 420)
        Me.ListPhoto_1.TabIndex = 3
        Me.ListPhoto_1.Visible = False
        '
        'ListPhoto
        '
        Me.ListPhoto.FormattingEnabled = True
        Me.ListPhoto.HorizontalScrollbar = True
        Me.ListPhoto.Location = New System.Drawing.Point(6, 66)
        Me.ListPhoto.Name = "ListPhoto"
        Me.ListPhoto.Size = New System.Drawing.Size(151, 472)
        Me.ListPhoto.TabIndex = 2
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage12.Controls.Add(Me.Frame21)
        Me.TabPage12.Location = New System.Drawing.Point(4, 58)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(525, 587)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Gifts"
        '
        'Frame21
        '
        Me.Frame21.Controls.Add(Me.Label171)
        Me.Frame21.Controls.Add(Me.txtGiftSumCost)
        Me.Frame21.Controls.Add(Me.Label163)
        Me.Frame21.Controls.Add(Me.GroupBox32)
        Me.Frame21.Controls.Add(Me.ListGifts_1)
        Me.Frame21.Controls.Add(Me.ListGifts)
        Me.Frame21.ForeColor = System.Drawing.Color.Red
        Me.Frame21.Location = New System.Drawing.Point(18, 17)
        Me.Frame21.Name = "Frame21"
        Me.Frame21.Size = New System.Drawing.Size(486, 518)
        Me.Frame21.TabIndex = 1
        Me.Frame21.TabStop = False
        Me.Frame21.Text = "Gifts:"
        '
        'Label171
        '
        Me.Label171.ForeColor = System.Drawing.Color.Black
        Me.Label171.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label171.Location = New System.Drawing.Point(196, 485)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(175, 18)
        Me.Label171.TabIndex = 54
        Me.Label171.Text = "Sum Gift Cost:"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGiftSumCost
        '
        Me.txtGiftSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGiftSumCost.Location = New System.Drawing.Point(377, 483)
        Me.txtGiftSumCost.Name = "txtGiftSumCost"
        Me.txtGiftSumCost.Size = New System.Drawing.Size(99, 20)
        Me.txtGiftSumCost.TabIndex = 53
        Me.txtGiftSumCost.Text = "0"
        Me.txtGiftSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label163
        '
        Me.Label163.ForeColor = System.Drawing.Color.Black
        Me.Label163.Location = New System.Drawing.Point(18, 38)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(138, 16)
        Me.Label163.TabIndex = 7
        Me.Label163.Text = "Gifts"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.cmdGiftsMail)
        Me.GroupBox32.Controls.Add(Me.cmdGiftDelete)
        Me.GroupBox32.Controls.Add(Me.cmdGiftNew)
        Me.GroupBox32.Controls.Add(Me.Label170)
        Me.GroupBox32.Controls.Add(Me.txtGiftNotes)
        Me.GroupBox32.Controls.Add(Me.Label169)
        Me.GroupBox32.Controls.Add(Me.txtGiftPrice)
        Me.GroupBox32.Controls.Add(Me.Label168)
        Me.GroupBox32.Controls.Add(Me.txtGiftPhone)
        Me.GroupBox32.Controls.Add(Me.Label167)
        Me.GroupBox32.Controls.Add(Me.txtGiftMail)
        Me.GroupBox32.Controls.Add(Me.Label166)
        Me.GroupBox32.Controls.Add(Me.txtGiftSupplier)
        Me.GroupBox32.Controls.Add(Me.Label165)
        Me.GroupBox32.Controls.Add(Me.txtGiftDescription)
        Me.GroupBox32.Controls.Add(Me.Label164)
        Me.GroupBox32.Controls.Add(Me.txtGiftName)
        Me.GroupBox32.Location = New System.Drawing.Point(173, 34)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(303, 405)
        Me.GroupBox32.TabIndex = 6
        Me.GroupBox32.TabStop = False
        '
        'cmdGiftsMail
        '
        Me.cmdGiftsMail.ForeColor = System.Drawing.Color.Black
        Me.cmdGiftsMail.Image = CType(resources.GetObject("cmdGiftsMail.Image"), System.Drawing.Image)
        Me.cmdGiftsMail.Location = New System.Drawing.Point(269, 189)
        Me.cmdGiftsMail.Name = "cmdGiftsMail"
        Me.cmdGiftsMail.Size = New System.Drawing.Size(28, 22)
        Me.cmdGiftsMail.TabIndex = 117
        Me.ToolTip1.SetToolTip(Me.cmdGiftsMail, "Send Mail to the Gift shop")
        Me.cmdGiftsMail.UseVisualStyleBackColor = True
        '
        'cmdGiftDelete
        '
        Me.cmdGiftDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGiftDelete.Image = CType(resources.GetObject("cmdGiftDelete.Image"), System.Drawing.Image)
        Me.cmdGiftDelete.Location = New System.Drawing.Point(48, 374)
        Me.cmdGiftDelete.Name = "cmdGiftDelete"
        Me.cmdGiftDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdGiftDelete.TabIndex = 115
        Me.ToolTip1.SetToolTip(Me.cmdGiftDelete, "Delete marked Gift record")
        Me.cmdGiftDelete.UseVisualStyleBackColor = True
        '
        'cmdGiftNew
        '
        Me.cmdGiftNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGiftNew.Image = CType(resources.GetObject("cmdGiftNew.Image"), System.Drawing.Image)
        Me.cmdGiftNew.Location = New System.Drawing.Point(14, 373)
        Me.cmdGiftNew.Name = "cmdGiftNew"
        Me.cmdGiftNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdGiftNew.TabIndex = 114
        Me.ToolTip1.SetToolTip(Me.cmdGiftNew, "Make a new Gift record")
        Me.cmdGiftNew.UseVisualStyleBackColor = True
        '
        'Label170
        '
        Me.Label170.ForeColor = System.Drawing.Color.Black
        Me.Label170.Location = New System.Drawing.Point(12, 293)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(138, 16)
        Me.Label170.TabIndex = 20
        Me.Label170.Text = "Notes:"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftNotes
        '
        Me.txtGiftNotes.Location = New System.Drawing.Point(15, 310)
        Me.txtGiftNotes.Multiline = True
        Me.txtGiftNotes.Name = "txtGiftNotes"
        Me.txtGiftNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGiftNotes.Size = New System.Drawing.Size(276, 58)
        Me.txtGiftNotes.TabIndex = 19
        '
        'Label169
        '
        Me.Label169.ForeColor = System.Drawing.Color.Black
        Me.Label169.Location = New System.Drawing.Point(12, 253)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(138, 16)
        Me.Label169.TabIndex = 18
        Me.Label169.Text = "Price:"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftPrice
        '
        Me.txtGiftPrice.Location = New System.Drawing.Point(15, 270)
        Me.txtGiftPrice.Name = "txtGiftPrice"
        Me.txtGiftPrice.Size = New System.Drawing.Size(101, 20)
        Me.txtGiftPrice.TabIndex = 17
        Me.txtGiftPrice.Text = "0"
        Me.txtGiftPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label168
        '
        Me.Label168.ForeColor = System.Drawing.Color.Black
        Me.Label168.Location = New System.Drawing.Point(12, 212)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(138, 16)
        Me.Label168.TabIndex = 16
        Me.Label168.Text = "Supplier Phone:"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftPhone
        '
        Me.txtGiftPhone.Location = New System.Drawing.Point(15, 229)
        Me.txtGiftPhone.Name = "txtGiftPhone"
        Me.txtGiftPhone.Size = New System.Drawing.Size(276, 20)
        Me.txtGiftPhone.TabIndex = 15
        '
        'Label167
        '
        Me.Label167.ForeColor = System.Drawing.Color.Black
        Me.Label167.Location = New System.Drawing.Point(12, 172)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(138, 16)
        Me.Label167.TabIndex = 14
        Me.Label167.Text = "Supplier Mail:"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftMail
        '
        Me.txtGiftMail.Location = New System.Drawing.Point(15, 189)
        Me.txtGiftMail.Name = "txtGiftMail"
        Me.txtGiftMail.Size = New System.Drawing.Size(248, 20)
        Me.txtGiftMail.TabIndex = 13
        '
        'Label166
        '
        Me.Label166.ForeColor = System.Drawing.Color.Black
        Me.Label166.Location = New System.Drawing.Point(12, 134)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(138, 16)
        Me.Label166.TabIndex = 12
        Me.Label166.Text = "Supplier:"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftSupplier
        '
        Me.txtGiftSupplier.Location = New System.Drawing.Point(15, 151)
        Me.txtGiftSupplier.Name = "txtGiftSupplier"
        Me.txtGiftSupplier.Size = New System.Drawing.Size(276, 20)
        Me.txtGiftSupplier.TabIndex = 11
        '
        'Label165
        '
        Me.Label165.ForeColor = System.Drawing.Color.Black
        Me.Label165.Location = New System.Drawing.Point(12, 55)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(138, 16)
        Me.Label165.TabIndex = 10
        Me.Label165.Text = "Gift Text:"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftDescription
        '
        Me.txtGiftDescription.Location = New System.Drawing.Point(15, 72)
        Me.txtGiftDescription.Multiline = True
        Me.txtGiftDescription.Name = "txtGiftDescription"
        Me.txtGiftDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGiftDescription.Size = New System.Drawing.Size(276, 58)
        Me.txtGiftDescription.TabIndex = 9
        '
        'Label164
        '
        Me.Label164.ForeColor = System.Drawing.Color.Black
        Me.Label164.Location = New System.Drawing.Point(12, 16)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(138, 16)
        Me.Label164.TabIndex = 8
        Me.Label164.Text = "Gift Name:"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGiftName
        '
        Me.txtGiftName.Location = New System.Drawing.Point(15, 33)
        Me.txtGiftName.Name = "txtGiftName"
        Me.txtGiftName.Size = New System.Drawing.Size(276, 20)
        Me.txtGiftName.TabIndex = 0
        '
        'ListGifts_1
        '
        Me.ListGifts_1.FormattingEnabled = True
        Me.ListGifts_1.Location = New System.Drawing.Point(120, 57)
        Me.ListGifts_1.Name = "ListGifts_1"
        Me.ListGifts_1.Size = New System.Drawing.Size(36, 420)
        Me.ListGifts_1.TabIndex = 5
        Me.ListGifts_1.Visible = False
        '
        'ListGifts
        '
        Me.ListGifts.FormattingEnabled = True
        Me.ListGifts.HorizontalScrollbar = True
        Me.ListGifts.Location = New System.Drawing.Point(17, 57)
        Me.ListGifts.Name = "ListGifts"
        Me.ListGifts.Size = New System.Drawing.Size(139, 446)
        Me.ListGifts.TabIndex = 4
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage13.Controls.Add(Me.Frame22)
        Me.TabPage13.Location = New System.Drawing.Point(4, 58)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(525, 587)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Promotional"
        '
        'Frame22
        '
        Me.Frame22.Controls.Add(Me.Label186)
        Me.Frame22.Controls.Add(Me.txtPromotionalSumCost)
        Me.Frame22.Controls.Add(Me.GroupBox33)
        Me.Frame22.Controls.Add(Me.Label174)
        Me.Frame22.Controls.Add(Me.ListPromotional_1)
        Me.Frame22.Controls.Add(Me.ListPromotional)
        Me.Frame22.ForeColor = System.Drawing.Color.Red
        Me.Frame22.Location = New System.Drawing.Point(16, 16)
        Me.Frame22.Name = "Frame22"
        Me.Frame22.Size = New System.Drawing.Size(492, 546)
        Me.Frame22.TabIndex = 1
        Me.Frame22.TabStop = False
        Me.Frame22.Text = "Promotionals:"
        '
        'Label186
        '
        Me.Label186.ForeColor = System.Drawing.Color.Black
        Me.Label186.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label186.Location = New System.Drawing.Point(201, 509)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(175, 18)
        Me.Label186.TabIndex = 56
        Me.Label186.Text = "Sum Promotional Cost:"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPromotionalSumCost
        '
        Me.txtPromotionalSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPromotionalSumCost.Location = New System.Drawing.Point(382, 507)
        Me.txtPromotionalSumCost.Name = "txtPromotionalSumCost"
        Me.txtPromotionalSumCost.Size = New System.Drawing.Size(99, 20)
        Me.txtPromotionalSumCost.TabIndex = 55
        Me.txtPromotionalSumCost.Text = "0"
        Me.txtPromotionalSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.cmdPromotionMail)
        Me.GroupBox33.Controls.Add(Me.cmdPromotionDelete)
        Me.GroupBox33.Controls.Add(Me.cmdPromotionNew)
        Me.GroupBox33.Controls.Add(Me.dpPromotionalToTime)
        Me.GroupBox33.Controls.Add(Me.dpPromotionalFromTime)
        Me.GroupBox33.Controls.Add(Me.dpPromotionalToDate)
        Me.GroupBox33.Controls.Add(Me.dpPromotionalFromDate)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalToTime)
        Me.GroupBox33.Controls.Add(Me.Label182)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalFromTime)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalToDate)
        Me.GroupBox33.Controls.Add(Me.Label183)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalFromDate)
        Me.GroupBox33.Controls.Add(Me.Label184)
        Me.GroupBox33.Controls.Add(Me.Label185)
        Me.GroupBox33.Controls.Add(Me.Label181)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalPrice)
        Me.GroupBox33.Controls.Add(Me.Label180)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalContact)
        Me.GroupBox33.Controls.Add(Me.Label179)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalPhone)
        Me.GroupBox33.Controls.Add(Me.Label178)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalMail)
        Me.GroupBox33.Controls.Add(Me.Label175)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalSupplier)
        Me.GroupBox33.Controls.Add(Me.Label176)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalDescription)
        Me.GroupBox33.Controls.Add(Me.Label177)
        Me.GroupBox33.Controls.Add(Me.txtPromotionalName)
        Me.GroupBox33.Location = New System.Drawing.Point(168, 19)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(313, 469)
        Me.GroupBox33.TabIndex = 11
        Me.GroupBox33.TabStop = False
        '
        'cmdPromotionMail
        '
        Me.cmdPromotionMail.ForeColor = System.Drawing.Color.Black
        Me.cmdPromotionMail.Image = CType(resources.GetObject("cmdPromotionMail.Image"), System.Drawing.Image)
        Me.cmdPromotionMail.Location = New System.Drawing.Point(277, 187)
        Me.cmdPromotionMail.Name = "cmdPromotionMail"
        Me.cmdPromotionMail.Size = New System.Drawing.Size(28, 22)
        Me.cmdPromotionMail.TabIndex = 127
        Me.ToolTip1.SetToolTip(Me.cmdPromotionMail, "Send Mail to Promotional Bureau")
        Me.cmdPromotionMail.UseVisualStyleBackColor = True
        '
        'cmdPromotionDelete
        '
        Me.cmdPromotionDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPromotionDelete.Image = CType(resources.GetObject("cmdPromotionDelete.Image"), System.Drawing.Image)
        Me.cmdPromotionDelete.Location = New System.Drawing.Point(47, 429)
        Me.cmdPromotionDelete.Name = "cmdPromotionDelete"
    End Sub

End Class
