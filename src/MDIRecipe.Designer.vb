<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIRecipe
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIRecipe))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecipeMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HTMLToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EksToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DatabaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TypeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DimensionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StatisticToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.TransferToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeANewRecipeDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecipeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FindToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ChefToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TipsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.CookbookStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WineMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WineRegionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WineTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WineBrandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.WineStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WineSuppliersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.WineTipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WinegrapeGlossaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WineyardsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrinksMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.FilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportHTMLFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferDrinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.DrinkGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrinkTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrinkTipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarTypesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarBrandsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarGroupsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarManufacturToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarSuppliersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarRatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarBrandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.RecipeToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.WineToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.DrinksToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CigarToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.CalcToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.InternetToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.RecipeMenu, Me.WineMenu, Me.DrinksMenu, Me.CigarMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(979, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem4, Me.ToolStripSeparator4, Me.ToolStripMenuItem6, Me.ToolStripMenuItem5, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.NewToolStripMenuItem.Text = "User Record"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.OpenToolStripMenuItem.Text = "Select New Language"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.SaveToolStripMenuItem.Text = "&Edit Screen Text"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem7.Text = "Purchase extra Recipe Database"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem4.Text = "Check for Updates"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(236, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem6.Text = "Send mail to supplier"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem5.Text = "About..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(236, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'RecipeMenu
        '
        Me.RecipeMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem1, Me.DatabaseToolStripMenuItem1, Me.RecipeToolStripMenuItem1, Me.MenuToolStripMenuItem1})
        Me.RecipeMenu.Name = "RecipeMenu"
        Me.RecipeMenu.Size = New System.Drawing.Size(89, 20)
        Me.RecipeMenu.Text = "&Food Recipes"
        Me.RecipeMenu.Visible = False
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpToolStripMenuItem1, Me.EksToolStripMenuItem1})
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        Me.ImportToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ImportToolStripMenuItem1.Text = "Import/Export"
        Me.ImportToolStripMenuItem1.ToolTipText = "Import-/Export"
        '
        'ImpToolStripMenuItem1
        '
        Me.ImpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.MailToolStripMenuItem1, Me.HTMLToolStripMenuItem1})
        Me.ImpToolStripMenuItem1.Name = "ImpToolStripMenuItem1"
        Me.ImpToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.ImpToolStripMenuItem1.Text = "Import"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.Image = CType(resources.GetObject("FileToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.FileToolStripMenuItem1.Text = "Import Text-File"
        '
        'MailToolStripMenuItem1
        '
        Me.MailToolStripMenuItem1.Image = CType(resources.GetObject("MailToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.MailToolStripMenuItem1.Name = "MailToolStripMenuItem1"
        Me.MailToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.MailToolStripMenuItem1.Text = "Import Email"
        '
        'HTMLToolStripMenuItem1
        '
        Me.HTMLToolStripMenuItem1.Image = CType(resources.GetObject("HTMLToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HTMLToolStripMenuItem1.Name = "HTMLToolStripMenuItem1"
        Me.HTMLToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.HTMLToolStripMenuItem1.Text = "Import HTML-file"
        '
        'EksToolStripMenuItem1
        '
        Me.EksToolStripMenuItem1.Name = "EksToolStripMenuItem1"
        Me.EksToolStripMenuItem1.Size = New System.Drawing.Size(113, 22)
        Me.EksToolStripMenuItem1.Text = "Eksport"
        '
        'DatabaseToolStripMenuItem1
        '
        Me.DatabaseToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TypeToolStripMenuItem1, Me.DimensionToolStripMenuItem1, Me.StatisticToolStripMenuItem1, Me.ToolStripSeparator14, Me.TransferToolStripMenuItem1, Me.MakeANewRecipeDatabaseToolStripMenuItem})
        Me.DatabaseToolStripMenuItem1.Image = CType(resources.GetObject("DatabaseToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DatabaseToolStripMenuItem1.Name = "DatabaseToolStripMenuItem1"
        Me.DatabaseToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.DatabaseToolStripMenuItem1.Text = "Database"
        '
        'TypeToolStripMenuItem1
        '
        Me.TypeToolStripMenuItem1.Name = "TypeToolStripMenuItem1"
        Me.TypeToolStripMenuItem1.Size = New System.Drawing.Size(226, 22)
        Me.TypeToolStripMenuItem1.Text = "Recipe Type"
        '
        'DimensionToolStripMenuItem1
        '
        Me.DimensionToolStripMenuItem1.Name = "DimensionToolStripMenuItem1"
        Me.DimensionToolStripMenuItem1.Size = New System.Drawing.Size(226, 22)
        Me.DimensionToolStripMenuItem1.Text = "Dimensions"
        '
        'StatisticToolStripMenuItem1
        '
        Me.StatisticToolStripMenuItem1.Name = "StatisticToolStripMenuItem1"
        Me.StatisticToolStripMenuItem1.Size = New System.Drawing.Size(226, 22)
        Me.StatisticToolStripMenuItem1.Text = "Recipe Statistic"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(223, 6)
        '
        'TransferToolStripMenuItem1
        '
        Me.TransferToolStripMenuItem1.Name = "TransferToolStripMenuItem1"
        Me.TransferToolStripMenuItem1.Size = New System.Drawing.Size(226, 22)
        Me.TransferToolStripMenuItem1.Text = "Transfer to Database"
        '
        'MakeANewRecipeDatabaseToolStripMenuItem
        '
        Me.MakeANewRecipeDatabaseToolStripMenuItem.Name = "MakeANewRecipeDatabaseToolStripMenuItem"
        Me.MakeANewRecipeDatabaseToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.MakeANewRecipeDatabaseToolStripMenuItem.Text = "Make a new Recipe Database"
        '
        'RecipeToolStripMenuItem1
        '
        Me.RecipeToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindToolStripMenuItem1, Me.ChangeToolStripMenuItem1, Me.ToolStripSeparator15, Me.ChefToolStripMenuItem1, Me.TipsToolStripMenuItem1, Me.ToolStripSeparator16, Me.CookbookStripMenuItem1, Me.ToolStripSeparator17})
        Me.RecipeToolStripMenuItem1.Image = CType(resources.GetObject("RecipeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.RecipeToolStripMenuItem1.Name = "RecipeToolStripMenuItem1"
        Me.RecipeToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.RecipeToolStripMenuItem1.Text = "Recipe"
        '
        'FindToolStripMenuItem1
        '
        Me.FindToolStripMenuItem1.Name = "FindToolStripMenuItem1"
        Me.FindToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.FindToolStripMenuItem1.Text = "Find Ingredients"
        '
        'ChangeToolStripMenuItem1
        '
        Me.ChangeToolStripMenuItem1.Name = "ChangeToolStripMenuItem1"
        Me.ChangeToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ChangeToolStripMenuItem1.Text = "Change Recipe Type"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(179, 6)
        '
        'ChefToolStripMenuItem1
        '
        Me.ChefToolStripMenuItem1.Name = "ChefToolStripMenuItem1"
        Me.ChefToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ChefToolStripMenuItem1.Text = "Chef Information"
        '
        'TipsToolStripMenuItem1
        '
        Me.TipsToolStripMenuItem1.Name = "TipsToolStripMenuItem1"
        Me.TipsToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.TipsToolStripMenuItem1.Text = "Cooking Tips"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(179, 6)
        '
        'CookbookStripMenuItem1
        '
        Me.CookbookStripMenuItem1.Name = "CookbookStripMenuItem1"
        Me.CookbookStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.CookbookStripMenuItem1.Text = "Print a Cookbook"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(179, 6)
        '
        'MenuToolStripMenuItem1
        '
        Me.MenuToolStripMenuItem1.Name = "MenuToolStripMenuItem1"
        Me.MenuToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.MenuToolStripMenuItem1.Text = "Menu"
        '
        'WineMenu
        '
        Me.WineMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatabaseToolStripMenuItem, Me.WineyardsToolStripMenuItem})
        Me.WineMenu.Name = "WineMenu"
        Me.WineMenu.Size = New System.Drawing.Size(51, 20)
        Me.WineMenu.Text = "&Wines"
        Me.WineMenu.Visible = False
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WineRegionToolStripMenuItem, Me.WineTypeToolStripMenuItem, Me.WineBrandToolStripMenuItem, Me.ToolStripMenuItem1, Me.WineStockToolStripMenuItem, Me.WineSuppliersToolStripMenuItem, Me.ToolStripMenuItem2, Me.WineTipsToolStripMenuItem, Me.WinegrapeGlossaryToolStripMenuItem})
        Me.DatabaseToolStripMenuItem.Image = CType(resources.GetObject("DatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.DatabaseToolStripMenuItem.Text = "Database"
        '
        'WineRegionToolStripMenuItem
        '
        Me.WineRegionToolStripMenuItem.Name = "WineRegionToolStripMenuItem"
        Me.WineRegionToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WineRegionToolStripMenuItem.Text = "Wine Region"
        '
        'WineTypeToolStripMenuItem
        '
        Me.WineTypeToolStripMenuItem.Name = "WineTypeToolStripMenuItem"
        Me.WineTypeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WineTypeToolStripMenuItem.Text = "Wine Type"
        '
        'WineBrandToolStripMenuItem
        '
        Me.WineBrandToolStripMenuItem.Name = "WineBrandToolStripMenuItem"
        Me.WineBrandToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WineBrandToolStripMenuItem.Text = "Wine Brand"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(175, 6)
        '
        'WineStockToolStripMenuItem
        '
        Me.WineStockToolStripMenuItem.Name = "WineStockToolStripMenuItem"
        Me.WineStockToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WineStockToolStripMenuItem.Text = "Wine Stock"
        '
        'WineSuppliersToolStripMenuItem
        '
        Me.WineSuppliersToolStripMenuItem.Name = "WineSuppliersToolStripMenuItem"
        Me.WineSuppliersToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WineSuppliersToolStripMenuItem.Text = "Wine Suppliers"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(175, 6)
        '
        'WineTipsToolStripMenuItem
        '
        Me.WineTipsToolStripMenuItem.Name = "WineTipsToolStripMenuItem"
        Me.WineTipsToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WineTipsToolStripMenuItem.Text = "Wine Tips"
        '
        'WinegrapeGlossaryToolStripMenuItem
        '
        Me.WinegrapeGlossaryToolStripMenuItem.Name = "WinegrapeGlossaryToolStripMenuItem"
        Me.WinegrapeGlossaryToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WinegrapeGlossaryToolStripMenuItem.Text = "Winegrape Glossary"
        '
        'WineyardsToolStripMenuItem
        '
        Me.WineyardsToolStripMenuItem.Name = "WineyardsToolStripMenuItem"
        Me.WineyardsToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.WineyardsToolStripMenuItem.Text = "Wineyards"
        '
        'DrinksMenu
        '
        Me.DrinksMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilesToolStripMenuItem, Me.ToolStripMenuItem3, Me.DrinkGroupToolStripMenuItem, Me.DrinkTypeToolStripMenuItem, Me.DrinkTipsToolStripMenuItem})
        Me.DrinksMenu.Name = "DrinksMenu"
        Me.DrinksMenu.Size = New System.Drawing.Size(52, 20)
        Me.DrinksMenu.Text = "&Drinks"
        Me.DrinksMenu.Visible = False
        '
        'FilesToolStripMenuItem
        '
        Me.FilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem, Me.ImportHTMLFileToolStripMenuItem, Me.TransferDrinksToolStripMenuItem})
        Me.FilesToolStripMenuItem.Name = "FilesToolStripMenuItem"
        Me.FilesToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.FilesToolStripMenuItem.Text = "Import / Export "
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Image = CType(resources.GetObject("ImportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ImportToolStripMenuItem.Text = "Import Outlook mail"
        '
        'ImportHTMLFileToolStripMenuItem
        '
        Me.ImportHTMLFileToolStripMenuItem.Image = CType(resources.GetObject("ImportHTMLFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportHTMLFileToolStripMenuItem.Name = "ImportHTMLFileToolStripMenuItem"
        Me.ImportHTMLFileToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ImportHTMLFileToolStripMenuItem.Text = "Import HTML-File"
        '
        'TransferDrinksToolStripMenuItem
        '
        Me.TransferDrinksToolStripMenuItem.Name = "TransferDrinksToolStripMenuItem"
        Me.TransferDrinksToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TransferDrinksToolStripMenuItem.Text = "Transfer to Database"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(154, 6)
        '
        'DrinkGroupToolStripMenuItem
        '
        Me.DrinkGroupToolStripMenuItem.Name = "DrinkGroupToolStripMenuItem"
        Me.DrinkGroupToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.DrinkGroupToolStripMenuItem.Text = "Drink Group"
        '
        'DrinkTypeToolStripMenuItem
        '
        Me.DrinkTypeToolStripMenuItem.Name = "DrinkTypeToolStripMenuItem"
        Me.DrinkTypeToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.DrinkTypeToolStripMenuItem.Text = "Drink Type"
        '
        'DrinkTipsToolStripMenuItem
        '
        Me.DrinkTipsToolStripMenuItem.Name = "DrinkTipsToolStripMenuItem"
        Me.DrinkTipsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.DrinkTipsToolStripMenuItem.Text = "Drink Tips"
        '
        'CigarMenu
        '
        Me.CigarMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CigarTypesToolStripMenuItem, Me.CigarBrandsToolStripMenuItem})
        Me.CigarMenu.Name = "CigarMenu"
        Me.CigarMenu.Size = New System.Drawing.Size(52, 20)
        Me.CigarMenu.Text = "&Cigars"
        Me.CigarMenu.Visible = False
        '
        'CigarTypesToolStripMenuItem
        '
        Me.CigarTypesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CigarTypesToolStripMenuItem1, Me.CigarBrandsToolStripMenuItem1, Me.CigarGroupsToolStripMenuItem1, Me.CigarManufacturToolStripMenuItem1, Me.CigarSuppliersToolStripMenuItem1, Me.CigarRatiToolStripMenuItem})
        Me.CigarTypesToolStripMenuItem.Image = CType(resources.GetObject("CigarTypesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CigarTypesToolStripMenuItem.Name = "CigarTypesToolStripMenuItem"
        Me.CigarTypesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.CigarTypesToolStripMenuItem.Text = "Database"
        '
        'CigarTypesToolStripMenuItem1
        '
        Me.CigarTypesToolStripMenuItem1.Name = "CigarTypesToolStripMenuItem1"
        Me.CigarTypesToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.CigarTypesToolStripMenuItem1.Text = "Cigar Types"
        '
        'CigarBrandsToolStripMenuItem1
        '
        Me.CigarBrandsToolStripMenuItem1.Name = "CigarBrandsToolStripMenuItem1"
        Me.CigarBrandsToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.CigarBrandsToolStripMenuItem1.Text = "Cigar Brands"
        '
        'CigarGroupsToolStripMenuItem1
        '
        Me.CigarGroupsToolStripMenuItem1.Name = "CigarGroupsToolStripMenuItem1"
        Me.CigarGroupsToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.CigarGroupsToolStripMenuItem1.Text = "Cigar Groups"
        '
        'CigarManufacturToolStripMenuItem1
        '
        Me.CigarManufacturToolStripMenuItem1.Name = "CigarManufacturToolStripMenuItem1"
        Me.CigarManufacturToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.CigarManufacturToolStripMenuItem1.Text = "Cigar Manufactur"
        '
        'CigarSuppliersToolStripMenuItem1
        '
        Me.CigarSuppliersToolStripMenuItem1.Name = "CigarSuppliersToolStripMenuItem1"
        Me.CigarSuppliersToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.CigarSuppliersToolStripMenuItem1.Text = "Cigar Suppliers"
        '
        'CigarRatiToolStripMenuItem
        '
        Me.CigarRatiToolStripMenuItem.Name = "CigarRatiToolStripMenuItem"
        Me.CigarRatiToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CigarRatiToolStripMenuItem.Text = "Cigar Ratings"
        '
        'CigarBrandsToolStripMenuItem
        '
        Me.CigarBrandsToolStripMenuItem.Name = "CigarBrandsToolStripMenuItem"
        Me.CigarBrandsToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.CigarBrandsToolStripMenuItem.Text = "Cigar Tips"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripProgressBar1, Me.StatusLabel1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 531)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(979, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'StatusLabel1
        '
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'RecipeToolStripButton
        '
        Me.RecipeToolStripButton.Image = CType(resources.GetObject("RecipeToolStripButton.Image"), System.Drawing.Image)
        Me.RecipeToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.RecipeToolStripButton.Name = "RecipeToolStripButton"
        Me.RecipeToolStripButton.Size = New System.Drawing.Size(83, 36)
        Me.RecipeToolStripButton.Text = "Recipes"
        '
        'WineToolStripButton
        '
        Me.WineToolStripButton.Image = CType(resources.GetObject("WineToolStripButton.Image"), System.Drawing.Image)
        Me.WineToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.WineToolStripButton.Name = "WineToolStripButton"
        Me.WineToolStripButton.Size = New System.Drawing.Size(75, 36)
        Me.WineToolStripButton.Text = "Wines"
        '
        'DrinksToolStripButton
        '
        Me.DrinksToolStripButton.Image = CType(resources.GetObject("DrinksToolStripButton.Image"), System.Drawing.Image)
        Me.DrinksToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.DrinksToolStripButton.Name = "DrinksToolStripButton"
        Me.DrinksToolStripButton.Size = New System.Drawing.Size(76, 36)
        Me.DrinksToolStripButton.Text = "Drinks"
        '
        'CigarToolStripButton
        '
        Me.CigarToolStripButton.Image = CType(resources.GetObject("CigarToolStripButton.Image"), System.Drawing.Image)
        Me.CigarToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.CigarToolStripButton.Name = "CigarToolStripButton"
        Me.CigarToolStripButton.Size = New System.Drawing.Size(76, 36)
        Me.CigarToolStripButton.Text = "Cigars"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 39)
        '
        'CalcToolStripButton
        '
        Me.CalcToolStripButton.Image = CType(resources.GetObject("CalcToolStripButton.Image"), System.Drawing.Image)
        Me.CalcToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CalcToolStripButton.Name = "CalcToolStripButton"
        Me.CalcToolStripButton.Size = New System.Drawing.Size(92, 36)
        Me.CalcToolStripButton.Text = "Calculate"
        '
        'InternetToolStripButton
        '
        Me.InternetToolStripButton.Image = CType(resources.GetObject("InternetToolStripButton.Image"), System.Drawing.Image)
        Me.InternetToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InternetToolStripButton.Name = "InternetToolStripButton"
        Me.InternetToolStripButton.Size = New System.Drawing.Size(84, 36)
        Me.InternetToolStripButton.Text = "Internet"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(68, 36)
        Me.HelpToolStripButton.Text = "Help"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.RecipeToolStripButton, Me.WineToolStripButton, Me.DrinksToolStripButton, Me.CigarToolStripButton, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.ToolStripSeparator11, Me.CalcToolStripButton, Me.ToolStripSeparator3, Me.InternetToolStripButton, Me.ToolStripSeparator12, Me.HelpToolStripButton})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStrip.Size = New System.Drawing.Size(979, 39)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(73, 36)
        Me.ToolStripButton1.Text = "Party "
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'MDIRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(979, 553)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIRecipe"
        Me.Text = "The Good Life Cookbook"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecipeMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WineMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrinksMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EksToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecipeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DimensionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TransferToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChefToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CookbookStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecipeToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WineToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DrinksToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CigarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalcToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents InternetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WineRegionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WineTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WineBrandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WineStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WineSuppliersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WineTipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WinegrapeGlossaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WineyardsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportHTMLFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferDrinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DrinkGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrinkTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrinkTipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarTypesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarGroupsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarManufacturToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarSuppliersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarBrandsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarRatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarBrandsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MakeANewRecipeDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
