Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParty))

        '
        'txtValueCutlery
        '
        Me.txtValueCutlery.Location = New System.Drawing.Point(361, 41)
        Me.txtValueCutlery.Name = "txtValueCutlery"
        Me.txtValueCutlery.Size = New System.Drawing.Size(117, 20)
        Me.txtValueCutlery.TabIndex = 9
        Me.txtValueCutlery.Text = "0"
        Me.txtValueCutlery.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(9, 66)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(84, 42)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Supplies:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCutlery
        '
        Me.txtCutlery.Location = New System.Drawing.Point(102, 65)
        Me.txtCutlery.Multiline = True
        Me.txtCutlery.Name = "txtCutlery"
        Me.txtCutlery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCutlery.Size = New System.Drawing.Size(238, 35)
        Me.txtCutlery.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(9, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(257, 16)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Supplier Name:"
        '
        'txtSupplierCutlery
        '
        Me.txtSupplierCutlery.Location = New System.Drawing.Point(15, 41)
        Me.txtSupplierCutlery.MaxLength = 100
        Me.txtSupplierCutlery.Name = "txtSupplierCutlery"
        Me.txtSupplierCutlery.Size = New System.Drawing.Size(325, 20)
        Me.txtSupplierCutlery.TabIndex = 3
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Label46)
        Me.Frame5.Controls.Add(Me.txtValueBeverageChild)
        Me.Frame5.Controls.Add(Me.Label40)
        Me.Frame5.Controls.Add(Me.txtBeverage)
        Me.Frame5.Controls.Add(Me.Label41)
        Me.Frame5.Controls.Add(Me.txtValueBeverage)
        Me.Frame5.Controls.Add(Me.Label42)
        Me.Frame5.Controls.Add(Me.txtSupplierBeverage)
        Me.Frame5.ForeColor = System.Drawing.Color.Red
        Me.Frame5.Location = New System.Drawing.Point(12, 112)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(481, 104)
        Me.Frame5.TabIndex = 51
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Beverage:"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(358, 59)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(117, 16)
        Me.Label46.TabIndex = 18
        Me.Label46.Text = "Price pro Child:"
        '
        'txtValueBeverageChild
        '
        Me.txtValueBeverageChild.Location = New System.Drawing.Point(361, 78)
        Me.txtValueBeverageChild.Name = "txtValueBeverageChild"
        Me.txtValueBeverageChild.Size = New System.Drawing.Size(117, 20)
        Me.txtValueBeverageChild.TabIndex = 17
        Me.txtValueBeverageChild.Text = "0"
        Me.txtValueBeverageChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(9, 66)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(84, 20)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "Supplies:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBeverage
        '
        Me.txtBeverage.Location = New System.Drawing.Point(99, 61)
        Me.txtBeverage.Multiline = True
        Me.txtBeverage.Name = "txtBeverage"
        Me.txtBeverage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBeverage.Size = New System.Drawing.Size(241, 37)
        Me.txtBeverage.TabIndex = 15
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(358, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(117, 16)
        Me.Label41.TabIndex = 14
        Me.Label41.Text = "Price pro Adult:"
        '
        'txtValueBeverage
        '
        Me.txtValueBeverage.Location = New System.Drawing.Point(358, 35)
        Me.txtValueBeverage.Name = "txtValueBeverage"
        Me.txtValueBeverage.Size = New System.Drawing.Size(117, 20)
        Me.txtValueBeverage.TabIndex = 13
        Me.txtValueBeverage.Text = "0"
        Me.txtValueBeverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(9, 18)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(257, 16)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Supplier Name:"
        '
        'txtSupplierBeverage
        '
        Me.txtSupplierBeverage.Location = New System.Drawing.Point(12, 35)
        Me.txtSupplierBeverage.MaxLength = 100
        Me.txtSupplierBeverage.Name = "txtSupplierBeverage"
        Me.txtSupplierBeverage.Size = New System.Drawing.Size(328, 20)
        Me.txtSupplierBeverage.TabIndex = 3
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.Label45)
        Me.Frame4.Controls.Add(Me.txtValueFoodChild)
        Me.Frame4.Controls.Add(Me.Label33)
        Me.Frame4.Controls.Add(Me.txtValueFood)
        Me.Frame4.Controls.Add(Me.Label32)
        Me.Frame4.Controls.Add(Me.txtFood)
        Me.Frame4.Controls.Add(Me.Label28)
        Me.Frame4.Controls.Add(Me.txtSupplierFood)
        Me.Frame4.ForeColor = System.Drawing.Color.Red
        Me.Frame4.Location = New System.Drawing.Point(12, 3)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(481, 107)
        Me.Frame4.TabIndex = 50
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Food:"
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(358, 66)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(117, 16)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Price pro Child:"
        '
        'txtValueFoodChild
        '
        Me.txtValueFoodChild.Location = New System.Drawing.Point(358, 83)
        Me.txtValueFoodChild.Name = "txtValueFoodChild"
        Me.txtValueFoodChild.Size = New System.Drawing.Size(117, 20)
        Me.txtValueFoodChild.TabIndex = 7
        Me.txtValueFoodChild.Text = "0"
        Me.txtValueFoodChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(358, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(117, 16)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Price pro Adult:"
        '
        'txtValueFood
        '
        Me.txtValueFood.Location = New System.Drawing.Point(358, 37)
        Me.txtValueFood.Name = "txtValueFood"
        Me.txtValueFood.Size = New System.Drawing.Size(117, 20)
        Me.txtValueFood.TabIndex = 5
        Me.txtValueFood.Text = "0"
        Me.txtValueFood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(6, 66)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 35)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Supplies:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFood
        '
        Me.txtFood.Location = New System.Drawing.Point(102, 63)
        Me.txtFood.Multiline = True
        Me.txtFood.Name = "txtFood"
        Me.txtFood.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFood.Size = New System.Drawing.Size(238, 38)
        Me.txtFood.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(12, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(257, 16)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Supplier Name:"
        '
        'txtSupplierFood
        '
        Me.txtSupplierFood.Location = New System.Drawing.Point(15, 37)
        Me.txtSupplierFood.MaxLength = 100
        Me.txtSupplierFood.Name = "txtSupplierFood"
        Me.txtSupplierFood.Size = New System.Drawing.Size(325, 20)
        Me.txtSupplierFood.TabIndex = 0
        '
        'TabPage22
        '
        Me.TabPage22.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage22.Controls.Add(Me.TabControl3)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.Size = New System.Drawing.Size(505, 549)
        Me.TabPage22.TabIndex = 1
        Me.TabPage22.Text = "Cook Yourself"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage23)
        Me.TabControl3.Controls.Add(Me.TabPage24)
        Me.TabControl3.Controls.Add(Me.TabPage27)
        Me.TabControl3.Location = New System.Drawing.Point(8, 11)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(483, 526)
        Me.TabControl3.TabIndex = 0
        '
        'TabPage23
        '
        Me.TabPage23.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage23.Controls.Add(Me.Label229)
        Me.TabPage23.Controls.Add(Me.txtFoodSumCost)
        Me.TabPage23.Controls.Add(Me.GroupBox1)
        Me.TabPage23.Controls.Add(Me.cmdRecipes)
        Me.TabPage23.Controls.Add(Me.Frame26)
        Me.TabPage23.Controls.Add(Me.ListFood_1)
        Me.TabPage23.Controls.Add(Me.Label220)
        Me.TabPage23.Controls.Add(Me.ListFood)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(475, 500)
        Me.TabPage23.TabIndex = 0
        Me.TabPage23.Text = "Food"
        '
        'Label229
        '
        Me.Label229.ForeColor = System.Drawing.Color.Black
        Me.Label229.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label229.Location = New System.Drawing.Point(143, 471)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(186, 18)
        Me.Label229.TabIndex = 75
        Me.Label229.Text = "Sum Food Cost:"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodSumCost
        '
        Me.txtFoodSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoodSumCost.Location = New System.Drawing.Point(340, 471)
        Me.txtFoodSumCost.Name = "txtFoodSumCost"
        Me.txtFoodSumCost.Size = New System.Drawing.Size(118, 20)
        Me.txtFoodSumCost.TabIndex = 74
        Me.txtFoodSumCost.Text = "0"
        Me.txtFoodSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIngredients)
        Me.GroupBox1.Controls.Add(Me.ListRecipes_1)
        Me.GroupBox1.Controls.Add(Me.Label227)
        Me.GroupBox1.Controls.Add(Me.Label226)
        Me.GroupBox1.Controls.Add(Me.ListRecipes)
        Me.GroupBox1.Controls.Add(Me.Label228)
        Me.GroupBox1.Controls.Add(Me.lstTypeID)
        Me.GroupBox1.Controls.Add(Me.cboRecipeType)
        Me.GroupBox1.Location = New System.Drawing.Point(146, 253)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(315, 213)
        Me.GroupBox1.TabIndex = 73
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'txtIngredients
        '
        Me.txtIngredients.Location = New System.Drawing.Point(16, 135)
        Me.txtIngredients.Multiline = True
        Me.txtIngredients.Name = "txtIngredients"
        Me.txtIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIngredients.Size = New System.Drawing.Size(290, 68)
        Me.txtIngredients.TabIndex = 80
        '
        'ListRecipes_1
        '
        Me.ListRecipes_1.FormattingEnabled = True
        Me.ListRecipes_1.Location = New System.Drawing.Point(270, 57)
        Me.ListRecipes_1.Name = "ListRecipes_1"
        Me.ListRecipes_1.Size = New System.Drawing.Size(36, 56)
        Me.ListRecipes_1.TabIndex = 79
        Me.ListRecipes_1.Visible = False
        '
        'Label227
        '
        Me.Label227.ForeColor = System.Drawing.Color.Black
        Me.Label227.Location = New System.Drawing.Point(13, 116)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(131, 16)
        Me.Label227.TabIndex = 78
        Me.Label227.Text = "Ingredients:"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label226
        '
        Me.Label226.ForeColor = System.Drawing.Color.Black
        Me.Label226.Location = New System.Drawing.Point(10, 41)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(131, 16)
        Me.Label226.TabIndex = 77
        Me.Label226.Text = "Recipes:"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListRecipes
        '
        Me.ListRecipes.FormattingEnabled = True
        Me.ListRecipes.Location = New System.Drawing.Point(13, 57)
        Me.ListRecipes.Name = "ListRecipes"
        Me.ListRecipes.Size = New System.Drawing.Size(293, 56)
        Me.ListRecipes.TabIndex = 76
        '
        'Label228
        '
        Me.Label228.ForeColor = System.Drawing.Color.Black
        Me.Label228.Location = New System.Drawing.Point(17, 19)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(131, 16)
        Me.Label228.TabIndex = 75
        Me.Label228.Text = "Recipe Type:"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstTypeID
        '
        Me.lstTypeID.FormattingEnabled = True
        Me.lstTypeID.Location = New System.Drawing.Point(154, 18)
        Me.lstTypeID.Name = "lstTypeID"
        Me.lstTypeID.Size = New System.Drawing.Size(111, 17)
        Me.lstTypeID.TabIndex = 74
        Me.lstTypeID.Visible = False
        '
        'cboRecipeType
        '
        Me.cboRecipeType.FormattingEnabled = True
        Me.cboRecipeType.Location = New System.Drawing.Point(154, 14)
        Me.cboRecipeType.Name = "cboRecipeType"
        Me.cboRecipeType.Size = New System.Drawing.Size(152, 21)
        Me.cboRecipeType.TabIndex = 73
        '
        'cmdRecipes
        '
        Me.cmdRecipes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecipes.Location = New System.Drawing.Point(142, 210)
        Me.cmdRecipes.Name = "cmdRecipes"
        Me.cmdRecipes.Size = New System.Drawing.Size(320, 30)
        Me.cmdRecipes.TabIndex = 72
        Me.cmdRecipes.Text = "&Show Food Recipes"
        Me.cmdRecipes.UseVisualStyleBackColor = True
        '
        'Frame26
        '
        Me.Frame26.Controls.Add(Me.cmdCalcFood)
        Me.Frame26.Controls.Add(Me.cmdFoodDelete)
        Me.Frame26.Controls.Add(Me.cmdFoodNew)
        Me.Frame26.Controls.Add(Me.Label224)
        Me.Frame26.Controls.Add(Me.txtFoodNotes)
        Me.Frame26.Controls.Add(Me.Label223)
        Me.Frame26.Controls.Add(Me.txtFoodSumPrice)
        Me.Frame26.Controls.Add(Me.Label222)
        Me.Frame26.Controls.Add(Me.txtFoodPrice)
        Me.Frame26.Controls.Add(Me.Label221)
        Me.Frame26.Controls.Add(Me.txtFoodQuantity)
        Me.Frame26.Controls.Add(Me.Label225)
        Me.Frame26.Controls.Add(Me.txtFoodName)
        Me.Frame26.Location = New System.Drawing.Point(140, 25)
        Me.Frame26.Name = "Frame26"
        Me.Frame26.Size = New System.Drawing.Size(322, 179)
        Me.Frame26.TabIndex = 71
        Me.Frame26.TabStop = False
        '
        'cmdCalcFood
        '
        Me.cmdCalcFood.Image = CType(resources.GetObject("cmdCalcFood.Image"), System.Drawing.Image)
        Me.cmdCalcFood.Location = New System.Drawing.Point(254, 78)
        Me.cmdCalcFood.Name = "cmdCalcFood"
        Me.cmdCalcFood.Size = New System.Drawing.Size(30, 40)
        Me.cmdCalcFood.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.cmdCalcFood, "Calculate sum cost")
        Me.cmdCalcFood.UseVisualStyleBackColor = True
        '
        'cmdFoodDelete
        '
        Me.cmdFoodDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFoodDelete.Image = CType(resources.GetObject("cmdFoodDelete.Image"), System.Drawing.Image)
        Me.cmdFoodDelete.Location = New System.Drawing.Point(38, 142)
        Me.cmdFoodDelete.Name = "cmdFoodDelete"
        Me.cmdFoodDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdFoodDelete.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.cmdFoodDelete, "Delete marked Food record")
        Me.cmdFoodDelete.UseVisualStyleBackColor = True
        '
        'cmdFoodNew
        '
        Me.cmdFoodNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFoodNew.Image = CType(resources.GetObject("cmdFoodNew.Image"), System.Drawing.Image)
        Me.cmdFoodNew.Location = New System.Drawing.Point(11, 141)
        Me.cmdFoodNew.Name = "cmdFoodNew"
        Me.cmdFoodNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdFoodNew.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.cmdFoodNew, "Make a new Food record")
        Me.cmdFoodNew.UseVisualStyleBackColor = True
        '
        'Label224
        '
        Me.Label224.ForeColor = System.Drawing.Color.Black
        Me.Label224.Location = New System.Drawing.Point(12, 128)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(131, 16)
        Me.Label224.TabIndex = 55
        Me.Label224.Text = "Note:"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodNotes
        '
        Me.txtFoodNotes.Location = New System.Drawing.Point(143, 125)
        Me.txtFoodNotes.Multiline = True
        Me.txtFoodNotes.Name = "txtFoodNotes"
        Me.txtFoodNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFoodNotes.Size = New System.Drawing.Size(169, 42)
        Me.txtFoodNotes.TabIndex = 54
        '
        'Label223
        '
        Me.Label223.ForeColor = System.Drawing.Color.Black
        Me.Label223.Location = New System.Drawing.Point(12, 102)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(131, 16)
        Me.Label223.TabIndex = 53
        Me.Label223.Text = "Sum Price:"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodSumPrice
        '
        Me.txtFoodSumPrice.Location = New System.Drawing.Point(143, 99)
        Me.txtFoodSumPrice.Name = "txtFoodSumPrice"
        Me.txtFoodSumPrice.Size = New System.Drawing.Size(105, 20)
        Me.txtFoodSumPrice.TabIndex = 52
        Me.txtFoodSumPrice.Text = "0"
        Me.txtFoodSumPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label222
        '
        Me.Label222.ForeColor = System.Drawing.Color.Black
        Me.Label222.Location = New System.Drawing.Point(12, 74)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(131, 16)
        Me.Label222.TabIndex = 51
        Me.Label222.Text = "A Price:"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodPrice
        '
        Me.txtFoodPrice.Location = New System.Drawing.Point(143, 71)
        Me.txtFoodPrice.Name = "txtFoodPrice"
        Me.txtFoodPrice.Size = New System.Drawing.Size(105, 20)
        Me.txtFoodPrice.TabIndex = 50
        Me.txtFoodPrice.Text = "0"
        Me.txtFoodPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label221
        '
        Me.Label221.ForeColor = System.Drawing.Color.Black
        Me.Label221.Location = New System.Drawing.Point(12, 48)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(131, 16)
        Me.Label221.TabIndex = 49
        Me.Label221.Text = "Item Quantity:"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodQuantity
        '
        Me.txtFoodQuantity.Location = New System.Drawing.Point(143, 45)
        Me.txtFoodQuantity.Name = "txtFoodQuantity"
        Me.txtFoodQuantity.Size = New System.Drawing.Size(105, 20)
        Me.txtFoodQuantity.TabIndex = 48
        Me.txtFoodQuantity.Text = "0"
        Me.txtFoodQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label225
        '
        Me.Label225.ForeColor = System.Drawing.Color.Black
        Me.Label225.Location = New System.Drawing.Point(12, 22)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(131, 16)
        Me.Label225.TabIndex = 47
        Me.Label225.Text = "Item Name:"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodName
        '
        Me.txtFoodName.Location = New System.Drawing.Point(143, 19)
        Me.txtFoodName.Name = "txtFoodName"
        Me.txtFoodName.Size = New System.Drawing.Size(173, 20)
        Me.txtFoodName.TabIndex = 46
        '
        'ListFood_1
        '
        Me.ListFood_1.FormattingEnabled = True
        Me.ListFood_1.Location = New System.Drawing.Point(88, 25)
        Me.ListFood_1.Name = "ListFood_1"
        Me.ListFood_1.Size = New System.Drawing.Size(46, 472)
        Me.ListFood_1.TabIndex = 46
        Me.ListFood_1.Visible = False
        '
        'Label220
        '
        Me.Label220.ForeColor = System.Drawing.Color.Black
        Me.Label220.Location = New System.Drawing.Point(3, 6)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(131, 16)
        Me.Label220.TabIndex = 45
        Me.Label220.Text = "Food Items"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListFood
        '
        Me.ListFood.FormattingEnabled = True
        Me.ListFood.Location = New System.Drawing.Point(6, 25)
        Me.ListFood.Name = "ListFood"
        Me.ListFood.Size = New System.Drawing.Size(128, 472)
        Me.ListFood.TabIndex = 44
        '
        'TabPage24
        '
        Me.TabPage24.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage24.Controls.Add(Me.Label231)
        Me.TabPage24.Controls.Add(Me.txtBeverageSumCost)
        Me.TabPage24.Controls.Add(Me.GroupBox3)
        Me.TabPage24.Controls.Add(Me.cmdShowBeverage)
        Me.TabPage24.Controls.Add(Me.GroupBox2)
        Me.TabPage24.Controls.Add(Me.ListBeverage_1)
        Me.TabPage24.Controls.Add(Me.Label238)
        Me.TabPage24.Controls.Add(Me.ListBeverage)
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage24.Size = New System.Drawing.Size(475, 500)
        Me.TabPage24.TabIndex = 1
        Me.TabPage24.Text = "Beverage"
        '
        'Label231
        '
        Me.Label231.ForeColor = System.Drawing.Color.Black
        Me.Label231.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label231.Location = New System.Drawing.Point(172, 478)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(186, 18)
        Me.Label231.TabIndex = 59
        Me.Label231.Text = "Sum Beverage Cost:"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeverageSumCost
        '
        Me.txtBeverageSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeverageSumCost.Location = New System.Drawing.Point(364, 474)
        Me.txtBeverageSumCost.Name = "txtBeverageSumCost"
        Me.txtBeverageSumCost.Size = New System.Drawing.Size(104, 20)
        Me.txtBeverageSumCost.TabIndex = 58
        Me.txtBeverageSumCost.Text = "0"
        Me.txtBeverageSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtWineQuantity)
        Me.GroupBox3.Controls.Add(Me.Label251)
        Me.GroupBox3.Controls.Add(Me.txtWinePrice)
        Me.GroupBox3.Controls.Add(Me.txtWineDescription)
        Me.GroupBox3.Controls.Add(Me.ListWine_1)
        Me.GroupBox3.Controls.Add(Me.Label230)
        Me.GroupBox3.Controls.Add(Me.ListWine)
        Me.GroupBox3.Controls.Add(Me.Label232)
        Me.GroupBox3.Controls.Add(Me.cboWineType)
        Me.GroupBox3.Location = New System.Drawing.Point(144, 238)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(324, 227)
        Me.GroupBox3.TabIndex = 57
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'txtWineQuantity
        '
        Me.txtWineQuantity.Location = New System.Drawing.Point(9, 196)
        Me.txtWineQuantity.Name = "txtWineQuantity"
        Me.txtWineQuantity.Size = New System.Drawing.Size(79, 20)
        Me.txtWineQuantity.TabIndex = 84
        Me.txtWineQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label251
        '
        Me.Label251.ForeColor = System.Drawing.Color.Black
        Me.Label251.Location = New System.Drawing.Point(86, 200)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(131, 16)
        Me.Label251.TabIndex = 83
        Me.Label251.Text = "Price:"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWinePrice
        '
        Me.txtWinePrice.Location = New System.Drawing.Point(223, 196)
        Me.txtWinePrice.Name = "txtWinePrice"
        Me.txtWinePrice.Size = New System.Drawing.Size(88, 20)
        Me.txtWinePrice.TabIndex = 82
        Me.txtWinePrice.Text = "0"
        Me.txtWinePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWineDescription
        '
        Me.txtWineDescription.Location = New System.Drawing.Point(9, 139)
        Me.txtWineDescription.Multiline = True
        Me.txtWineDescription.Name = "txtWineDescription"
        Me.txtWineDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWineDescription.Size = New System.Drawing.Size(302, 49)
        Me.txtWineDescription.TabIndex = 81
        '
        'ListWine_1
        '
        Me.ListWine_1.FormattingEnabled = True
        Me.ListWine_1.Location = New System.Drawing.Point(223, 48)
        Me.ListWine_1.Name = "ListWine_1"
        Me.ListWine_1.Size = New System.Drawing.Size(65, 69)
        Me.ListWine_1.TabIndex = 80
        Me.ListWine_1.Visible = False
        '
        'Label230
        '
        Me.Label230.ForeColor = System.Drawing.Color.Black
        Me.Label230.Location = New System.Drawing.Point(6, 120)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(131, 16)
        Me.Label230.TabIndex = 79
        Me.Label230.Text = "Wine Description:"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListWine
        '
        Me.ListWine.FormattingEnabled = True
        Me.ListWine.Location = New System.Drawing.Point(9, 48)
        Me.ListWine.Name = "ListWine"
        Me.ListWine.Size = New System.Drawing.Size(298, 69)
        Me.ListWine.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.ListWine, "Click to show and copy")
        '
        'Label232
        '
        Me.Label232.ForeColor = System.Drawing.Color.Black
        Me.Label232.Location = New System.Drawing.Point(12, 18)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(131, 16)
        Me.Label232.TabIndex = 77
        Me.Label232.Text = "Wine Type:"
        Me.Label232.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWineType
        '
        Me.cboWineType.FormattingEnabled = True
        Me.cboWineType.Location = New System.Drawing.Point(149, 13)
        Me.cboWineType.Name = "cboWineType"
        Me.cboWineType.Size = New System.Drawing.Size(162, 21)
        Me.cboWineType.TabIndex = 76
        '
        'cmdShowBeverage
        '
        Me.cmdShowBeverage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowBeverage.Location = New System.Drawing.Point(140, 198)
        Me.cmdShowBeverage.Name = "cmdShowBeverage"
        Me.cmdShowBeverage.Size = New System.Drawing.Size(329, 30)
        Me.cmdShowBeverage.TabIndex = 56
        Me.cmdShowBeverage.Text = "&Show Wine Information"
        Me.cmdShowBeverage.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdBeverageDelete)
        Me.GroupBox2.Controls.Add(Me.cmdBeverageNew)
        Me.GroupBox2.Controls.Add(Me.cmdCalcWine)
        Me.GroupBox2.Controls.Add(Me.Label233)
        Me.GroupBox2.Controls.Add(Me.txtBeverageNotes)
        Me.GroupBox2.Controls.Add(Me.Label234)
        Me.GroupBox2.Controls.Add(Me.txtBeverageSumPrice)
        Me.GroupBox2.Controls.Add(Me.Label235)
        Me.GroupBox2.Controls.Add(Me.txtBeveragePrice)
        Me.GroupBox2.Controls.Add(Me.Label236)
        Me.GroupBox2.Controls.Add(Me.txtBeverageQuantity)
        Me.GroupBox2.Controls.Add(Me.Label237)
        Me.GroupBox2.Controls.Add(Me.txtBeverageName)
        Me.GroupBox2.Location = New System.Drawing.Point(140, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(329, 177)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        '
        'cmdBeverageDelete
        '
        Me.cmdBeverageDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBeverageDelete.Image = CType(resources.GetObject("cmdBeverageDelete.Image"), System.Drawing.Image)
        Me.cmdBeverageDelete.Location = New System.Drawing.Point(37, 142)
        Me.cmdBeverageDelete.Name = "cmdBeverageDelete"
        Me.cmdBeverageDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdBeverageDelete.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.cmdBeverageDelete, "Delete marked Beverage record")
        Me.cmdBeverageDelete.UseVisualStyleBackColor = True
        '
        'cmdBeverageNew
        '
        Me.cmdBeverageNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBeverageNew.Image = CType(resources.GetObject("cmdBeverageNew.Image"), System.Drawing.Image)
        Me.cmdBeverageNew.Location = New System.Drawing.Point(10, 141)
        Me.cmdBeverageNew.Name = "cmdBeverageNew"
        Me.cmdBeverageNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdBeverageNew.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.cmdBeverageNew, "Make a new Beverage record")
        Me.cmdBeverageNew.UseVisualStyleBackColor = True
        '
        'cmdCalcWine
        '
        Me.cmdCalcWine.Image = CType(resources.GetObject("cmdCalcWine.Image"), System.Drawing.Image)
        Me.cmdCalcWine.Location = New System.Drawing.Point(254, 82)
        Me.cmdCalcWine.Name = "cmdCalcWine"
        Me.cmdCalcWine.Size = New System.Drawing.Size(30, 40)
        Me.cmdCalcWine.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmdCalcWine, "Calculate sum cost")
        Me.cmdCalcWine.UseVisualStyleBackColor = True
        '
        'Label233
        '
        Me.Label233.ForeColor = System.Drawing.Color.Black
        Me.Label233.Location = New System.Drawing.Point(10, 128)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(131, 16)
        Me.Label233.TabIndex = 62
        Me.Label233.Text = "Note:"
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeverageNotes
        '
        Me.txtBeverageNotes.Location = New System.Drawing.Point(141, 125)
        Me.txtBeverageNotes.Multiline = True
        Me.txtBeverageNotes.Name = "txtBeverageNotes"
        Me.txtBeverageNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBeverageNotes.Size = New System.Drawing.Size(181, 42)
        Me.txtBeverageNotes.TabIndex = 61
        '
        'Label234
        '
        Me.Label234.ForeColor = System.Drawing.Color.Black
        Me.Label234.Location = New System.Drawing.Point(10, 102)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(131, 16)
        Me.Label234.TabIndex = 60
        Me.Label234.Text = "Sum Price:"
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeverageSumPrice
        '
        Me.txtBeverageSumPrice.Location = New System.Drawing.Point(141, 99)
        Me.txtBeverageSumPrice.Name = "txtBeverageSumPrice"
        Me.txtBeverageSumPrice.Size = New System.Drawing.Size(105, 20)
        Me.txtBeverageSumPrice.TabIndex = 59
        Me.txtBeverageSumPrice.Text = "0"
        Me.txtBeverageSumPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label235
        '
        Me.Label235.ForeColor = System.Drawing.Color.Black
        Me.Label235.Location = New System.Drawing.Point(10, 74)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(131, 16)
        Me.Label235.TabIndex = 58
        Me.Label235.Text = "A Price:"
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeveragePrice
        '
        Me.txtBeveragePrice.Location = New System.Drawing.Point(141, 71)
        Me.txtBeveragePrice.Name = "txtBeveragePrice"
        Me.txtBeveragePrice.Size = New System.Drawing.Size(105, 20)
        Me.txtBeveragePrice.TabIndex = 57
        Me.txtBeveragePrice.Text = "0"
        Me.txtBeveragePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label236
        '
        Me.Label236.ForeColor = System.Drawing.Color.Black
        Me.Label236.Location = New System.Drawing.Point(10, 48)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(131, 16)
        Me.Label236.TabIndex = 56
        Me.Label236.Text = "Item Quantity:"
        Me.Label236.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeverageQuantity
        '
        Me.txtBeverageQuantity.Location = New System.Drawing.Point(141, 45)
        Me.txtBeverageQuantity.Name = "txtBeverageQuantity"
        Me.txtBeverageQuantity.Size = New System.Drawing.Size(105, 20)
        Me.txtBeverageQuantity.TabIndex = 55
        Me.txtBeverageQuantity.Text = "0"
        Me.txtBeverageQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label237
        '
        Me.Label237.ForeColor = System.Drawing.Color.Black
        Me.Label237.Location = New System.Drawing.Point(10, 22)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(131, 16)
        Me.Label237.TabIndex = 54
        Me.Label237.Text = "Item Name:"
        Me.Label237.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeverageName
        '
        Me.txtBeverageName.Location = New System.Drawing.Point(141, 19)
        Me.txtBeverageName.Name = "txtBeverageName"
        Me.txtBeverageName.Size = New System.Drawing.Size(182, 20)
        Me.txtBeverageName.TabIndex = 53
        '
        'ListBeverage_1
        '
        Me.ListBeverage_1.FormattingEnabled = True
        Me.ListBeverage_1.Location = New System.Drawing.Point(88, 25)
        Me.ListBeverage_1.Name = "ListBeverage_1"
        Me.ListBeverage_1.Size = New System.Drawing.Size(46, 459)
        Me.ListBeverage_1.TabIndex = 54
        Me.ListBeverage_1.Visible = False
        '
        'Label238
        '
        Me.Label238.ForeColor = System.Drawing.Color.Black
        Me.Label238.Location = New System.Drawing.Point(3, 6)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(131, 16)
        Me.Label238.TabIndex = 53
        Me.Label238.Text = "Beverage Item"
        Me.Label238.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListBeverage
        '
        Me.ListBeverage.FormattingEnabled = True
        Me.ListBeverage.Location = New System.Drawing.Point(6, 25)
        Me.ListBeverage.Name = "ListBeverage"
        Me.ListBeverage.Size = New System.Drawing.Size(128, 459)
        Me.ListBeverage.TabIndex = 52
        '
        'TabPage27
        '
        Me.TabPage27.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage27.Controls.Add(Me.Label239)
        Me.TabPage27.Controls.Add(Me.txtDrinksSumCost)
        Me.TabPage27.Controls.Add(Me.GroupBox7)
        Me.TabPage27.Controls.Add(Me.cmdDrinksInfo)
        Me.TabPage27.Controls.Add(Me.GroupBox4)
        Me.TabPage27.Controls.Add(Me.ListDrinks_1)
        Me.TabPage27.Controls.Add(Me.Label248)
        Me.TabPage27.Controls.Add(Me.ListDrinks)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage27.Size = New System.Drawing.Size(475, 500)
        Me.TabPage27.TabIndex = 2
        Me.TabPage27.Text = "Drinks"
        '
        'Label239
        '
        Me.Label239.ForeColor = System.Drawing.Color.Black
        Me.Label239.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label239.Location = New System.Drawing.Point(155, 475)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(186, 18)
        Me.Label239.TabIndex = 70
        Me.Label239.Text = "Sum Drinks Cost:"
        Me.Label239.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDrinksSumCost
        '
        Me.txtDrinksSumCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDrinksSumCost.Location = New System.Drawing.Point(349, 475)
        Me.txtDrinksSumCost.Name = "txtDrinksSumCost"
        Me.txtDrinksSumCost.Size = New System.Drawing.Size(115, 20)
        Me.txtDrinksSumCost.TabIndex = 69
        Me.txtDrinksSumCost.Text = "0"
        Me.txtDrinksSumCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ListDrinks2_1)
        Me.GroupBox7.Controls.Add(Me.txtDrinksIngredients)
        Me.GroupBox7.Controls.Add(Me.Label240)
        Me.GroupBox7.Controls.Add(Me.Label241)
        Me.GroupBox7.Controls.Add(Me.ListDrinks2)
        Me.GroupBox7.Controls.Add(Me.Label242)
        Me.GroupBox7.Controls.Add(Me.cboDrinkType)
        Me.GroupBox7.Location = New System.Drawing.Point(139, 226)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(325, 243)
        Me.GroupBox7.TabIndex = 68
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Visible = False
        '
        'ListDrinks2_1
        '
        Me.ListDrinks2_1.FormattingEnabled = True
        Me.ListDrinks2_1.Location = New System.Drawing.Point(234, 48)
        Me.ListDrinks2_1.Name = "ListDrinks2_1"
        Me.ListDrinks2_1.Size = New System.Drawing.Size(81, 95)
        Me.ListDrinks2_1.TabIndex = 80
        Me.ListDrinks2_1.Visible = False
        '
        'txtDrinksIngredients
        '
        Me.txtDrinksIngredients.Location = New System.Drawing.Point(13, 162)
        Me.txtDrinksIngredients.Multiline = True
        Me.txtDrinksIngredients.Name = "txtDrinksIngredients"
        Me.txtDrinksIngredients.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDrinksIngredients.Size = New System.Drawing.Size(302, 67)
        Me.txtDrinksIngredients.TabIndex = 79
        '
        'Label240
        '
        Me.Label240.ForeColor = System.Drawing.Color.Black
        Me.Label240.Location = New System.Drawing.Point(9, 143)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(131, 16)
        Me.Label240.TabIndex = 78
        Me.Label240.Text = "Drinks Ingredients:"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label241
        '
        Me.Label241.ForeColor = System.Drawing.Color.Black
        Me.Label241.Location = New System.Drawing.Point(9, 32)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(131, 16)
        Me.Label241.TabIndex = 77
        Me.Label241.Text = "Drinks:"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListDrinks2
        '
        Me.ListDrinks2.FormattingEnabled = True
        Me.ListDrinks2.Location = New System.Drawing.Point(12, 48)
        Me.ListDrinks2.Name = "ListDrinks2"
        Me.ListDrinks2.Size = New System.Drawing.Size(303, 95)
        Me.ListDrinks2.TabIndex = 76
        '
        'Label242
        '
        Me.Label242.ForeColor = System.Drawing.Color.Black
        Me.Label242.Location = New System.Drawing.Point(16, 10)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(131, 16)
        Me.Label242.TabIndex = 75
        Me.Label242.Text = "Drinks Group:"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDrinkType
        '
        Me.cboDrinkType.FormattingEnabled = True
        Me.cboDrinkType.Location = New System.Drawing.Point(153, 10)
        Me.cboDrinkType.Name = "cboDrinkType"
        Me.cboDrinkType.Size = New System.Drawing.Size(162, 21)
        Me.cboDrinkType.TabIndex = 74
        '
        'cmdDrinksInfo
        '
        Me.cmdDrinksInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDrinksInfo.Location = New System.Drawing.Point(139, 190)
        Me.cmdDrinksInfo.Name = "cmdDrinksInfo"
        Me.cmdDrinksInfo.Size = New System.Drawing.Size(326, 30)
        Me.cmdDrinksInfo.TabIndex = 67
        Me.cmdDrinksInfo.Text = "&Show Drinks Information"
        Me.cmdDrinksInfo.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdDrinksDelete)
        Me.GroupBox4.Controls.Add(Me.cmdDrinksNew)
        Me.GroupBox4.Controls.Add(Me.cmdCalcDrinks)
        Me.GroupBox4.Controls.Add(Me.Label243)
        Me.GroupBox4.Controls.Add(Me.txtDrinksNotes)
        Me.GroupBox4.Controls.Add(Me.Label244)
        Me.GroupBox4.Controls.Add(Me.txtDrinksSumPrice)
        Me.GroupBox4.Controls.Add(Me.Label245)
        Me.GroupBox4.Controls.Add(Me.txtDrinksPrice)
        Me.GroupBox4.Controls.Add(Me.Label246)
        Me.GroupBox4.Controls.Add(Me.txtDrinksQuantity)
        Me.GroupBox4.Controls.Add(Me.Label247)
        Me.GroupBox4.Controls.Add(Me.txtDrinksName)
        Me.GroupBox4.Location = New System.Drawing.Point(139, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(326, 175)
        Me.GroupBox4.TabIndex = 66
        Me.GroupBox4.TabStop = False
        '
        'cmdDrinksDelete
        '
        Me.cmdDrinksDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDrinksDelete.Image = CType(resources.GetObject("cmdDrinksDelete.Image"), System.Drawing.Image)
        Me.cmdDrinksDelete.Location = New System.Drawing.Point(32, 142)
        Me.cmdDrinksDelete.Name = "cmdDrinksDelete"
        Me.cmdDrinksDelete.Size = New System.Drawing.Size(28, 25)
        Me.cmdDrinksDelete.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.cmdDrinksDelete, "Delete marked Drinks record")
        Me.cmdDrinksDelete.UseVisualStyleBackColor = True
        '
        'cmdDrinksNew
        '
        Me.cmdDrinksNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDrinksNew.Image = CType(resources.GetObject("cmdDrinksNew.Image"), System.Drawing.Image)
        Me.cmdDrinksNew.Location = New System.Drawing.Point(5, 141)
        Me.cmdDrinksNew.Name = "cmdDrinksNew"
        Me.cmdDrinksNew.Size = New System.Drawing.Size(28, 26)
        Me.cmdDrinksNew.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.cmdDrinksNew, "Make a new Drinks record")
        Me.cmdDrinksNew.UseVisualStyleBackColor = True
        '
        'cmdCalcDrinks
        '
        Me.cmdCalcDrinks.Image = CType(resources.GetObject("cmdCalcDrinks.Image"), System.Drawing.Image)
        Me.cmdCalcDrinks.Location = New System.Drawing.Point(248, 82)
        Me.cmdCalcDrinks.Name = "cmdCalcDrinks"
        Me.cmdCalcDrinks.Size = New System.Drawing.Size(30, 40)
        Me.cmdCalcDrinks.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.cmdCalcDrinks, "Calculate sum cost")
        Me.cmdCalcDrinks.UseVisualStyleBackColor = True
        '
        'Label243
        '
        Me.Label243.ForeColor = System.Drawing.Color.Black
        Me.Label243.Location = New System.Drawing.Point(4, 128)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(131, 16)
        Me.Label243.TabIndex = 64
        Me.Label243.Text = "Note:"
        Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDrinksNotes
        '
        Me.txtDrinksNotes.Location = New System.Drawing.Point(135, 125)
        Me.txtDrinksNotes.Multiline = True
        Me.txtDrinksNotes.Name = "txtDrinksNotes"
        Me.txtDrinksNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDrinksNotes.Size = New System.Drawing.Size(185, 42)
        Me.txtDrinksNotes.TabIndex = 63
        '
        'Label244
        '
        Me.Label244.ForeColor = System.Drawing.Color.Black
        Me.Label244.Location = New System.Drawing.Point(4, 102)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(131, 16)
        Me.Label244.TabIndex = 62
        Me.Label244.Text = "Sum Price:"
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDrinksSumPrice
        '
        Me.txtDrinksSumPrice.Location = New System.Drawing.Point(135, 99)
        Me.txtDrinksSumPrice.Name = "txtDrinksSumPrice"
        Me.txtDrinksSumPrice.Size = New System.Drawing.Size(105, 20)
        Me.txtDrinksSumPrice.TabIndex = 61
        Me.txtDrinksSumPrice.Text = "0"
        Me.txtDrinksSumPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label245
        '
        Me.Label245.ForeColor = System.Drawing.Color.Black
        Me.Label245.Location = New System.Drawing.Point(4, 74)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(131, 16)
        Me.Label245.TabIndex = 60
        Me.Label245.Text = "A Price:"
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDrinksPrice
        '
        Me.txtDrinksPrice.Location = New System.Drawing.Point(135, 71)
        Me.txtDrinksPrice.Name = "txtDrinksPrice"
        Me.txtDrinksPrice.Size = New System.Drawing.Size(105, 20)
        Me.txtDrinksPrice.TabIndex = 59
        Me.txtDrinksPrice.Text = "0"
        Me.txtDrinksPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label246
        '
        Me.Label246.ForeColor = System.Drawing.Color.Black
        Me.Label246.Location = New System.Drawing.Point(4, 48)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(131, 16)
        Me.Label246.TabIndex = 58
        Me.Label246.Text = "Item Quantity:"
        Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDrinksQuantity
        '
        Me.txtDrinksQuantity.Location = New System.Drawing.Point(135, 45)
        Me.txtDrinksQuantity.Name = "txtDrinksQuantity"
        Me.txtDrinksQuantity.Size = New System.Drawing.Size(105, 20)
        Me.txtDrinksQuantity.TabIndex = 57
        Me.txtDrinksQuantity.Text = "0"
        Me.txtDrinksQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label247
        '
        Me.Label247.ForeColor = System.Drawing.Color.Black
        Me.Label247.Location = New System.Drawing.Point(4, 22)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(131, 16)
        Me.Label247.TabIndex = 56
        Me.Label247.Text = "Item Name:"
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDrinksName
        '
        Me.txtDrinksName.Location = New System.Drawing.Point(135, 19)
        Me.txtDrinksName.Name = "txtDrinksName"
        Me.txtDrinksName.Size = New System.Drawing.Size(185, 20)
        Me.txtDrinksName.TabIndex = 55
        '
        'ListDrinks_1
        '
        Me.ListDrinks_1.FormattingEnabled = True
        Me.ListDrinks_1.Location = New System.Drawing.Point(88, 25)
        Me.ListDrinks_1.Name = "ListDrinks_1"
        Me.ListDrinks_1.Size = New System.Drawing.Size(46, 459)
        Me.ListDrinks_1.TabIndex = 65
        Me.ListDrinks_1.Visible = False
        '
        'Label248
        '
        Me.Label248.ForeColor = System.Drawing.Color.Black
        Me.Label248.Location = New System.Drawing.Point(3, 6)
        Me.Label248.Name = "Label248"
    End Sub

End Class
