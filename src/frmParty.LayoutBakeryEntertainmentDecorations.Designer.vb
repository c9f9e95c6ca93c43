Partial Class frmParty
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))
        Label248.Size = New System.Drawing.Size(131, 16)
        Label248.TabIndex = 64
        Label248.Text = "Drinks Item"
        Label248.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ListDrinks.FormattingEnabled = True
        ListDrinks.Location = New System.Drawing.Point(6, 25)
        ListDrinks.Name = "ListDrinks"
        ListDrinks.Size = New System.Drawing.Size(128, 459)
        ListDrinks.TabIndex = 63
        TabPage3.BackColor = System.Drawing.Color.AliceBlue
        TabPage3.Controls.Add(Me.Frame9)
        TabPage3.Location = New System.Drawing.Point(4, 58)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New System.Windows.Forms.Padding(3)
        TabPage3.Size = New System.Drawing.Size(525, 587)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Bakery / Cakes"
        Frame9.Controls.Add(Me.GroupBox22)
        Frame9.Controls.Add(Me.Label58)
        Frame9.Controls.Add(Me.txtBakerySumCost)
        Frame9.Controls.Add(Me.Label59)
        Frame9.Controls.Add(Me.ListBakery_1)
        Frame9.Controls.Add(Me.listBakery)
        Frame9.ForeColor = System.Drawing.Color.Red
        Frame9.Location = New System.Drawing.Point(16, 14)
        Frame9.Name = "Frame9"
        Frame9.Size = New System.Drawing.Size(490, 557)
        Frame9.TabIndex = 1
        Frame9.TabStop = False
        Frame9.Text = "Bakery, Cakes etc.:"
        GroupBox22.Controls.Add(Me.Label252)
        GroupBox22.Controls.Add(Me.txtBakeryNotes)
        GroupBox22.Controls.Add(Me.cmdCalcSumBakery)
        GroupBox22.Controls.Add(Me.Label61)
        GroupBox22.Controls.Add(Me.txtBakerySum)
        GroupBox22.Controls.Add(Me.Label60)
        GroupBox22.Controls.Add(Me.txtBakeryQuantity)
        GroupBox22.Controls.Add(Me.Label55)
        GroupBox22.Controls.Add(Me.txtBakerySupplier)
        GroupBox22.Controls.Add(Me.cmdBakeryDelete)
        GroupBox22.Controls.Add(Me.cmdBakeryNew)
        GroupBox22.Controls.Add(Me.Label56)
        GroupBox22.Controls.Add(Me.txtBakeryCost)
        GroupBox22.Controls.Add(Me.Label57)
        GroupBox22.Controls.Add(Me.txtBakeryName)
        GroupBox22.Location = New System.Drawing.Point(178, 46)
        GroupBox22.Name = "GroupBox22"
        GroupBox22.Size = New System.Drawing.Size(306, 446)
        GroupBox22.TabIndex = 41
        GroupBox22.TabStop = False
        Label252.ForeColor = System.Drawing.Color.Black
        Label252.Location = New System.Drawing.Point(10, 295)
        Label252.Name = "Label252"
        Label252.Size = New System.Drawing.Size(186, 18)
        Label252.TabIndex = 50
        Label252.Text = "Notes"
        Label252.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        txtBakeryNotes.Location = New System.Drawing.Point(13, 316)
        txtBakeryNotes.Multiline = True
        txtBakeryNotes.Name = "txtBakeryNotes"
        txtBakeryNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtBakeryNotes.Size = New System.Drawing.Size(287, 86)
        txtBakeryNotes.TabIndex = 49
        cmdCalcSumBakery.Image = CType(resources.GetObject("cmdCalcSumBakery.Image"), System.Drawing.Image)
        cmdCalcSumBakery.Location = New System.Drawing.Point(137, 241)
        cmdCalcSumBakery.Name = "cmdCalcSumBakery"
        cmdCalcSumBakery.Size = New System.Drawing.Size(30, 40)
        cmdCalcSumBakery.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.cmdCalcSumBakery, "Calculate sum cost")
        cmdCalcSumBakery.UseVisualStyleBackColor = True
        Label61.ForeColor = System.Drawing.Color.Black
        Label61.Location = New System.Drawing.Point(10, 240)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(186, 18)
        Label61.TabIndex = 47
        Label61.Text = "Sum Cost:"
        Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        txtBakerySum.Location = New System.Drawing.Point(13, 261)
        txtBakerySum.Name = "txtBakerySum"
        txtBakerySum.Size = New System.Drawing.Size(118, 20)
        txtBakerySum.TabIndex = 46
        txtBakerySum.Text = "0"
        txtBakerySum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label60.ForeColor = System.Drawing.Color.Black
        Label60.Location = New System.Drawing.Point(10, 184)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(186, 18)
        Label60.TabIndex = 45
        Label60.Text = "Quantity:"
        Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        txtBakeryQuantity.Location = New System.Drawing.Point(13, 205)
        txtBakeryQuantity.Name = "txtBakeryQuantity"
        txtBakeryQuantity.Size = New System.Drawing.Size(118, 20)
        txtBakeryQuantity.TabIndex = 44
        txtBakeryQuantity.Text = "0"
        txtBakeryQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label55.ForeColor = System.Drawing.Color.Black
        Label55.Location = New System.Drawing.Point(10, 74)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(290, 18)
        Label55.TabIndex = 42
        Label55.Text = "Supplier:"
        Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        txtBakerySupplier.Location = New System.Drawing.Point(13, 95)
        txtBakerySupplier.Name = "txtBakerySupplier"
        txtBakerySupplier.Size = New System.Drawing.Size(287, 20)
        txtBakerySupplier.TabIndex = 41
        cmdBakeryDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdBakeryDelete.Image = CType(resources.GetObject("cmdBakeryDelete.Image"), System.Drawing.Image)
        cmdBakeryDelete.Location = New System.Drawing.Point(43, 409)
        cmdBakeryDelete.Name = "cmdBakeryDelete"
        cmdBakeryDelete.Size = New System.Drawing.Size(28, 25)
        cmdBakeryDelete.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.cmdBakeryDelete, "Delete marked Bakery record")
        cmdBakeryDelete.UseVisualStyleBackColor = True
        cmdBakeryNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdBakeryNew.Image = CType(resources.GetObject("cmdBakeryNew.Image"), System.Drawing.Image)
        cmdBakeryNew.Location = New System.Drawing.Point(9, 408)
        cmdBakeryNew.Name = "cmdBakeryNew"
        cmdBakeryNew.Size = New System.Drawing.Size(28, 26)
        cmdBakeryNew.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.cmdBakeryNew, "Make a new Bakery record")
        cmdBakeryNew.UseVisualStyleBackColor = True
        Label56.ForeColor = System.Drawing.Color.Black
        Label56.Location = New System.Drawing.Point(10, 129)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(186, 18)
        Label56.TabIndex = 38
        Label56.Text = "Bakery Cost A Piece:"
        Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        txtBakeryCost.Location = New System.Drawing.Point(13, 150)
        txtBakeryCost.Name = "txtBakeryCost"
        txtBakeryCost.Size = New System.Drawing.Size(118, 20)
        txtBakeryCost.TabIndex = 37
        txtBakeryCost.Text = "0"
        txtBakeryCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label57.ForeColor = System.Drawing.Color.Black
        Label57.Location = New System.Drawing.Point(10, 19)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(290, 18)
        Label57.TabIndex = 36
        Label57.Text = "Bakery Name:"
        Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        txtBakeryName.Location = New System.Drawing.Point(13, 40)
        txtBakeryName.Name = "txtBakeryName"
        txtBakeryName.Size = New System.Drawing.Size(287, 20)
        txtBakeryName.TabIndex = 35
        Label58.ForeColor = System.Drawing.Color.Black
        Label58.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Label58.Location = New System.Drawing.Point(174, 511)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(186, 18)
        Label58.TabIndex = 40
        Label58.Text = "Sum Bakery cost:"
        Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtBakerySumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtBakerySumCost.Location = New System.Drawing.Point(366, 511)
        txtBakerySumCost.Name = "txtBakerySumCost"
        txtBakerySumCost.Size = New System.Drawing.Size(118, 20)
        txtBakerySumCost.TabIndex = 39
        txtBakerySumCost.Text = "0"
        txtBakerySumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label59.ForeColor = System.Drawing.Color.Black
        Label59.Location = New System.Drawing.Point(6, 16)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(156, 28)
        Label59.TabIndex = 38
        Label59.Text = "Bakery Items"
        Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ListBakery_1.FormattingEnabled = True
        ListBakery_1.Location = New System.Drawing.Point(99, 46)
        ListBakery_1.Name = "ListBakery_1"
        ListBakery_1.Size = New System.Drawing.Size(63, 485)
        ListBakery_1.TabIndex = 37
        ListBakery_1.Visible = False
        listBakery.FormattingEnabled = True
        listBakery.HorizontalScrollbar = True
        listBakery.Location = New System.Drawing.Point(9, 46)
        listBakery.Name = "listBakery"
        listBakery.Size = New System.Drawing.Size(153, 485)
        listBakery.TabIndex = 36
        TabPage4.BackColor = System.Drawing.Color.AliceBlue
        TabPage4.Controls.Add(Me.Frame10)
        TabPage4.Location = New System.Drawing.Point(4, 58)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New System.Windows.Forms.Padding(3)
        TabPage4.Size = New System.Drawing.Size(525, 587)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Decorations"
        Frame10.Controls.Add(Me.Label83)
        Frame10.Controls.Add(Me.txtDecorationSumCost)
        Frame10.Controls.Add(Me.GroupBox24)
        Frame10.Controls.Add(Me.Label74)
        Frame10.Controls.Add(Me.ListDecorations_1)
        Frame10.Controls.Add(Me.ListDecorations)
        Frame10.ForeColor = System.Drawing.Color.Red
        Frame10.Location = New System.Drawing.Point(16, 14)
        Frame10.Name = "Frame10"
        Frame10.Size = New System.Drawing.Size(503, 556)
        Frame10.TabIndex = 1
        Frame10.TabStop = False
        Frame10.Text = "Decorations:"
        Label83.ForeColor = System.Drawing.Color.Black
        Label83.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Label83.Location = New System.Drawing.Point(181, 530)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(186, 18)
        Label83.TabIndex = 45
        Label83.Text = "Sum Decoration cost:"
        Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDecorationSumCost.Location = New System.Drawing.Point(373, 528)
        txtDecorationSumCost.Name = "txtDecorationSumCost"
        txtDecorationSumCost.Size = New System.Drawing.Size(118, 20)
        txtDecorationSumCost.TabIndex = 44
        txtDecorationSumCost.Text = "0"
        txtDecorationSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GroupBox24.Controls.Add(Me.Label87)
        GroupBox24.Controls.Add(Me.txtDecorationNotes)
        GroupBox24.Controls.Add(Me.cmdDecorationMail)
        GroupBox24.Controls.Add(Me.Label85)
        GroupBox24.Controls.Add(Me.Label84)
        GroupBox24.Controls.Add(Me.dpDecorationTime)
        GroupBox24.Controls.Add(Me.txtDecorationTime)
        GroupBox24.Controls.Add(Me.dpDecorationDate)
        GroupBox24.Controls.Add(Me.txtDecorationDate)
        GroupBox24.Controls.Add(Me.cmdDecorationDelete)
        GroupBox24.Controls.Add(Me.cmdDecorationNew)
        GroupBox24.Controls.Add(Me.Label82)
        GroupBox24.Controls.Add(Me.txtDecorationContact)
        GroupBox24.Controls.Add(Me.Label81)
        GroupBox24.Controls.Add(Me.txtDecorationSupplierPhone)
        GroupBox24.Controls.Add(Me.Label80)
        GroupBox24.Controls.Add(Me.txtDecorationSupplierMail)
        GroupBox24.Controls.Add(Me.Label79)
        GroupBox24.Controls.Add(Me.txtDecorationSupplier)
        GroupBox24.Controls.Add(Me.cmdCalcDecorationPrice)
        GroupBox24.Controls.Add(Me.Label78)
        GroupBox24.Controls.Add(Me.txtDecorationSumPrice)
        GroupBox24.Controls.Add(Me.Label77)
        GroupBox24.Controls.Add(Me.txtDecorationPrice)
        GroupBox24.Controls.Add(Me.Label76)
        GroupBox24.Controls.Add(Me.txtDecorationQuantity)
        GroupBox24.Controls.Add(Me.Label75)
        GroupBox24.Controls.Add(Me.txtDecorationName)
        GroupBox24.Location = New System.Drawing.Point(108, 42)
        GroupBox24.Name = "GroupBox24"
        GroupBox24.Size = New System.Drawing.Size(389, 472)
        GroupBox24.TabIndex = 43
        GroupBox24.TabStop = False
        Label87.ForeColor = System.Drawing.Color.Black
        Label87.Location = New System.Drawing.Point(22, 356)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(73, 43)
        Label87.TabIndex = 73
        Label87.Text = "Decoration Note:"
        Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationNotes.Location = New System.Drawing.Point(101, 359)
        txtDecorationNotes.MaxLength = 100
        txtDecorationNotes.Multiline = True
        txtDecorationNotes.Name = "txtDecorationNotes"
        txtDecorationNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtDecorationNotes.Size = New System.Drawing.Size(282, 64)
        txtDecorationNotes.TabIndex = 72
        cmdDecorationMail.ForeColor = System.Drawing.Color.Black
        cmdDecorationMail.Image = CType(resources.GetObject("cmdDecorationMail.Image"), System.Drawing.Image)
        cmdDecorationMail.Location = New System.Drawing.Point(355, 195)
        cmdDecorationMail.Name = "cmdDecorationMail"
        cmdDecorationMail.Size = New System.Drawing.Size(28, 22)
        cmdDecorationMail.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.cmdDecorationMail, "Send Mail to Supplier")
        cmdDecorationMail.UseVisualStyleBackColor = True
        Label85.ForeColor = System.Drawing.Color.Black
        Label85.Location = New System.Drawing.Point(22, 313)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(73, 43)
        Label85.TabIndex = 70
        Label85.Text = "To Be Supplied Time:"
        Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label84.ForeColor = System.Drawing.Color.Black
        Label84.Location = New System.Drawing.Point(22, 279)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(73, 43)
        Label84.TabIndex = 69
        Label84.Text = "To Be Supplied Date:"
        Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        dpDecorationTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        dpDecorationTime.Location = New System.Drawing.Point(103, 325)
        dpDecorationTime.Name = "dpDecorationTime"
        dpDecorationTime.ShowUpDown = True
        dpDecorationTime.Size = New System.Drawing.Size(77, 20)
        dpDecorationTime.TabIndex = 68
        dpDecorationTime.Visible = False
        txtDecorationTime.Location = New System.Drawing.Point(101, 325)
        txtDecorationTime.Name = "txtDecorationTime"
        txtDecorationTime.Size = New System.Drawing.Size(77, 20)
        txtDecorationTime.TabIndex = 67
        txtDecorationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        dpDecorationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        dpDecorationDate.Location = New System.Drawing.Point(103, 292)
        dpDecorationDate.Name = "dpDecorationDate"
        dpDecorationDate.ShowUpDown = True
        dpDecorationDate.Size = New System.Drawing.Size(77, 20)
        dpDecorationDate.TabIndex = 66
        dpDecorationDate.Visible = False
        txtDecorationDate.Location = New System.Drawing.Point(101, 292)
        txtDecorationDate.Name = "txtDecorationDate"
        txtDecorationDate.Size = New System.Drawing.Size(77, 20)
        txtDecorationDate.TabIndex = 65
        txtDecorationDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        cmdDecorationDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdDecorationDelete.Image = CType(resources.GetObject("cmdDecorationDelete.Image"), System.Drawing.Image)
        cmdDecorationDelete.Location = New System.Drawing.Point(50, 430)
        cmdDecorationDelete.Name = "cmdDecorationDelete"
        cmdDecorationDelete.Size = New System.Drawing.Size(28, 25)
        cmdDecorationDelete.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmdDecorationDelete, "Delete marked Decoration record")
        cmdDecorationDelete.UseVisualStyleBackColor = True
        cmdDecorationNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdDecorationNew.Image = CType(resources.GetObject("cmdDecorationNew.Image"), System.Drawing.Image)
        cmdDecorationNew.Location = New System.Drawing.Point(16, 429)
        cmdDecorationNew.Name = "cmdDecorationNew"
        cmdDecorationNew.Size = New System.Drawing.Size(28, 26)
        cmdDecorationNew.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.cmdDecorationNew, "Make a new Decoration record")
        cmdDecorationNew.UseVisualStyleBackColor = True
        Label82.ForeColor = System.Drawing.Color.Black
        Label82.Location = New System.Drawing.Point(22, 248)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(73, 36)
        Label82.TabIndex = 61
        Label82.Text = "Supplier contact:"
        Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationContact.Location = New System.Drawing.Point(101, 257)
        txtDecorationContact.MaxLength = 100
        txtDecorationContact.Name = "txtDecorationContact"
        txtDecorationContact.Size = New System.Drawing.Size(251, 20)
        txtDecorationContact.TabIndex = 60
        Label81.ForeColor = System.Drawing.Color.Black
        Label81.Location = New System.Drawing.Point(22, 216)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(73, 36)
        Label81.TabIndex = 59
        Label81.Text = "Supplier phone:"
        Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationSupplierPhone.Location = New System.Drawing.Point(101, 225)
        txtDecorationSupplierPhone.MaxLength = 100
        txtDecorationSupplierPhone.Name = "txtDecorationSupplierPhone"
        txtDecorationSupplierPhone.Size = New System.Drawing.Size(251, 20)
        txtDecorationSupplierPhone.TabIndex = 58
        Label80.ForeColor = System.Drawing.Color.Black
        Label80.Location = New System.Drawing.Point(22, 187)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(73, 36)
        Label80.TabIndex = 57
        Label80.Text = "Supplier mail:"
        Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationSupplierMail.Location = New System.Drawing.Point(101, 196)
        txtDecorationSupplierMail.MaxLength = 100
        txtDecorationSupplierMail.Name = "txtDecorationSupplierMail"
        txtDecorationSupplierMail.Size = New System.Drawing.Size(251, 20)
        txtDecorationSupplierMail.TabIndex = 56
        Label79.ForeColor = System.Drawing.Color.Black
        Label79.Location = New System.Drawing.Point(22, 156)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(73, 36)
        Label79.TabIndex = 55
        Label79.Text = "Decoration Supplier:"
        Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationSupplier.Location = New System.Drawing.Point(101, 165)
        txtDecorationSupplier.MaxLength = 100
        txtDecorationSupplier.Name = "txtDecorationSupplier"
        txtDecorationSupplier.Size = New System.Drawing.Size(251, 20)
        txtDecorationSupplier.TabIndex = 54
        cmdCalcDecorationPrice.Image = CType(resources.GetObject("cmdCalcDecorationPrice.Image"), System.Drawing.Image)
        cmdCalcDecorationPrice.Location = New System.Drawing.Point(186, 118)
        cmdCalcDecorationPrice.Name = "cmdCalcDecorationPrice"
        cmdCalcDecorationPrice.Size = New System.Drawing.Size(30, 40)
        cmdCalcDecorationPrice.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.cmdCalcDecorationPrice, "Calculate sum cost")
        cmdCalcDecorationPrice.UseVisualStyleBackColor = True
        Label78.ForeColor = System.Drawing.Color.Black
        Label78.Location = New System.Drawing.Point(22, 120)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(73, 36)
        Label78.TabIndex = 52
        Label78.Text = "Sum Price:"
        Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationSumPrice.Location = New System.Drawing.Point(101, 136)
        txtDecorationSumPrice.Name = "txtDecorationSumPrice"
        txtDecorationSumPrice.Size = New System.Drawing.Size(79, 20)
        txtDecorationSumPrice.TabIndex = 51
        txtDecorationSumPrice.Text = "0"
        txtDecorationSumPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label77.ForeColor = System.Drawing.Color.Black
        Label77.Location = New System.Drawing.Point(22, 84)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(73, 36)
        Label77.TabIndex = 50
        Label77.Text = "Price A Piece:"
        Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationPrice.Location = New System.Drawing.Point(101, 100)
        txtDecorationPrice.Name = "txtDecorationPrice"
        txtDecorationPrice.Size = New System.Drawing.Size(79, 20)
        txtDecorationPrice.TabIndex = 49
        txtDecorationPrice.Text = "0"
        txtDecorationPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label76.ForeColor = System.Drawing.Color.Black
        Label76.Location = New System.Drawing.Point(22, 56)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(73, 36)
        Label76.TabIndex = 48
        Label76.Text = "Quantity:"
        Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationQuantity.Location = New System.Drawing.Point(101, 65)
        txtDecorationQuantity.Name = "txtDecorationQuantity"
        txtDecorationQuantity.Size = New System.Drawing.Size(79, 20)
        txtDecorationQuantity.TabIndex = 47
        txtDecorationQuantity.Text = "0"
        txtDecorationQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label75.ForeColor = System.Drawing.Color.Black
        Label75.Location = New System.Drawing.Point(22, 20)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(73, 36)
        Label75.TabIndex = 46
        Label75.Text = "Decoration Name:"
        Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtDecorationName.Location = New System.Drawing.Point(101, 29)
        txtDecorationName.MaxLength = 100
        txtDecorationName.Name = "txtDecorationName"
        txtDecorationName.Size = New System.Drawing.Size(251, 20)
        txtDecorationName.TabIndex = 45
        Label74.ForeColor = System.Drawing.Color.Black
        Label74.Location = New System.Drawing.Point(6, 26)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(96, 30)
        Label74.TabIndex = 42
        Label74.Text = "Items"
        Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ListDecorations_1.FormattingEnabled = True
        ListDecorations_1.Location = New System.Drawing.Point(70, 72)
        ListDecorations_1.Name = "ListDecorations_1"
        ListDecorations_1.Size = New System.Drawing.Size(32, 446)
        ListDecorations_1.TabIndex = 41
        ListDecorations_1.Visible = False
        ListDecorations.FormattingEnabled = True
        ListDecorations.HorizontalScrollbar = True
        ListDecorations.Location = New System.Drawing.Point(6, 59)
        ListDecorations.Name = "ListDecorations"
        ListDecorations.Size = New System.Drawing.Size(96, 459)
        ListDecorations.TabIndex = 40
        TabPage5.BackColor = System.Drawing.Color.AliceBlue
        TabPage5.Controls.Add(Me.Frame11)
        TabPage5.Location = New System.Drawing.Point(4, 58)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New System.Windows.Forms.Padding(3)
        TabPage5.Size = New System.Drawing.Size(525, 587)
        TabPage5.TabIndex = 4
        TabPage5.Text = "Entertainment"
        Frame11.BackColor = System.Drawing.Color.AliceBlue
        Frame11.Controls.Add(Me.Label72)
        Frame11.Controls.Add(Me.txtEntertainmentSumCost)
        Frame11.Controls.Add(Me.GroupBox23)
        Frame11.Controls.Add(Me.Label63)
        Frame11.Controls.Add(Me.ListEntertainment_1)
        Frame11.Controls.Add(Me.ListEntertainment)
        Frame11.ForeColor = System.Drawing.Color.Red
        Frame11.Location = New System.Drawing.Point(16, 14)
        Frame11.Name = "Frame11"
        Frame11.Size = New System.Drawing.Size(492, 556)
        Frame11.TabIndex = 1
        Frame11.TabStop = False
        Frame11.Text = "Entertainment:"
        Label72.ForeColor = System.Drawing.Color.Black
        Label72.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Label72.Location = New System.Drawing.Point(154, 522)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(186, 18)
        Label72.TabIndex = 42
        Label72.Text = "Sum Entertainment Cost:"
        Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtEntertainmentSumCost.Location = New System.Drawing.Point(346, 520)
        txtEntertainmentSumCost.Name = "txtEntertainmentSumCost"
        txtEntertainmentSumCost.Size = New System.Drawing.Size(118, 20)
        txtEntertainmentSumCost.TabIndex = 41
        txtEntertainmentSumCost.Text = "0"
        txtEntertainmentSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        GroupBox23.Controls.Add(Me.Label285)
        GroupBox23.Controls.Add(Me.dpEntertainmentDate)
        GroupBox23.Controls.Add(Me.txtEntertainmentDate)
        GroupBox23.Controls.Add(Me.cmdEntertainmentMail)
        GroupBox23.Controls.Add(Me.Label86)
        GroupBox23.Controls.Add(Me.txtEntertainmentNote)
        GroupBox23.Controls.Add(Me.Label73)
        GroupBox23.Controls.Add(Me.dpEntertainmentFromTime)
        GroupBox23.Controls.Add(Me.cmdEntertainmentDelete)
        GroupBox23.Controls.Add(Me.cmdEntertainmentNew)
        GroupBox23.Controls.Add(Me.Label71)
        GroupBox23.Controls.Add(Me.txtEntertainmentCost)
        GroupBox23.Controls.Add(Me.Label70)
        GroupBox23.Controls.Add(Me.txtEntertainmentBureauContact)
        GroupBox23.Controls.Add(Me.Label69)
        GroupBox23.Controls.Add(Me.txtEntertainmentBureauPhone)
        GroupBox23.Controls.Add(Me.Label68)
        GroupBox23.Controls.Add(Me.txtEntertainmentBureauMail)
        GroupBox23.Controls.Add(Me.Label67)
        GroupBox23.Controls.Add(Me.txtEntertainmentBureau)
        GroupBox23.Controls.Add(Me.Label66)
        GroupBox23.Controls.Add(Me.Label65)
        GroupBox23.Controls.Add(Me.txtEntertainmentPerformer)
        GroupBox23.Controls.Add(Me.txtEntertainmentDuration)
        GroupBox23.Controls.Add(Me.Label64)
        GroupBox23.Controls.Add(Me.txtEntertainmentFromTime)
        GroupBox23.Location = New System.Drawing.Point(105, 35)
        GroupBox23.Name = "GroupBox23"
        GroupBox23.Size = New System.Drawing.Size(381, 455)
        GroupBox23.TabIndex = 40
        GroupBox23.TabStop = False
        Label285.ForeColor = System.Drawing.Color.Black
        Label285.Location = New System.Drawing.Point(6, 23)
        Label285.Name = "Label285"
        Label285.Size = New System.Drawing.Size(73, 19)
        Label285.TabIndex = 75
        Label285.Tag = "to"
        Label285.Text = "Date:"
        Label285.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        dpEntertainmentDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        dpEntertainmentDate.Location = New System.Drawing.Point(89, 22)
        dpEntertainmentDate.Name = "dpEntertainmentDate"
        dpEntertainmentDate.ShowUpDown = True
        dpEntertainmentDate.Size = New System.Drawing.Size(77, 20)
        dpEntertainmentDate.TabIndex = 74
        dpEntertainmentDate.Visible = False
        txtEntertainmentDate.Location = New System.Drawing.Point(89, 22)
        txtEntertainmentDate.Name = "txtEntertainmentDate"
        txtEntertainmentDate.Size = New System.Drawing.Size(77, 20)
        txtEntertainmentDate.TabIndex = 73
        txtEntertainmentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        cmdEntertainmentMail.ForeColor = System.Drawing.Color.Black
        cmdEntertainmentMail.Image = CType(resources.GetObject("cmdEntertainmentMail.Image"), System.Drawing.Image)
        cmdEntertainmentMail.Location = New System.Drawing.Point(342, 128)
        cmdEntertainmentMail.Name = "cmdEntertainmentMail"
        cmdEntertainmentMail.Size = New System.Drawing.Size(28, 22)
        cmdEntertainmentMail.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.cmdEntertainmentMail, "Send Mail to Entertainment Bureau")
        cmdEntertainmentMail.UseVisualStyleBackColor = True
        Label86.ForeColor = System.Drawing.Color.Black
        Label86.Location = New System.Drawing.Point(10, 281)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(73, 34)
        Label86.TabIndex = 61
        Label86.Text = "Entertainment Note:"
        Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentNote.Location = New System.Drawing.Point(89, 281)
        txtEntertainmentNote.MaxLength = 50
        txtEntertainmentNote.Multiline = True
        txtEntertainmentNote.Name = "txtEntertainmentNote"
        txtEntertainmentNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtEntertainmentNote.Size = New System.Drawing.Size(251, 127)
        txtEntertainmentNote.TabIndex = 60
        Label73.ForeColor = System.Drawing.Color.Black
        Label73.Location = New System.Drawing.Point(172, 53)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(73, 19)
        Label73.TabIndex = 59
        Label73.Text = "Hours"
        Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        dpEntertainmentFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        dpEntertainmentFromTime.Location = New System.Drawing.Point(263, 23)
        dpEntertainmentFromTime.Name = "dpEntertainmentFromTime"
        dpEntertainmentFromTime.ShowUpDown = True
        dpEntertainmentFromTime.Size = New System.Drawing.Size(77, 20)
        dpEntertainmentFromTime.TabIndex = 58
        dpEntertainmentFromTime.Visible = False
        cmdEntertainmentDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdEntertainmentDelete.Image = CType(resources.GetObject("cmdEntertainmentDelete.Image"), System.Drawing.Image)
        cmdEntertainmentDelete.Location = New System.Drawing.Point(55, 415)
        cmdEntertainmentDelete.Name = "cmdEntertainmentDelete"
        cmdEntertainmentDelete.Size = New System.Drawing.Size(28, 25)
        cmdEntertainmentDelete.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.cmdEntertainmentDelete, "Delete marked Entertainment record")
        cmdEntertainmentDelete.UseVisualStyleBackColor = True
        cmdEntertainmentNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdEntertainmentNew.Image = CType(resources.GetObject("cmdEntertainmentNew.Image"), System.Drawing.Image)
        cmdEntertainmentNew.Location = New System.Drawing.Point(21, 414)
        cmdEntertainmentNew.Name = "cmdEntertainmentNew"
        cmdEntertainmentNew.Size = New System.Drawing.Size(28, 26)
        cmdEntertainmentNew.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.cmdEntertainmentNew, "Make a new Entertainment record")
        cmdEntertainmentNew.UseVisualStyleBackColor = True
        Label71.ForeColor = System.Drawing.Color.Black
        Label71.Location = New System.Drawing.Point(10, 236)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(247, 34)
        Label71.TabIndex = 54
        Label71.Text = "Entertainment Cost:"
        Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentCost.Location = New System.Drawing.Point(263, 244)
        txtEntertainmentCost.Name = "txtEntertainmentCost"
        txtEntertainmentCost.Size = New System.Drawing.Size(77, 20)
        txtEntertainmentCost.TabIndex = 53
        txtEntertainmentCost.Text = "0"
        txtEntertainmentCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label70.ForeColor = System.Drawing.Color.Black
        Label70.Location = New System.Drawing.Point(8, 193)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(73, 29)
        Label70.TabIndex = 52
        Label70.Text = "Bureau Contact:"
        Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentBureauContact.Location = New System.Drawing.Point(89, 198)
        txtEntertainmentBureauContact.MaxLength = 50
        txtEntertainmentBureauContact.Name = "txtEntertainmentBureauContact"
        txtEntertainmentBureauContact.Size = New System.Drawing.Size(251, 20)
        txtEntertainmentBureauContact.TabIndex = 51
        Label69.ForeColor = System.Drawing.Color.Black
        Label69.Location = New System.Drawing.Point(8, 157)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(73, 29)
        Label69.TabIndex = 50
        Label69.Text = "Bureau Phone:"
        Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentBureauPhone.Location = New System.Drawing.Point(89, 162)
        txtEntertainmentBureauPhone.MaxLength = 50
        txtEntertainmentBureauPhone.Name = "txtEntertainmentBureauPhone"
        txtEntertainmentBureauPhone.Size = New System.Drawing.Size(251, 20)
        txtEntertainmentBureauPhone.TabIndex = 49
        Label68.ForeColor = System.Drawing.Color.Black
        Label68.Location = New System.Drawing.Point(10, 131)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(73, 19)
        Label68.TabIndex = 48
        Label68.Text = "Bureau Mail:"
        Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentBureauMail.Location = New System.Drawing.Point(89, 130)
        txtEntertainmentBureauMail.MaxLength = 100
        txtEntertainmentBureauMail.Name = "txtEntertainmentBureauMail"
        txtEntertainmentBureauMail.Size = New System.Drawing.Size(251, 20)
        txtEntertainmentBureauMail.TabIndex = 47
        Label67.ForeColor = System.Drawing.Color.Black
        Label67.Location = New System.Drawing.Point(10, 104)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(73, 19)
        Label67.TabIndex = 46
        Label67.Text = "Bureau:"
        Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentBureau.Location = New System.Drawing.Point(89, 104)
        txtEntertainmentBureau.MaxLength = 100
        txtEntertainmentBureau.Name = "txtEntertainmentBureau"
        txtEntertainmentBureau.Size = New System.Drawing.Size(251, 20)
        txtEntertainmentBureau.TabIndex = 45
        Label66.ForeColor = System.Drawing.Color.Black
        Label66.Location = New System.Drawing.Point(10, 79)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(73, 19)
        Label66.TabIndex = 44
        Label66.Text = "Performer:"
        Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label65.ForeColor = System.Drawing.Color.Black
        Label65.Location = New System.Drawing.Point(10, 53)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(73, 19)
        Label65.TabIndex = 43
        Label65.Text = "Duration:"
        Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentPerformer.Location = New System.Drawing.Point(89, 78)
        txtEntertainmentPerformer.MaxLength = 100
        txtEntertainmentPerformer.Name = "txtEntertainmentPerformer"
        txtEntertainmentPerformer.Size = New System.Drawing.Size(251, 20)
        txtEntertainmentPerformer.TabIndex = 42
        txtEntertainmentDuration.Location = New System.Drawing.Point(89, 52)
        txtEntertainmentDuration.Name = "txtEntertainmentDuration"
        txtEntertainmentDuration.Size = New System.Drawing.Size(77, 20)
        txtEntertainmentDuration.TabIndex = 41
        txtEntertainmentDuration.Text = "0"
        txtEntertainmentDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Label64.ForeColor = System.Drawing.Color.Black
        Label64.Location = New System.Drawing.Point(184, 22)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(73, 19)
        Label64.TabIndex = 40
        Label64.Text = "From Time:"
        Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtEntertainmentFromTime.Location = New System.Drawing.Point(263, 21)
        txtEntertainmentFromTime.Name = "txtEntertainmentFromTime"
        txtEntertainmentFromTime.Size = New System.Drawing.Size(77, 20)
        txtEntertainmentFromTime.TabIndex = 0
        txtEntertainmentFromTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Label63.ForeColor = System.Drawing.Color.Black
        Label63.Location = New System.Drawing.Point(15, 35)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(68, 30)
        Label63.TabIndex = 39
        Label63.Text = "From Time"
        Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ListEntertainment_1.FormattingEnabled = True
        ListEntertainment_1.Location = New System.Drawing.Point(51, 81)
        ListEntertainment_1.Name = "ListEntertainment_1"
        ListEntertainment_1.Size = New System.Drawing.Size(32, 459)
        ListEntertainment_1.TabIndex = 1
        ListEntertainment_1.Visible = False
        ListEntertainment.FormattingEnabled = True
        ListEntertainment.Location = New System.Drawing.Point(18, 68)
        ListEntertainment.Name = "ListEntertainment"
        ListEntertainment.Size = New System.Drawing.Size(65, 472)
        ListEntertainment.TabIndex = 0
        TabPage6.BackColor = System.Drawing.Color.AliceBlue
        TabPage6.Controls.Add(Me.Frame12)
        TabPage6.Location = New System.Drawing.Point(4, 58)
        TabPage6.Name = "TabPage6"
        TabPage6.Padding = New System.Windows.Forms.Padding(3)
        TabPage6.Size = New System.Drawing.Size(525, 587)
        TabPage6.TabIndex = 5
        TabPage6.Text = "Location"
        Frame12.Controls.Add(Me.Label286)
        Frame12.Controls.Add(Me.txtLocationCostSum)
        Frame12.Controls.Add(Me.cmdDeleteLocation)
        Frame12.Controls.Add(Me.cmdNewLocation)
        Frame12.Controls.Add(Me.lstLocation_1)
        Frame12.Controls.Add(Me.lstLocation)
        Frame12.Controls.Add(Me.cmdLocationMail)
        Frame12.Controls.Add(Me.dpRentTimeTo)
        Frame12.Controls.Add(Me.dpRentTimeFrom)
        Frame12.Controls.Add(Me.dpRentDateTo)
        Frame12.Controls.Add(Me.dpRentDateFrom)
        Frame12.Controls.Add(Me.Label105)
        Frame12.Controls.Add(Me.txtLocationLessorContact)
        Frame12.Controls.Add(Me.Label104)
        Frame12.Controls.Add(Me.Label103)
        Frame12.Controls.Add(Me.txtLocationLessorPhone)
        Frame12.Controls.Add(Me.txtLocationLessorMail)
        Frame12.Controls.Add(Me.Label102)
        Frame12.Controls.Add(Me.txtLocationLessor)
        Frame12.Controls.Add(Me.Label101)
        Frame12.Controls.Add(Me.txtLocationCost)
        Frame12.Controls.Add(Me.Label100)
        Frame12.Controls.Add(Me.txtLocationNote)
        Frame12.Controls.Add(Me.Label98)
        Frame12.Controls.Add(Me.txtRentTimeTo)
        Frame12.Controls.Add(Me.Label99)
        Frame12.Controls.Add(Me.txtRentTimeFrom)
        Frame12.Controls.Add(Me.Label97)
        Frame12.Controls.Add(Me.txtRentDateTo)
        Frame12.Controls.Add(Me.Label96)
        Frame12.Controls.Add(Me.txtRentDateFrom)
        Frame12.Controls.Add(Me.txtLocationAddress)
        Frame12.Controls.Add(Me.Label95)
        Frame12.Controls.Add(Me.Label94)
        Frame12.Controls.Add(Me.txtLocationName)
        Frame12.ForeColor = System.Drawing.Color.Red
        Frame12.Location = New System.Drawing.Point(17, 19)
        Frame12.Name = "Frame12"
        Frame12.Size = New System.Drawing.Size(492, 562)
        Frame12.TabIndex = 1
        Frame12.TabStop = False
        Frame12.Text = "Location / Premicies:"
        Label286.ForeColor = System.Drawing.Color.Black
        Label286.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Label286.Location = New System.Drawing.Point(165, 525)
        Label286.Name = "Label286"
        Label286.Size = New System.Drawing.Size(186, 18)
        Label286.TabIndex = 85
        Label286.Text = "Sum Location cost:"
        Label286.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        txtLocationCostSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtLocationCostSum.Location = New System.Drawing.Point(357, 523)
        txtLocationCostSum.Name = "txtLocationCostSum"
        txtLocationCostSum.Size = New System.Drawing.Size(118, 20)
        txtLocationCostSum.TabIndex = 84
        txtLocationCostSum.Text = "0"
        txtLocationCostSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        cmdDeleteLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdDeleteLocation.Image = CType(resources.GetObject("cmdDeleteLocation.Image"), System.Drawing.Image)
        cmdDeleteLocation.Location = New System.Drawing.Point(100, 518)
        cmdDeleteLocation.Name = "cmdDeleteLocation"
        cmdDeleteLocation.Size = New System.Drawing.Size(28, 25)
        cmdDeleteLocation.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.cmdDeleteLocation, "Delete marked Entertainment record")
        cmdDeleteLocation.UseVisualStyleBackColor = True
        cmdNewLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdNewLocation.Image = CType(resources.GetObject("cmdNewLocation.Image"), System.Drawing.Image)
        cmdNewLocation.Location = New System.Drawing.Point(66, 517)
        cmdNewLocation.Name = "cmdNewLocation"
        cmdNewLocation.Size = New System.Drawing.Size(28, 26)
        cmdNewLocation.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.cmdNewLocation, "Make a new Entertainment record")
        cmdNewLocation.UseVisualStyleBackColor = True
        lstLocation_1.FormattingEnabled = True
        lstLocation_1.HorizontalScrollbar = True
        lstLocation_1.Location = New System.Drawing.Point(431, 19)
        lstLocation_1.Name = "lstLocation_1"
        lstLocation_1.Size = New System.Drawing.Size(56, 212)
        lstLocation_1.TabIndex = 81
        lstLocation.FormattingEnabled = True
        lstLocation.HorizontalScrollbar = True
        lstLocation.Location = New System.Drawing.Point(358, 19)
        lstLocation.Name = "lstLocation"
        lstLocation.Size = New System.Drawing.Size(128, 225)
        lstLocation.TabIndex = 80
        cmdLocationMail.ForeColor = System.Drawing.Color.Black
        cmdLocationMail.Image = CType(resources.GetObject("cmdLocationMail.Image"), System.Drawing.Image)
    End Sub

End Class
