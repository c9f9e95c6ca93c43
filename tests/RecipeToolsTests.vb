''' <summary>The recipe tools of the Food Recipes menu: cookbook, tips, chefs, types, search, export, import, transfer, new databases.</summary>
Public Class RecipeToolsTests
    ''' <summary>
    ''' Three seeded recipes whose ingredients are separated by CRLF, built with char(13,10). Milk
    ''' is in Fish Pie and Lasagne, potatoes only in Fish Pie. The two Fish recipes share
    ''' RecipeTypeCounter 3, and each recipe has its own country. Later asserts expect the next
    ''' recipe added to get RecipeCounter 4.
    ''' </summary>
    Private Const Recipes As String = "INSERT INTO Recipe (RecipeLanguage, RecipeCountry, RecipeType, RecipeTypeCounter, Name, Author, Serves, Ingredients, Instructions) VALUES " &
        "('English', 'England', 'Fish', 3, 'Fish Pie', 'Ann', 4, 'cod' || char(13,10) || 'potatoes' || char(13,10) || 'milk', 'Bake it.'), " &
        "('English', 'France', 'Fish', 3, 'Sole Meuniere', 'Bob', 2, 'sole' || char(13,10) || 'butter', 'Fry it.'), " &
        "('English', 'Italy', 'Meat', 4, 'Lasagne', 'Carl', 6, 'beef' || char(13,10) || 'pasta' || char(13,10) || 'milk', 'Layer it.');"

    ' Opens the recipe window (toolbar Recipes), which opens the recipe database and shows the Food Recipes menu.
    Private Function OpenRecipes(Optional prepare As Action = Nothing) As MDIRecipe
        ' The seed and the optional prepare both run inside Start, before the program is up.
        Dim main = Start(Sub()
                             Sql("Recipe_English", Recipes)
                             prepare?.Invoke()
                         End Sub)
        ' The main window is returned rather than the recipe window, because every tool here is
        ' reached through its Food Recipes menu.
        Run(Sub() main.RecipeToolStripButton.PerformClick())
        Return main
    End Function

    ' Raises an event the user causes with the mouse (a click on a list item, ...).
    Private Sub Raise(c As Control, onEvent As String)
        ' The lookup runs on the control's own type and names the single EventArgs parameter. That
        ' selects the protected method even where the type has another overload of that name.
        ' Invoking it raises the event as the mouse would, which setting a property does not.
        c.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub RecipeTypesAreAddedAndRecipesMovedToAnotherTypeAndDimensionsKept()
        Dim main = OpenRecipes()
        Run(Sub() main.TypeToolStripMenuItem1.PerformClick())
        Dim types = Shown(Of frmRecipeTypes)()
        Run(Sub()
                ' The type shown first (Bread) is renamed, then a new one made.
                types.txtTypeText.Text = "Breads"
                types.btnNew.PerformClick()
                types.txtTypeText.Text = "Pies"
                types.Close()
            End Sub)
        ' The new type gets counter 11, while the renamed type keeps counter 8: a rename changes
        ' only the name.
        Assert.Equal("11|Pies", Sql("Recipe_English", "SELECT TypeCounter, TypeName FROM RecipeTypeLanguage WHERE TypeCounter = 11"))
        Assert.Equal("Breads", Sql("Recipe_English", "SELECT TypeName FROM RecipeTypeLanguage WHERE TypeCounter = 8"))

        Run(Sub() main.ChangeToolStripMenuItem1.PerformClick())
        Dim change = Shown(Of frmChangeRecipeType)()
        Run(Sub()
                change.cboType0.SelectedItem = "Fish"
                change.cboType1.SelectedItem = "Pies"
                change.btnChange.PerformClick()
                ' txtWrite reports how many recipes moved, the two Fish ones.
                Assert.Equal("2", change.txtWrite.Text)
            End Sub)
        ' Both Fish recipes now carry the new type's name and its counter 11.
        Assert.Equal("Fish Pie|Pies|11" & vbLf & "Sole Meuniere|Pies|11", Sql("Recipe_English", "SELECT Name, RecipeType, RecipeTypeCounter FROM Recipe WHERE RecipeTypeCounter = 11 ORDER BY Name"))

        Run(Sub() main.DimensionToolStripMenuItem1.PerformClick())
        Dim dimension = Shown(Of frmDimension)()
        Run(Sub()
                dimension.btnNew.PerformClick()
                dimension.txtDimension.Text = "dl"
                dimension.txtDescription.Text = "decilitre"
                dimension.Close()
            End Sub)
        ' The new dimension row holds the measurement and its text, typed just before the window
        ' was closed.
        Assert.Equal("dl|decilitre", Sql("Recipe_English", "SELECT DimMeasurement, DimText FROM Dimension"))
        ' Opening the dimension window a second time must not add a second English row of its
        ' screen text to RecipeLang.
        Run(Sub() main.DimensionToolStripMenuItem1.PerformClick())
        Run(Sub() Shown(Of frmDimension)().Close())
        Assert.Equal("1", Sql("RecipeLang", "SELECT COUNT(*) FROM frmDimension WHERE Language = 'English'"))
    End Sub

    <Fact>
    Public Sub TheFirstRecipeTypeIsAddedToAnEmptyTypeTable()
        ' RecipeTypeLanguage is emptied before start, so there is no counter to follow.
        Dim main = OpenRecipes(Sub() Sql("Recipe_English", "DELETE FROM RecipeTypeLanguage"))
        Run(Sub() main.TypeToolStripMenuItem1.PerformClick())
        Dim types = Shown(Of frmRecipeTypes)()
        Run(Sub()
                types.btnNew.PerformClick()
                types.txtTypeText.Text = "Pies"
                types.Close()
            End Sub)
        ' The first type then gets counter 1.
        Assert.Equal("1|Pies", Sql("Recipe_English", "SELECT TypeCounter, TypeName FROM RecipeTypeLanguage"))
    End Sub

    ' Find Ingredients both ways, match all (the list) and match any (the box); the recipe chosen is shown in the recipe window.
    <Fact>
    Public Sub RecipesWithAllOrAnyOfTheIngredientsOneHasAreFoundAndShownInTheRecipeWindow()
        Dim main = OpenRecipes()
        Run(Sub() main.FindToolStripMenuItem1.PerformClick())
        Dim find = Shown(Of frmHaveIngredients)()
        Run(Sub()
                ' Option1_0 finds recipes that have all the listed ingredients. Milk and potatoes
                ' are each typed and moved to the list.
                find.Option1_0.Checked = True
                For Each ingredient In {"milk", "potatoes"}
                    find.Text1.Text = ingredient
                    find.btnTransfer.PerformClick()
                Next
                find.btnCalculate.PerformClick()
                ' Only Fish Pie has both milk and potatoes.
                Assert.Equal({"Fish Pie"}, find.List1_0.Items.Cast(Of String)())
                ' Option1_1 finds any of the ingredients, here milk from the box: Fish Pie and
                ' Lasagne.
                find.Option1_1.Checked = True
                find.Text1.Text = "milk"
                find.btnCalculate.PerformClick()
                Assert.Equal({"Fish Pie", "Lasagne"}, find.List1_0.Items.Cast(Of String)())
                ' Index 1 is Lasagne. The click is raised by hand because setting SelectedIndex
                ' raises no Click.
                find.List1_0.SelectedIndex = 1
                Raise(find.List1_0, "OnClick")
                ' Calculated again after a click, the last results are not kept beside the new ones.
                find.btnCalculate.PerformClick()
                ' Still two names, not four: the list is emptied before new results go in.
                Assert.Equal({"Fish Pie", "Lasagne"}, find.List1_0.Items.Cast(Of String)())
                find.List1_0.SelectedIndex = 1
                Raise(find.List1_0, "OnClick")
                ' Show fills the recipe window with the chosen recipe only, and its ingredients
                ' keep their CRLF breaks.
                find.btnShow.PerformClick()
                Dim recipe = WindowsApplication1.My.MyProject.Forms.frmRecipe
                Assert.Equal({"Lasagne"}, recipe.lstRecipes.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
                Assert.Equal("beef" & vbCrLf & "pasta" & vbCrLf & "milk", recipe.txtIngredients.Text)
            End Sub)
        Assert.Empty(Messages)
    End Sub

    ' Each file format of the export, each scope once: all, one country, one type.
    <Fact>
    Public Sub ExportWritesEachFileFormatForTheChosenRecipes()
        Dim main = OpenRecipes()
        ' One export: a fresh export window from the menu, the scope button, the country or type
        ' for a scoped export, then the format button, then start.
        Dim export = Sub(format As String, scope As String, value As String)
                         Run(Sub() main.EksToolStripMenuItem1.PerformClick())
                         Dim f = Shown(Of frmExportRecipe)()
                         Run(Sub()
                                 ' Controls.Find with True also searches nested containers, so
                                 ' buttons inside group boxes are found by name. PerformClick
                                 ' checks them as a click would.
                                 CType(f.Controls.Find(scope, True)(0), RadioButton).PerformClick()
                                 If scope = "Option1_1" Then f.cboCountry.SelectedItem = value
                                 If scope = "Option1_2" Then f.cboType.SelectedItem = value
                                 CType(f.Controls.Find(format, True)(0), RadioButton).PerformClick()
                                 f.btnStart.PerformClick()
                             End Sub)
                     End Sub
        ' Each format once: .mmf for France only (Sole Meuniere), .mxp for Meat only (Lasagne),
        ' then .txt and .html with all three recipes.
        export("Option2_0", "Option1_1", "France")
        export("Option2_1", "Option1_2", "Meat")
        export("Option2_2", "Option1_0", "")
        export("Option2_4", "Option1_0", "")
        Dim mealMaster = File.ReadAllText(Path.Combine(Folder, "Recipe.mmf"))
        ' The header lines of the .mmf file are padded so the values line up. Fish Pie is absent
        ' because only France was exported.
        Assert.Contains("Title:       Sole Meuniere" & vbCrLf & "Type:        Fish" & vbCrLf & "Servings:    2", mealMaster)
        Assert.DoesNotContain("Fish Pie", mealMaster)
        Dim masterCook = File.ReadAllText(Path.Combine(Folder, "Recipe.mxp"))
        ' In the .mxp file a recipe's title follows a line of @ marks.
        Assert.Contains("@@@@@" & vbCrLf & "Title:       Lasagne", masterCook)
        Assert.DoesNotContain("Fish Pie", masterCook)
        Dim text = File.ReadAllText(Path.Combine(Folder, "Recipes.txt"))
        ' The text file holds all three recipes, each with padded labels.
        Assert.Contains("Recipe Name   : Fish Pie" & vbCrLf & "Recipe Author : Ann" & vbCrLf & "Recipe Country: England", text)
        Assert.Contains("Recipe Name   : Lasagne", text)
        Assert.Contains("Recipe Name   : Sole Meuniere", text)
        Dim html = File.ReadAllText(Path.Combine(Folder, "Recipes.html"))
        Assert.Contains("Recipe Name   : Fish Pie<br>", html)
        ' The CRLF between Fish Pie's ingredients comes out in the HTML as this exact sequence,
        ' with a <br> line between them.
        Assert.Contains("cod" & vbCrLf & "<br>" & vbCrLf & vbLf & "potatoes", html)
        Assert.Contains("Recipe Name   : Sole Meuniere<br>", html)
        ' Each of the four exports reports one finished message.
        Assert.Equal(4, Messages.Where(Function(m) m.Contains("Printing finished!")).Count())
    End Sub

    <Fact>
    Public Sub ExportToWordWritesTheChosenRecipesWithTheirPictures()
        Dim office = OfficeDir()
        ' The picture is stored for RecipeCounter 1, Fish Pie, the only England recipe.
        Dim main = OpenRecipes(Sub() Sql("RecipePictures_English", "INSERT INTO RecipePictures (RecipeCounter, Picture) VALUES (1, X'" & PictureHex() & "')"))
        Run(Sub() main.EksToolStripMenuItem1.PerformClick())
        Dim f = Shown(Of frmExportRecipe)()
        Run(Sub()
                f.Option1_1.PerformClick()
                f.cboCountry.SelectedItem = "England"
                f.Option2_3.PerformClick()
                f.btnStart.PerformClick()
            End Sub)
        ' The document is found by its heading, the recipe's name with its country.
        Dim doc = WordText(office, "Fish Pie (England)")
        ' The CRLF between ingredients appears as Environment.NewLine in the document.
        Assert.Contains("cod" & Environment.NewLine & "potatoes", doc)
        ' The picture is added from the file TempPicture.bmp. Lasagne, from Italy, stays out.
        Assert.Contains("TempPicture.bmp", doc)
        Assert.DoesNotContain("Lasagne", doc)
    End Sub

    ' The Word stand-in's documents go here, a fresh folder per test.
    Private Function OfficeDir() As String
        ' A new GUID per call gives each test an empty folder. The variable is set before the
        ' program writes to it.
        Dim d = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-office-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", d)
        Return d
    End Function

    ' The Word document holding the text, once the stand-in has written it (when the program is idle).
    Private Function WordText(office As String, text As String) As String
        ' Up to 50 rounds 100 ms apart, about five seconds. Each round runs Application.DoEvents
        ' through Run so pending work in the program can finish.
        For i = 1 To 50
            Run(Sub() Application.DoEvents())
            ' The folder may not exist until the first document is written, so an empty array is
            ' used until then. Only files named Word_* are read, and the first whose text holds
            ' the given text is returned.
            Dim doc = If(Directory.Exists(office), Directory.GetFiles(office, "Word_*"), {}).Select(Function(d) File.ReadAllText(d)).FirstOrDefault(Function(d) d.Contains(text))
            If doc IsNot Nothing Then Return doc
            Threading.Thread.Sleep(100)
        Next
        ' After the last round the test fails, naming the text that was not found.
        Throw New Exception("No Word document with " & text)
    End Function

    ' A small picture file's bytes, as the program stores them.
    Private Function PictureBytes() As Byte()
        ' A blank 8 x 6 bitmap encoded as PNG. The RecipePictures assert expects these numbers
        ' back as width 8, height 6 and type Png.
        Using b As New Drawing.Bitmap(8, 6), ms As New MemoryStream
            b.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Upper-case hex without dashes, for the X'...' literals in the picture inserts.
    ''' </summary>
    Private Function PictureHex() As String
        Return BitConverter.ToString(PictureBytes()).Replace("-", "")
    End Function

    <Fact>
    Public Sub ANewRecipeDatabaseForALanguageIsCopiedFromTheTemplatesWithThatLanguagesScreenText()
        Dim main = OpenRecipes()
        Try
            Run(Sub() main.MakeANewRecipeDatabaseToolStripMenuItem.PerformClick())
            Dim f = Shown(Of frmRecipeDatabases)()
            Run(Sub()
                    f.cboLanguage.SelectedItem = "French"
                    f.btnMakeNew.PerformClick()
                    ' Text1 reports the copy of the pictures database too.
                    Assert.Contains("Recipe Pictures Database Copied !", f.Text1.Text)
                End Sub)
            ' The new French recipe database has the ten template types and no recipes.
            Assert.Equal("10|0", Sql("Recipe_French", "SELECT (SELECT COUNT(*) FROM RecipeTypeLanguage), (SELECT COUNT(*) FROM Recipe)"))
            Assert.Equal("0", Sql("RecipePictures_French", "SELECT COUNT(*) FROM RecipePictures"))
            ' RecipeLang gains French rows with the screen text, checked here through frmRecipe's
            ' Label1 and the single frmExportRecipe row.
            Assert.Equal("Country:", Sql("RecipeLang", "SELECT Label1 FROM frmRecipe WHERE Language = 'French'"))
            Assert.Equal("1", Sql("RecipeLang", "SELECT COUNT(*) FROM frmExportRecipe WHERE Language = 'French'"))
        Finally
            ' Deletes the French files even when an assert fails.
            RemoveDatabases("French")
        End Try
    End Sub

    <Fact>
    Public Sub RecipesOfACountryAreTransferredToAnotherRecipeDatabaseWithTheirPictures()
        Dim main = OpenRecipes(Sub()
                                   Sql("RecipePictures_English", "INSERT INTO RecipePictures (RecipeCounter, Picture) VALUES (1, X'" & PictureHex() & "')")
                                   ' The templates are copied under French names before start.
                                   ' Quiche then takes French counter 1, so the transferred recipe
                                   ' gets 2.
                                   File.Copy(Path.Combine(Folder, "Recipe.accdb"), Path.Combine(Folder, "Recipe_French.accdb"), True)
                                   File.Copy(Path.Combine(Folder, "RecipePictures.accdb"), Path.Combine(Folder, "RecipePictures_French.accdb"), True)
                                   Sql("Recipe_French", "INSERT INTO Recipe (Name) VALUES ('Quiche')")
                               End Sub)
        Try
            Run(Sub() main.TransferToolStripMenuItem1.PerformClick())
            Dim f = Shown(Of frmTransferRecipe)()
            Run(Sub()
                    f.cboDatabase0.SelectedItem = "Recipe_English.accdb"
                    f.cboDatabase1.SelectedItem = "Recipe_French.accdb"
                    f.cboCountry0.SelectedItem = "England"
                    ' txtTransfer counts the recipes of the chosen country: one from England.
                    Assert.Equal("1", f.txtTransfer.Text)
                    f.btnStart2.PerformClick()
                    Assert.True(f.lblDone.Visible)
                End Sub)
            ' Fish Pie arrives as number 2 with its country, type, type counter and ingredients;
            ' only the first three letters of the ingredients are compared.
            Assert.Equal("2|Fish Pie|England|Fish|3|cod", Sql("Recipe_French", "SELECT RecipeCounter, Name, RecipeCountry, RecipeType, RecipeTypeCounter, substr(Ingredients, 1, 3) FROM Recipe WHERE Name <> 'Quiche'"))
            ' Its picture moves with it under the new number 2.
            Assert.Equal("2|1", Sql("RecipePictures_French", "SELECT RecipeCounter, length(Picture) > 0 FROM RecipePictures"))
            ' Copied back, its picture is read from the French picture file.
            Run(Sub()
                    f.cboDatabase0.SelectedItem = "Recipe_French.accdb"
                    f.cboDatabase1.SelectedItem = "Recipe_English.accdb"
                    f.cboRecipe0.SelectedItem = "Fish Pie"
                    f.btnStart4.PerformClick()
                End Sub)
            ' Back in English the recipe becomes number 4, after the three seeded ones. Its
            ' picture comes from the French pictures file, where it is stored under 2.
            Assert.Equal("4|1", Sql("RecipePictures_English", "SELECT RecipeCounter, length(Picture) > 0 FROM RecipePictures WHERE RecipeCounter > 1"))
            ' Copied by type under a new type name, the recipes (Fish Pie is now twice in English) are
            ' filed under that new type.
            Run(Sub()
                    f.cboDatabase0.SelectedItem = "Recipe_English.accdb"
                    f.cboDatabase1.SelectedItem = "Recipe_French.accdb"
                    f.cboType0.SelectedItem = "Fish"
                    f.cboType1.Text = "Poisson"
                    f.btnStart3.PerformClick()
                End Sub)
            ' Both Fish Pie copies and Sole Meuniere are stored under Poisson. The join shows a
            ' RecipeTypeLanguage row named Poisson carrying their type counter.
            Assert.Equal("Fish Pie|Poisson" & vbLf & "Fish Pie|Poisson" & vbLf & "Sole Meuniere|Poisson", Sql("Recipe_French", "SELECT Name, TypeName FROM Recipe JOIN RecipeTypeLanguage ON TypeCounter = RecipeTypeCounter WHERE RecipeType = 'Poisson' ORDER BY Name"))
        Finally
            RemoveDatabases("French")
        End Try
    End Sub

    <Fact>
    Public Sub CookingTipsAndCategoriesAreKeptPrintedToThePreviewAndMailed()
        Dim main = OpenRecipes(Sub()
                                   ' With UseWord and UseOutlook set to 0, the tip's print goes to
                                   ' the preview window and its mail is sent from the mail window,
                                   ' as the asserts below expect.
                                   Sql("Main", "UPDATE MyRec SET UseWord = 0, UseOutlook = 0")
                                   ' A seeded tip in category 4, with no source and no text. Those
                                   ' fields show up empty in the final assert.
                                   Sql("Recipe_English", "INSERT INTO CookTips (TipsName, CategoryNo, CategoryText) VALUES ('Sift the flour', 4, 'Baking')")
                               End Sub)
        Run(Sub() main.TipsToolStripMenuItem1.PerformClick())
        Dim tips = Shown(Of frmCookingTips)()
        Run(Sub()
                ' Delete before any tip is chosen deletes nothing.
                tips.btnDelete.PerformClick()
                tips.TabControl1.SelectedTab = tips.TabPage2
                ' The new category is named through the last list entry. Index 0 is then selected,
                ' and the last assert expects Herbs among the categories.
                tips.btnNewCat.PerformClick()
                tips.lstCategory2.SelectedIndex = tips.lstCategory2.Items.Count - 1
                tips.txtCategoryDes.Text = "Herbs"
                tips.lstCategory2.SelectedIndex = 0
                tips.TabControl1.SelectedTab = tips.TabPage1
                tips.cboCategory.SelectedItem = "Vegetables"
                tips.btnNew.PerformClick()
                tips.Text1.Text = "Salt the water"
                ' The lost-focus event is raised by hand, since setting Text moves no focus.
                Raise(tips.Text1, "OnLostFocus")
                tips.Text2.Text = "Grandma"
                tips.RichText1.Text = "A pinch of salt makes the beans green."
                tips.btnPrint.PerformClick()
                Dim preview = WindowsApplication1.My.MyProject.Forms.frmPrintPreview
                ' The tip's name, its source, a blank line, then the text under its own heading.
                Assert.Equal("Tips Name: Salt the water" & vbCrLf & "Tips Source: Grandma" & vbCrLf & vbCrLf & "Tips Text:" & vbCrLf & "A pinch of salt makes the beans green.", preview.txtDocument.Text)
                preview.btnPrint.PerformClick()
                preview.Close()
                tips.btnMail.PerformClick()
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                mail.txtSendTo.Text = "friend@localhost"
                mail.btnSend.PerformClick()
                tips.Close()
            End Sub)
        Assert.Equal(1, PreviewPages)
        ' The mail is found by its subject line and holds the tip's text.
        Assert.Contains("A pinch of salt makes the beans green.", Mails("Subject: Salt the water").First())
        ' Ordered by CookNo: the seeded tip, then the new one with category 3, Vegetables.
        Assert.Equal("Sift the flour||4|Baking|" & vbLf & "Salt the water|Grandma|3|Vegetables|A pinch of salt makes the beans green.", Sql("Recipe_English", "SELECT TipsName, TipSource, CategoryNo, CategoryText, TipsText FROM CookTips ORDER BY CookNo"))
        ' The five categories sorted by name, including the new Herbs.
        Assert.Equal("Baking,General,Herbs,Meat and Fish,Vegetables", Sql("Recipe_English", "SELECT group_concat(CategoryText) FROM (SELECT CategoryText FROM CookTipsCategory ORDER BY CategoryText)"))
    End Sub

    <Fact>
    Public Sub AChefWithPictureIsKeptPrintedToWordAndMailed()
        Dim office = OfficeDir()
        Dim outlook = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-outlook-" & Guid.NewGuid().ToString("N"))
        ' Sent mails are read from the folder named by OUTLOOK_STANDIN_DIR, a fresh one per run.
        Environment.SetEnvironmentVariable("OUTLOOK_STANDIN_DIR", outlook)
        Dim picture = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-chef.bmp")
        File.WriteAllBytes(picture, PictureBytes())
        Dim main = OpenRecipes()
        ' Deleted after start, so no TempPicture.bmp exists unless this test's steps write one.
        File.Delete(Path.Combine(Folder, "TempPicture.bmp"))
        Run(Sub() main.ChefToolStripMenuItem1.PerformClick())
        Dim chef = Shown(Of frmChef)()
        Run(Sub()
                chef.btnNew.PerformClick()
                chef.Text1.Text = "Gordon"
                Raise(chef.Text1, "OnLostFocus")
                chef.Text2.Text = "Hot kitchens."
                ' FileToOpen is set before the open button on the picture tab asks for a file.
                FileToOpen = picture
                chef.Tab1.SelectedTab = chef.TabPage2
                chef.btnOpen.PerformClick()
                chef.Tab1.SelectedTab = chef.TabPage1
                chef.btnPrint.PerformClick()
                chef.btnMail.PerformClick()
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                mail.txtSendTo.Text = "friend@localhost"
                mail.btnSend.PerformClick()
                ' A second chef without a picture. Closing the window keeps it.
                chef.btnNew.PerformClick()
                chef.Text1.Text = "Jamie"
                Raise(chef.Text1, "OnLostFocus")
                chef.Text2.Text = "Simple food."
                chef.Close()
            End Sub)
        ' Ordered by LineCounter. The first row has the picture file's length. The second has
        ' none, because its chef has no picture.
        Assert.Equal("English|Gordon|Hot kitchens.|" & PictureBytes().Length & vbLf & "English|Jamie|Simple food.|", Sql("Main", "SELECT Language, ChefName, ChefNote, length(ChefPicture) FROM Chef ORDER BY LineCounter"))
        Dim doc = WordText(office, "Gordon")
        Assert.Contains("Chef Name: Gordon", doc)
        Assert.Contains("Notes:" & Environment.NewLine & "Hot kitchens.", doc)
        ' Single: exactly one sent file.
        Dim sent = File.ReadAllText(Directory.GetFiles(Path.Combine(outlook, "Sent")).Single())
        Assert.Contains("Subject: Gordon", sent)
        Assert.Contains("Attachment: ", sent)
        Assert.Contains("Hot kitchens.", sent)
        ' Choosing a language shows its first chef.
        Run(Sub() main.ChefToolStripMenuItem1.PerformClick())
        chef = Shown(Of frmChef)()
        Run(Sub()
                ' Printed and mailed before a chef is chosen: no picture is attached.
                chef.btnPrint.PerformClick()
                chef.btnMail.PerformClick()
                ' With no chef chosen, the mail window gets no attachment.
                Assert.Equal("", WindowsApplication1.My.MyProject.Forms.frmEmail.txtAttachment.Text)
                ' Switching to Danish and back shows English's first chef again.
                chef.cboLanguage1.SelectedItem = "Danish"
                chef.cboLanguage1.SelectedItem = "English"
            End Sub)
        Assert.Equal("Gordon|Hot kitchens.", Run(Function() chef.Text1.Text & "|" & chef.Text2.Text))
        ' The shown chef's edit is kept when another language is chosen.
        Run(Sub()
                ' The edited note must be saved when another language is chosen.
                chef.Text2.Text = "Very hot kitchens."
                chef.cboLanguage1.SelectedItem = "Danish"
            End Sub)
        Assert.Equal("Very hot kitchens.", Sql("Main", "SELECT ChefNote FROM Chef WHERE ChefName = 'Gordon'"))
        ' With every chef deleted, another language lists no chefs.
        Run(Sub()
                chef.cboLanguage1.SelectedItem = "English"
                ' Two deletes remove both chefs.
                chef.btnDelete.PerformClick()
                chef.btnDelete.PerformClick()
                chef.cboLanguage1.SelectedItem = "Danish"
            End Sub)
        Assert.Equal("0", Sql("Main", "SELECT count(*) FROM Chef"))
        ' Danish then lists no chefs.
        Assert.Equal(0, Run(Function() chef.lstChef.Items.Count))
    End Sub

    <Fact>
    Public Sub RecipesAreImportedFromATextFileAndFromAMailWithTheDuplicateCheck()
        Dim outlook = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-outlook-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("OUTLOOK_STANDIN_DIR", outlook)
        Directory.CreateDirectory(Path.Combine(outlook, "Inbox"))
        ' One mail file: subject, sender and date lines, a blank line, then the body.
        File.WriteAllText(Path.Combine(outlook, "Inbox", "1.txt"), "Subject: Fish Pie" & vbCrLf & "From: Ann" & vbCrLf & "Date: 2026-12-01 10:00:00" & vbCrLf & vbCrLf & "Cod, potatoes and cream.")
        Dim text = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-recipe.txt")
        ' The text file: the recipe name on one line, the ingredients on the next.
        File.WriteAllText(text, "Pea Soup" & vbCrLf & "peas, stock")
        Dim main = OpenRecipes()
        Run(Sub() main.FileToolStripMenuItem1.PerformClick())
        Dim import = Shown(Of frmImportRecipe)()
        FileToOpen = text
        Run(Sub()
                ' Option1_2 reads the file given by FileToOpen, and the whole text shows in Text1.
                import.Option1_2.PerformClick()
                import.btnOK.PerformClick()
                Assert.Equal("Pea Soup" & vbCrLf & "peas, stock", import.Text1.Text)
                import.txtName.Text = "Pea Soup"
                import.cboCountry.SelectedItem = "England"
                import.cboType.SelectedItem = "Soups"
                import.txtIngredients.Text = "peas, stock"
                import.txtServes.Text = "4"
                import.btnSave.PerformClick()
                import.Close()
            End Sub)
        ' No author was typed, so N/A is stored. Soups gives type counter 2.
        Assert.Equal("English|England|Soups|2|N/A|peas, stock|4", Sql("Recipe_English", "SELECT RecipeLanguage, RecipeCountry, RecipeType, RecipeTypeCounter, Author, Ingredients, Serves FROM Recipe WHERE Name = 'Pea Soup'"))

        Run(Sub() main.MailToolStripMenuItem1.PerformClick())
        Dim mail = Shown(Of frmInsertMail)()
        Run(Sub()
                ' Index 0 is the only mail, and its body shows without the header lines.
                mail.List1.SelectedIndex = 0
                Assert.Equal("Cod, potatoes and cream.", mail.txtBody.Text.Trim())
                mail.txtName.Text = "Fish Pie"
                mail.cboCountry.SelectedItem = "England"
                mail.cboType.SelectedItem = "Fish"
                mail.txtIngredients.Text = "cod, potatoes, cream"
                mail.txtServes.Text = "2"
                ' A Fish Pie from England already exists, so the check window opens showing the
                ' stored ingredients. WriteOver saves the new recipe anyway.
                mail.btnInsert.PerformClick()
                Dim control = WindowsApplication1.My.MyProject.Forms.frmRecipeControl
                Assert.Equal("cod" & vbCrLf & "potatoes" & vbCrLf & "milk", control.txtIngredients.Text)
                control.btnWriteOver.PerformClick()
            End Sub)
        ' Two Fish Pie rows now exist. The other values are expected as typed in the mail window.
        Assert.Equal("2|England|Fish|3|cod, potatoes, cream|2", Sql("Recipe_English", "SELECT COUNT(*), RecipeCountry, RecipeType, RecipeTypeCounter, Ingredients, Serves FROM (SELECT * FROM Recipe WHERE Name = 'Fish Pie' ORDER BY RecipeCounter DESC)"))
    End Sub

    <Fact>
    Public Sub ACookbookOfARecipeTypeIsWrittenAsHtmlPagesWithTheStoredSettings()
        ' Sole Meuniere has no instructions.
        Dim main = OpenRecipes(Sub() Sql("Recipe_English", "UPDATE Cookbook SET FontNameFront = 'Lato', FontNameIn = 'URW Gothic'; UPDATE Recipe SET Instructions = NULL WHERE Name = 'Sole Meuniere'"))
        Run(Sub() main.CookbookStripMenuItem1.PerformClick())
        Dim book = Shown(Of frmCookbook)()
        Run(Sub()
                ' The font boxes show the stored fonts, and the title box shows its default text.
                Assert.Equal("Lato", book.cboFont0.Text)
                Assert.Equal("URW Gothic", book.cboFont1.Text)
                Assert.Equal("My Cookbook", book.Text1.Text)
                ' Option1_1 with Fish chosen takes that type. Option2_2 writes HTML pages.
                book.Option1_1.PerformClick()
                book.cboType.SelectedItem = "Fish"
                book.Option2_2.PerformClick()
                book.btnPrint.PerformClick()
            End Sub)
        Dim index = File.ReadAllText(Path.Combine(Folder, "Index.htm"))
        Assert.Contains("<h1 align=Center>My Cookbook</h1>", index)
        ' The index links file names with underscores in place of spaces.
        Assert.Contains("<a href=Fish_Pie.html>Fish Pie</a>", index)
        Assert.Contains("<a href=Sole_Meuniere.html>Sole Meuniere</a>", index)
        Assert.DoesNotContain("Lasagne", index)
        ' The CRLF breaks in the ingredients become <br>.
        Assert.Contains("cod<br>potatoes<br>milk", File.ReadAllText(Path.Combine(Folder, "Fish_Pie.html")))
        ' After the print the Cookbook row has UseHTML 1, the other output flags 0, and the fonts
        ' unchanged.
        Assert.Equal("0|0|1|Lato|URW Gothic", Sql("Recipe_English", "SELECT UseDefault, UseWord, UseHTML, FontNameFront, FontNameIn FROM Cookbook"))
        Assert.StartsWith("WindowsApplication1: Printing complete, see ", Messages.Single())
        ' With no recipes at all, printing all of them says so.
        main = OpenRecipes(Sub() Sql("Recipe_English", "DELETE FROM Recipe"))
        Run(Sub() main.CookbookStripMenuItem1.PerformClick())
        book = Shown(Of frmCookbook)()
        Run(Sub()
                book.Option1_0.PerformClick()
                book.btnPrint.PerformClick()
            End Sub)
        Assert.Equal("WindowsApplication1: Can'nt find any Recipes!", Messages.Single())
    End Sub

    <Fact>
    Public Sub ACookbookIsPrintedToThePreviewAFrontPageThenAPageARecipe()
        Dim picture = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-front.png")
        ' The file chosen as front picture. Fish Pie also gets a stored picture, Sole Meuniere
        ' none.
        File.WriteAllBytes(picture, PictureBytes())
        ' Fish Pie has a picture, Sole Meuniere none.
        Dim main = OpenRecipes(Sub() Sql("RecipePictures_English", "INSERT INTO RecipePictures (RecipeCounter, Picture) VALUES (1, X'" & PictureHex() & "')"))
        Run(Sub() main.CookbookStripMenuItem1.PerformClick())
        Dim book = Shown(Of frmCookbook)()
        ' With a front picture.
        ' The Fish recipes, one a page, to the printer (its preview).
        Dim printFish = Sub()
                            book.Option1_1.PerformClick()
                            book.cboType.SelectedItem = "Fish"
                            book.Option2_0.PerformClick()
                            book.btnPrint.PerformClick()
                        End Sub
        FileToOpen = picture
        Run(Sub()
                book.cmdOpen_0.PerformClick()
                printFish()
            End Sub)
        ' The preview counts of both lists, joined. No message may be raised.
        Assert.Equal("4,4", String.Join(",", Previews.Concat(Reprints)))
        Assert.Empty(Messages)
        ' Then with the front and watermark pictures deleted.
        Run(Sub() main.CookbookStripMenuItem1.PerformClick())
        book = Shown(Of frmCookbook)()
        Run(Sub()
                book.cmdDelete_0.PerformClick()
                book.cmdDelete_1.PerformClick()
                printFish()
            End Sub)
        ' The page counts after the deletion equal those with the pictures.
        Assert.Equal("4,4,4,4", String.Join(",", Previews.Concat(Reprints)))
        ' Each delete asks once for confirmation.
        Assert.Equal({"DELETE RECORD: Do you really want to delete this Picture ?", "DELETE RECORD: Do you really want to delete this Picture ?"}, Messages)
    End Sub

    <Fact>
    Public Sub ACookbookWithFrontAndWatermarkPicturesIsPrintedToWord()
        Dim office = OfficeDir()
        Dim picture = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-cookbook.bmp")
        File.WriteAllBytes(picture, PictureBytes())
        Dim main = OpenRecipes()
        Run(Sub() main.CookbookStripMenuItem1.PerformClick())
        Dim book = Shown(Of frmCookbook)()
        FileToOpen = picture
        Run(Sub()
                ' The same file is chosen for the front and the watermark picture.
                book.cmdOpen_0.PerformClick()
                book.cmdOpen_1.PerformClick()
                book.Option1_0.PerformClick()
                book.Option2_1.PerformClick()
                book.btnPrint.PerformClick()
            End Sub)
        ' Both pictures are stored with the file's length.
        Assert.Equal(PictureBytes().Length & "|" & PictureBytes().Length, Sql("Recipe_English", "SELECT length(FrontPicture), length(WatermarkPicture) FROM Cookbook"))
        ' Option1_0 takes all recipes, so one document holds Sole Meuniere, Fish Pie, Lasagne and
        ' the title.
        Dim doc = WordText(office, "Sole Meuniere")
        Assert.Contains("My Cookbook", doc)
        Assert.Contains("Fish Pie", doc)
        Assert.Contains("Lasagne", doc)
    End Sub

    <Fact>
    Public Sub ARecipeFromAnHtmlFileIsSavedWithItsPicture()
        Dim picture = Path.Combine(Path.GetTempPath(), "RecipeToolsTests-html.bmp")
        File.WriteAllBytes(picture, PictureBytes())
        Dim main = OpenRecipes()
        Run(Sub() main.HTMLToolStripMenuItem1.PerformClick())
        Dim html = Shown(Of frmImportHTML)()
        Run(Sub()
                html.txtName.Text = "Leek Soup"
                html.cboCountry.SelectedItem = "England"
                html.cboType.SelectedItem = "Soups"
                html.txtIngredients.Text = "leeks, potatoes"
                html.txtServes.Text = "4"
                ' The picture path is typed into the box, not picked in a dialog.
                html.txtPicturePath.Text = picture
                html.cmdSave.PerformClick()
            End Sub)
        ' The new recipe gets counter 4, after the three seeded ones, and its picture row is 4
        ' too.
        Assert.Equal("4|England|Soups|2|leeks, potatoes|4", Sql("Recipe_English", "SELECT RecipeCounter, RecipeCountry, RecipeType, RecipeTypeCounter, Ingredients, Serves FROM Recipe WHERE Name = 'Leek Soup'"))
        Assert.Equal("4|" & PictureBytes().Length, Sql("RecipePictures_English", "SELECT RecipeCounter, length(Picture) FROM RecipePictures"))
        ' A recipe whose name and country exist, written anyway: the new row has the new data.
        Run(Sub()
                ' The country box still holds England, so Fish Pie from England already exists.
                ' The check window opens and WriteOver saves anyway.
                html.txtName.Text = "Fish Pie"
                html.cboType.SelectedItem = "Fish"
                html.txtIngredients.Text = "salmon, cream"
                html.txtServes.Text = "2"
                html.txtPicturePath.Text = picture
                html.cmdSave.PerformClick()
                WindowsApplication1.My.MyProject.Forms.frmRecipeControl.btnWriteOver.PerformClick()
            End Sub)
        ' Row 5 has the new data, with N/A as author because none was typed.
        Assert.Equal("5|Fish Pie|N/A|England|Fish|3|salmon, cream|2", Sql("Recipe_English", "SELECT RecipeCounter, Name, Author, RecipeCountry, RecipeType, RecipeTypeCounter, Ingredients, Serves FROM Recipe WHERE RecipeCounter = 5"))
        ' Its picture row has the picture's size and format.
        Assert.Equal(PictureBytes().Length & "|8|6|Png", Sql("RecipePictures_English", "SELECT Size, Width, Height, Type FROM RecipePictures WHERE RecipeCounter = 5"))
    End Sub

    ' The program's start lays only the databases it ships; one made by a test goes again.
    Private Sub RemoveDatabases(language As String)
        ' Every open window except the main one is closed before the files are deleted. ToList
        ' copies OpenForms first, because closing a form changes that collection during the loop.
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If f IsNot WindowsApplication1.My.MyProject.Forms.MDIRecipe Then f.Close()
                Next
            End Sub)
        File.Delete(Path.Combine(Folder, "Recipe_" & language & ".accdb"))
        File.Delete(Path.Combine(Folder, "RecipePictures_" & language & ".accdb"))
    End Sub
End Class
