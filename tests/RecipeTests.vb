''' <summary>The recipe window and the screens it opens (frmRecipe, frmPrintRecipe, frmRecipeWines, frmAddToMenu, frmCreateMenu, frmRecipeStatistic, frmEmail).</summary>
Public Class RecipeTests
    ''' <summary>
    ''' Three seeded rows. Leek Soup is the only Soups recipe and the only favourite. The two Fish
    ''' recipes share RecipeTypeCounter 3. Two rows come from England and one from the USA, and two
    ''' share the same author. Most of the counts asserted below follow from these rows: for example
    ''' Fish=2 and England=2 in the statistics, or the two pages of a Fish print.
    ''' </summary>
    Private Const Recipes As String = "INSERT INTO Recipe (RecipeLanguage, RecipeCountry, RecipeType, RecipeTypeCounter, Name, Author, Ingredients, Serves, FavoriteDish) VALUES " &
        "('English','England','Soups',2,'Leek Soup','Ann','leeks, potatoes',4,1), ('English','USA','Fish',3,'Fried Cod','Bob','cod, flour',2,0), ('English','England','Fish',3,'Fish Pie','Ann','haddock, milk',6,0)"

    ' The Recipes button of the toolbar, as a user opens the recipe window.
    Private Function OpenRecipes(Optional prepare As Action = Nothing) As frmRecipe
        ' The seed insert and the optional prepare both run inside Start, before the program comes
        ' up. So the recipe window's first read of the database already finds these rows, and
        ' prepare can refer to the seeded recipes by name or number.
        Dim main = Start(Sub()
                             Sql("Recipe_English", Recipes)
                             prepare?.Invoke()
                         End Sub)
        ' The window is opened through the toolbar button, the path a user takes, rather than by
        ' showing the form directly.
        Run(Sub() main.RecipeToolStripButton.PerformClick())
        Dim f = Child(Of frmRecipe)()
        ' The recipe window counts as activated once the main window's recipe menu is visible.
        ' Tests wait for that before they click into it.
        Activate(f, Function() main.RecipeMenu.Visible)
        Return f
    End Function

    ' A window the user clicks into, once the window manager has activated it.
    Private Sub Activate(f As Form, activated As Func(Of Boolean))
        ' Polls up to 20 times, 100 ms apart, so a window gets about two seconds to come up.
        For i = 1 To 20
            If Run(activated) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The condition is checked once more after the loop, so an activation that lands during
        ' the last sleep still passes. Otherwise the form's name goes into the failure message.
        Assert.True(Run(activated), f.Name & " was not activated")
    End Sub

    Private Function Listed(f As frmRecipe) As String
        ' Joins the items in the order the list shows them, so every assert on it also checks the
        ' list's sort order, e.g. Fish Pie before Fried Cod.
        Return Run(Function() String.Join(",", f.lstRecipes.Items.Cast(Of Object)()))
    End Function

    <Fact>
    Public Sub BrowseByTypeCountryAuthorFavouritesAndKeyword()
        Dim f = OpenRecipes()
        ' Choosing the Fish type lists its two recipes sorted by name.
        Run(Sub() f.cboRecipeType_0.SelectedItem = "Fish")
        Assert.Equal("Fish Pie,Fried Cod", Listed(f))
        ' The country search is not limited to the chosen type: Fried Cod is the only recipe from
        ' the USA.
        Run(Sub()
                f.cboRecipeCountry_0.Text = "USA"
                f.btnSearchCountry.PerformClick()
            End Sub)
        Assert.Equal("Fried Cod", Listed(f))
        ' The author search returns the two recipes with the same author, and they come from both
        ' types: Fish Pie and Leek Soup.
        Run(Sub()
                f.txtAuthor.Text = "Ann"
                f.btnSearchAuthor.PerformClick()
            End Sub)
        Assert.Equal("Fish Pie,Leek Soup", Listed(f))
        ' Only Leek Soup has FavoriteDish set to 1 in the seed rows, so ticking the first
        ' favourite box and showing the selection lists it alone.
        Run(Sub()
                f.btnFavourite.PerformClick()
                f.chkFavo1.Checked = True
                f.cmdShowSelection.PerformClick()
            End Sub)
        Assert.Equal("Leek Soup", Listed(f))
        ' Fish Pie's name has no "cod" and its ingredients are haddock and milk. So only Fried Cod
        ' can match, whichever field RadioButton1 searches.
        Run(Sub()
                f.btnSearch.PerformClick()
                f.RadioButton1.Checked = True
                f.txtSearch.Text = "cod"
                f.btnFindKeyword.PerformClick()
            End Sub)
        Assert.Equal("Fried Cod", Listed(f))
        ' The second keyword search uses the other radio button, and its "Pie" fits only Fish Pie.
        Run(Sub()
                f.btnSearch.PerformClick()
                f.RadioButton2.Checked = True
                f.txtSearch.Text = "Pie"
                f.btnFindKeyword.PerformClick()
            End Sub)
        Assert.Equal("Fish Pie", Listed(f))
        ' Messages must stay empty: none of the searches may raise a message box.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AddEditDeleteARecipeAndSwitchTheDatabaseByLanguage()
        ' The German file is made inside prepare, so it exists before the program starts. The
        ' Finally deletes it even when an assert fails.
        Dim german = Path.Combine(Folder, "Recipe_German.accdb")
        Try
            Dim f = OpenRecipes(Sub()
                                    ' The copy is taken from the seeded English file, so the
                                    ' German database starts with the same three recipes.
                                    File.Copy(Path.Combine(Folder, "Recipe_English.accdb"), german, True)
                                    ' Renaming one copied row makes the German list tell itself
                                    ' apart from the English one at the end of the test.
                                    Sql("Recipe_German", "UPDATE Recipe SET Name = 'Fischsuppe' WHERE Name = 'Fried Cod'")
                                    ' A menu row and a wine row are tied to RecipeCounter 3, Fish
                                    ' Pie's number. The later check can then see whether a new
                                    ' recipe inherits them.
                                    Sql("Recipe_English", "INSERT INTO Menus (MenuCounter, MenuType, MenuRecipeCounter, MenuRecipe) VALUES (1, 2, 3, 'Fish Pie'); INSERT INTO RecipeWines VALUES (3, 'Fish Pie', 8, 'Rioja')")
                                End Sub)
            Run(Sub()
                    f.cboLanguage.SelectedItem = "English"
                    f.cboRecipeType_0.SelectedItem = "Fish"
                    f.btnNew.PerformClick()
                    f.txtName.Text = "smoked trout"
                    ' The new name is typed in lower case and focus moves on to the author box.
                    ' The next assert expects it stored as "Smoked Trout", capitalised word by
                    ' word.
                    f.txtAuthor.Focus()
                End Sub)
            ' The three seeded rows hold counters 1 to 3, so the only row above 3 is the new
            ' recipe.
            Assert.Equal("Smoked Trout", Sql("Recipe_English", "SELECT Name FROM Recipe WHERE RecipeCounter > 3"))
            Run(Sub()
                    f.txtIngredients.Text = "trout, dill"
                    ' Moving to another recipe leaves the new one. The assert then expects the
                    ' typed ingredients saved, together with the Fish type, its counter 3 and
                    ' England as country.
                    f.lstRecipes.SelectedItem = "Fish Pie"
                End Sub)
            Assert.Equal("Fish|3|England|trout, dill", Sql("Recipe_English", "SELECT RecipeType, RecipeTypeCounter, RecipeCountry, Ingredients FROM Recipe WHERE Name = 'Smoked Trout'"))
            ' The selected Fish Pie is deleted, which leaves Fried Cod and Smoked Trout under type
            ' counter 3.
            Run(Sub() f.btnDelete.PerformClick())
            Assert.Equal("Fried Cod,Smoked Trout", Sql("Recipe_English", "SELECT group_concat(Name) FROM (SELECT Name FROM Recipe WHERE RecipeTypeCounter = 3 ORDER BY Name)"))
            ' The newest recipe deleted too, a new one gets a number of its own, not Fish Pie's with its menu and wine.
            Run(Sub()
                    ' After both deletions only counters 1 and 2 remain. A number taken as the
                    ' highest left plus one would be 3, which the seeded menu and wine rows still
                    ' point at. The assert expects neither table to hold a row for Poached Salmon.
                    f.lstRecipes.SelectedItem = "Smoked Trout"
                    f.btnDelete.PerformClick()
                    f.btnNew.PerformClick()
                    f.txtName.Text = "poached salmon"
                    f.txtAuthor.Focus()
                End Sub)
            Assert.Equal("0|0", Sql("Recipe_English", "SELECT (SELECT COUNT(*) FROM Menus WHERE MenuRecipeCounter = RecipeCounter), (SELECT COUNT(*) FROM RecipeWines w WHERE w.RecipeCounter = Recipe.RecipeCounter) FROM Recipe WHERE Name = 'Poached Salmon'"))
            Run(Sub()
                    ' Choosing German switches the program's language. The connection string then
                    ' names the German file.
                    f.cboLanguage.SelectedItem = "German"
                    f.cboRecipeType_0.SelectedItem = "Fish"
                End Sub)
            Assert.Equal("German", m_strDatabaseLanguage)
            Assert.Contains("Recipe_German.accdb", m_ConRecipe.ConnectionString)
            ' The German copy still has its two original Fish rows with Fried Cod renamed, and
            ' nothing added in English.
            Assert.Equal("Fischsuppe,Fish Pie", Listed(f))
        Finally
            File.Delete(german)
        End Try
    End Sub

    <Fact>
    Public Sub APictureFromAFileCopiedShownFullSizeAndDeleted()
        Dim f = OpenRecipes()
        Dim file = Path.Combine(Path.GetTempPath(), "recipe-picture.bmp")
        ' A 20 x 10 bitmap saved to a temp file is the picture handed over when the window asks
        ' for a file.
        Using b As New Drawing.Bitmap(20, 10)
            b.Save(file, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        ' FileToOpen is set before the click that asks for a file.
        FileToOpen = file
        Run(Sub()
                ' Leek Soup, the only Soups recipe, is RecipeCounter 1, the row the next assert
                ' reads.
                f.cboRecipeType_0.SelectedItem = "Soups"
                f.btnNewPic.PerformClick()
            End Sub)
        ' BitConverter.ToString gives upper-case hex pairs joined by dashes. With the dashes
        ' removed it compares equal to hex() of the stored blob, so the file's bytes are stored
        ' unchanged.
        Assert.Equal(BitConverter.ToString(IO.File.ReadAllBytes(file)).Replace("-", ""), Sql("RecipePictures_English", "SELECT hex(Picture) FROM RecipePictures WHERE RecipeCounter = 1"))
        Run(Sub() f.cmdItemPicShowScreen.PerformClick())
        ' Shown full screen, the picture is written to Picture.bmp in the program folder, byte for
        ' byte equal to the source file.
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(Folder, "Picture.bmp")))
        ' Mono's clipboard keeps no image that can be read back (GetImage gives Nothing), so a paste is not tried.
        Run(Sub()
                ' Clearing the clipboard first means ContainsImage can be true only because of the
                ' copy button.
                Clipboard.Clear()
                f.btnCopyPic.PerformClick()
                Assert.True(Clipboard.ContainsImage())
            End Sub)
        Run(Sub() f.btnDeletePic.PerformClick())
        Assert.Equal("0", Sql("RecipePictures_English", "SELECT count(*) FROM RecipePictures"))
    End Sub

    ' A click on a control that has no PerformClick (a check box ticks, a list reports its selection).
    Private Sub ClickOn(c As Control)
        ' OnClick is protected, so it is reached by reflection on Control. It raises Click the way
        ' a user's click does, which setting SelectedItem or Checked does not.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Sub Tick(c As CheckBox)
        ' A check box's click toggles it, so a box that is already ticked is left alone. Clicking
        ' it would untick it.
        If Not c.Checked Then ClickOn(c)
    End Sub

    ' The Print button of the recipe window, with the recipes of a type listed.
    Private Function OpenPrint(f As frmRecipe, type As String) As frmPrintRecipe
        Run(Sub()
                ' The type chosen in the recipe window decides which recipe is shown when the
                ' print window opens.
                f.cboRecipeType_0.SelectedItem = type
                f.btnPrint.PerformClick()
            End Sub)
        Dim p = Child(Of frmPrintRecipe)()
        ' The print window is ready once its type box has items.
        Activate(p, Function() p.cboType.Items.Count > 0)
        Return p
    End Function

    <Fact>
    Public Sub PrintATypeTheShownRecipeAndItsPictureToThePreview()
        ' The picture is built in memory and inserted as a hex literal for RecipeCounter 1, Leek
        ' Soup.
        Dim picture As New MemoryStream
        Using b As New Drawing.Bitmap(20, 10)
            b.Save(picture, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Dim f = OpenRecipes(Sub() Sql("RecipePictures_English", "INSERT INTO RecipePictures (RecipeCounter, Picture) VALUES (1, X'" & BitConverter.ToString(picture.ToArray()).Replace("-", "") & "')"))
        Dim p = OpenPrint(f, "Fish")
        ' Option1_2 with Fish chosen prints that type's recipes to the preview. The two Fish
        ' recipes give two pages.
        Run(Sub()
                Tick(p.Option1_2)
                p.cboType.SelectedItem = "Fish"
                Tick(p.Option2_0)
                p.btnPrint.PerformClick()
            End Sub)
        Assert.Equal(2, PreviewPages)
        ' Previews is cleared so each page count covers one print only.
        Previews.Clear()
        p = OpenPrint(f, "Fish")
        Run(Sub()
                ' Option1_6 prints only the shown recipe: one page.
                Tick(p.Option1_6)
                Tick(p.Option2_0)
                p.btnPrint.PerformClick()
            End Sub)
        Assert.Equal(1, PreviewPages)
        Previews.Clear()
        ' With Soups chosen, the shown recipe is Leek Soup, the one recipe given a picture.
        ' Option1_7 prints it on one page.
        p = OpenPrint(f, "Soups")
        Run(Sub()
                Tick(p.Option1_7)
                p.btnPrint.PerformClick()
            End Sub)
        Assert.Equal(1, PreviewPages)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PrintAllRecipesToTheGrid()
        Dim p = OpenPrint(OpenRecipes(), "Fish")
        Run(Sub()
                ' Option1_0 takes every recipe, and Option2_1 sends them to the grid window.
                Tick(p.Option1_0)
                Tick(p.Option2_1)
                p.btnPrint.PerformClick()
            End Sub)
        Dim grid = Child(Of frmShowRecipe)()
        ' Column 1 of each grid row holds the name. All three recipes are listed in name order.
        Assert.Equal("Fish Pie,Fried Cod,Leek Soup", Run(Function() String.Join(",", grid.Grid1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))))
    End Sub

    <Fact>
    Public Sub PrintALanguageAndTheShownRecipeToWord()
        ' A new GUID names the folder, so only this test's documents are in it when the test
        ' expects exactly two.
        Dim office = Path.Combine(Path.GetTempPath(), "recipe-word-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        Dim p = OpenPrint(OpenRecipes(), "Soups")
        Run(Sub()
                Tick(p.Option1_1)
                p.cboLanguage.SelectedItem = "English"
                Tick(p.Option2_2)
                p.btnPrint.PerformClick()
            End Sub)
        p = OpenPrint(OpenRecipes(), "Soups")
        Run(Sub()
                Tick(p.Option1_6)
                Tick(p.Option2_2)
                p.btnPrint.PerformClick()
            End Sub)
        Idle()
        Dim docs = Directory.GetFiles(office).Select(Function(d) File.ReadAllText(d)).ToList()
        Assert.Equal(2, docs.Count)
        ' The language print holds all three English recipes. The print of the shown recipe holds
        ' only Leek Soup, with its country and ingredients.
        Assert.Contains(docs, Function(d) d.Contains("Fish Pie") AndAlso d.Contains("Fried Cod") AndAlso d.Contains("Leek Soup"))
        Assert.Contains(docs, Function(d) d.Contains("Leek Soup (England)") AndAlso d.Contains("leeks, potatoes") AndAlso Not d.Contains("Fish Pie"))
    End Sub

    <Fact>
    Public Sub PrintACountryAndTheShownRecipeToHtml()
        Dim p = OpenPrint(OpenRecipes(), "Soups")
        Run(Sub()
                ' Option1_4 with England chosen writes the two England recipes to one HTML file.
                ' Fried Cod, from the USA, must not appear.
                Tick(p.Option1_4)
                p.cboCountry.SelectedItem = "England"
                Tick(p.Option2_3)
                p.btnPrint.PerformClick()
            End Sub)
        Dim all = File.ReadAllText(Path.Combine(Folder, "TheGoodLife_Net_Recipes.html"))
        Assert.Contains("Leek Soup (England)", all)
        Assert.Contains("Fish Pie (England)", all)
        Assert.DoesNotContain("Fried Cod", all)
        p = OpenPrint(OpenRecipes(), "Soups")
        Run(Sub()
                Tick(p.Option1_6)
                Tick(p.Option2_3)
                p.btnPrint.PerformClick()
            End Sub)
        ' The shown recipe's page is a file named after the recipe.
        Assert.Contains("leeks, potatoes", File.ReadAllText(Path.Combine(Folder, "Leek Soup.html")))
    End Sub

    <Fact>
    Public Sub AddAWineFromTheListByTypeAndDeleteOne()
        Dim f = OpenRecipes(Sub()
                                ' Three wines with counters 7, 8 and 9. Only Sancerre has an
                                ' English description, Rioja has only a Danish one, and Chablis
                                ' has none.
                                Sql("Wine", "INSERT INTO Wine (WineCounter, WineName, WineType) VALUES (7, 'Chablis', 'White'), (8, 'Rioja', 'Red'), (9, 'Sancerre', 'White'); INSERT INTO WineText (WineCounter, WineLanguage, WineDescription) VALUES (9, 'English', 'Crisp Loire white'), (8, 'Danish', 'Spansk rodvin')")
                                ' Fish Pie starts with Rioja recommended, so the recommended list
                                ' has a row to wait for.
                                Sql("Recipe_English", "INSERT INTO RecipeWines (RecipeCounter, RecipeName, WineCounter, WineName) VALUES (3, 'Fish Pie', 8, 'Rioja')")
                            End Sub)
        Run(Sub()
                f.cboRecipeType_0.SelectedItem = "Fish"
                f.btnWine.PerformClick()
            End Sub)
        Dim w = Child(Of frmRecipeWines)()
        ' The wine window is ready once List2, the recommended list, is filled.
        Activate(w, Function() w.List2.Items.Count > 0)
        Run(Sub()
                ' The transfer bar clicked before a wine is chosen adds nothing (the rows are checked below).
                w.btnTransfer.PerformClick()
                ' A wine described in another language only.
                w.List1.SelectedItem = "Rioja"
                ' Rioja has a description in another language only, and this message carries the
                ' (2) for that case.
                Assert.Equal("Sorry, no Wine description found ! (2)", w.Text1.Text)
                ' The White type narrows the wine list to Chablis and Sancerre.
                w.cboType.SelectedItem = "White"
                Assert.Equal("Chablis,Sancerre", String.Join(",", w.List1.Items.Cast(Of Object)()))
                w.List1.SelectedItem = "Sancerre"
                Assert.Equal("Crisp Loire white", w.Text1.Text)
                w.btnNewWine.PerformClick()
                w.btnTransfer.PerformClick()
            End Sub)
        ' Ordered by WineCounter: the seeded Rioja row, then the added Sancerre row, both for
        ' recipe 3.
        Assert.Equal("3|Fish Pie|8|Rioja" & vbLf & "3|Fish Pie|9|Sancerre", Sql("Recipe_English", "SELECT * FROM RecipeWines ORDER BY WineCounter"))
        ' Back from the recipe window, the window keeps the chosen type and names the recipe once.
        Run(Sub() f.Activate())
        Run(Sub() w.Activate())
        Idle()
        Assert.Equal("White|1", Run(Function() w.cboType.Text & "|" & (Split(w.Text, " Fish Pie").Length - 1)))
        ' The linked wine clicked in the recommended list shows its description and price.
        Run(Sub() w.List2.SelectedItem = "Sancerre")
        ' The description, a blank line, then the price line.
        Assert.StartsWith("Crisp Loire white" & vbCrLf & vbCrLf & "Price:", Run(Function() w.Text2.Text))
        Run(Sub()
                w.List2.SelectedItem = "Rioja"
                ' In the recommended list the message for Rioja has no (2). Rioja is then deleted.
                Assert.Equal("Sorry, no Wine description found !", w.Text2.Text)
                w.btnDelete.PerformClick()
            End Sub)
        Assert.Equal("Sancerre", Sql("Recipe_English", "SELECT WineName FROM RecipeWines"))
        Assert.Equal("Sancerre", Run(Function() String.Join(",", w.List2.Items.Cast(Of Object)())))
        ' A double-click deletes the clicked wine, not the one added last.
        Run(Sub()
                ' Chablis is added so the wine added last differs from the one double-clicked.
                w.cboType.SelectedItem = "White"
                w.List1.SelectedItem = "Chablis"
                w.btnTransfer.PerformClick()
                w.List2.SelectedItem = "Sancerre"
                ' OnDoubleClick is protected like OnClick and is invoked the same way, with
                ' Sancerre selected.
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.List2, {EventArgs.Empty})
            End Sub)
        ' Sancerre is gone and Chablis, the wine added last, remains, in the table as in the list.
        Assert.Equal("Chablis", Sql("Recipe_English", "SELECT WineName FROM RecipeWines"))
        Assert.Equal("Chablis", Run(Function() String.Join(",", w.List2.Items.Cast(Of Object)())))
    End Sub

    <Fact>
    Public Sub PutTheShownRecipeOnTheMenuOfADateAndMeal()
        Dim f = OpenRecipes()
        Run(Sub()
                ' With Fish chosen, the shown recipe is Fish Pie, RecipeCounter 3.
                f.cboRecipeType_0.SelectedItem = "Fish"
                f.btnMenu.PerformClick()
            End Sub)
        Dim a = Child(Of frmAddToMenu)()
        Run(Sub()
                a.MonthCalendar1.SetDate(New Date(2026, 3, 10))
                ' Check2 picks the meal, stored as MenuType 1.
                a.Check2.Checked = True
                a.btnAdd.PerformClick()
            End Sub)
        ' One menu row: counter 1, MenuType 1, Fish Pie's number 3 and name, then the chosen day
        ' in the program's date format.
        Assert.Equal("1|1|3|Fish Pie|10.03.2026", Sql("Recipe_English", "SELECT MenuCounter, MenuType, MenuRecipeCounter, MenuRecipe, MenuDate FROM Menus"))
        Dim main = WindowsApplication1.My.MyProject.Forms.MDIRecipe
        Run(Sub() main.MenuToolStripMenuItem1.PerformClick())
        Dim m = Child(Of frmCreateMenu)()
        Run(Sub()
                ' The day is picked by its text in m_strDateFormat. Its lunch list showing Fish
                ' Pie ties MenuType 1 to lunch.
                m.List2.SelectedItem = Format(New Date(2026, 3, 10), m_strDateFormat)
                Assert.Equal("Fish Pie", String.Join(",", m.lstLunch.Items.Cast(Of Object)()))
            End Sub)
    End Sub

    <Fact>
    Public Sub PlanAMenuForTheFourMealsPrintItAndDeleteIt()
        Dim office = Path.Combine(Path.GetTempPath(), "recipe-menu-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        ' The returned window is not needed here: the call opens the recipe database and the menu
        ' entries.
        OpenRecipes()
        Run(Sub() WindowsApplication1.My.MyProject.Forms.MDIRecipe.MenuToolStripMenuItem1.PerformClick())
        Dim m = Child(Of frmCreateMenu)()
        Run(Sub()
                m.MonthView.SetDate(New Date(2026, 4, 1))
                m.cmdNewMenu.PerformClick()
                ' Each tuple holds a meal's check box, a type and a recipe. The meals are handled
                ' in this order and are expected as MenuType 0 to 3.
                For Each meal In {Tuple.Create(m.chkBreakfast, "Soups", "Leek Soup"), Tuple.Create(m.chkLunch, "Fish", "Fried Cod"), Tuple.Create(m.chkDinner, "Fish", "Fish Pie"), Tuple.Create(m.chkSnacks, "Soups", "Leek Soup")}
                    meal.Item1.Checked = True
                    m.lstCatagory.SelectedItem = meal.Item2
                    ' Setting SelectedItem raises no Click, so ClickOn makes the window load the
                    ' type's recipes before one is picked from them.
                    ClickOn(m.lstCatagory)
                    m.lstRecipe.SelectedItem = meal.Item3
                    ClickOn(m.lstRecipe)
                    m.btnTransferRecipe.PerformClick()
                Next
                m.cmdSavemenu.PerformClick()
            End Sub)
        ' The type|recipe pairs for the menu whose head row has the chosen day, ordered by
        ' MenuType.
        Assert.Equal("0|Leek Soup,1|Fried Cod,2|Fish Pie,3|Leek Soup", Sql("Recipe_English", "SELECT group_concat(MenuType || '|' || MenuRecipe) FROM (SELECT * FROM Menus JOIN MenuHead USING (MenuCounter) WHERE MenuHead.MenuDate LIKE '2026-04-01%' ORDER BY MenuType)"))
        Run(Sub()
                ' Fish Pie is clicked last before printing, so the later transfer shows which
                ' recipe the window keeps after the prints.
                m.lstCatagory.SelectedItem = "Fish"
                ClickOn(m.lstCatagory)
                m.lstRecipe.SelectedItem = "Fish Pie"
                ClickOn(m.lstRecipe)
                m.cmdPrint.PerformClick()
                m.CheckBox1.Checked = True
                m.CheckBox3.Checked = True
                ' CheckBox1 and CheckBox3 print to a preview window. That preview must hold the
                ' ingredients of both Fish recipes on the menu.
                m.cmdStartPrint.PerformClick()
            End Sub)
        Dim shopping = Child(Of frmPrintPreview)()
        Run(Sub()
                Assert.Contains("cod, flour", shopping.txtDocument.Text)
                Assert.Contains("haddock, milk", shopping.txtDocument.Text)
                shopping.btnPrint.PerformClick()
            End Sub)
        ' The preview's print gives one page.
        Assert.Equal(1, PreviewPages)
        ' The recipe clicked before the print is the one transferred, not the last one printed (Leek Soup).
        Run(Sub()
                m.chkLunch.Checked = True
                m.btnTransferRecipe.PerformClick()
                ' Lunch now lists Fried Cod, then the added Fish Pie.
                Assert.Equal({"Fried Cod", "Fish Pie"}, m.lstLunch.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
            End Sub)
        Run(Sub()
                m.cmdPrint.PerformClick()
                m.CheckBox2.Checked = True
                m.CheckBox4.Checked = True
                ' CheckBox2 and CheckBox4 write the menu to a document in the OFFICE_STANDIN_DIR
                ' folder. Single requires exactly one file there.
                m.cmdStartPrint.PerformClick()
            End Sub)
        Idle()
        Assert.Contains("Fried Cod", File.ReadAllText(Directory.GetFiles(office).Single()))
        Run(Sub() m.cmdDeleteMenu.PerformClick())
        ' Deleting the menu removes its recipe rows and its head row.
        Assert.Equal("0|0", Sql("Recipe_English", "SELECT (SELECT count(*) FROM Menus), (SELECT count(*) FROM MenuHead)"))
    End Sub

    <Fact>
    Public Sub StatisticsCountRecipesPerTypeAndPerCountry()
        Dim f = OpenRecipes()
        Run(Sub() f.btnStat.PerformClick())
        Dim s = Child(Of frmRecipeStatistic)()
        ' The statistics are ready once Grid1 has rows.
        Activate(s, Function() s.Grid1.Rows.Count > 0)
        ' Each row's first two cells as name=count, leaving out the grid's empty new row.
        Dim rows = Function(g As DataGridView) Run(Function() String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)))
        ' One Soups recipe and two Fish recipes, then a Sum: row with the total of 3.
        Assert.Equal("Soups=1,Fish=2,Sum:=3", rows(s.Grid1))
        Assert.Equal("England=2,USA=1,Sum:=3", rows(s.Grid2))
        ' A recipe without a country is counted once.
        Sql("Recipe_English", "INSERT INTO Recipe (RecipeTypeCounter, Name) VALUES (2, 'Toast')")
        Run(Sub()
                ' The window is closed and opened again so the counts are read afresh.
                s.Close()
                f.btnStat.PerformClick()
            End Sub)
        s = Child(Of frmRecipeStatistic)()
        Activate(s, Function() s.Grid2.Rows.Count > 0)
        Assert.Equal("=1,England=2,USA=1,Sum:=4", rows(s.Grid2))
    End Sub

    <Fact>
    Public Sub MailARecipeBySmtp()
        ' A GUID in the recipe name lets the lookup by name below match only this run's mails.
        Dim name = "Leek Soup " & Guid.NewGuid().ToString("N")
        Dim picture As New MemoryStream
        Using b As New Drawing.Bitmap(20, 10)
            b.Save(picture, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Dim f = OpenRecipes(Sub()
                                ' UseOutlook is set to 0 before start, so the mail goes out by
                                ' SMTP.
                                Sql("Main", "UPDATE MyRec SET UseOutlook=0")
                                Sql("Recipe_English", "UPDATE Recipe SET Name = '" & name & "' WHERE RecipeCounter = 1")
                                Sql("RecipePictures_English", "INSERT INTO RecipePictures (RecipeCounter, Picture) VALUES (1, X'" & BitConverter.ToString(picture.ToArray()).Replace("-", "") & "')")
                            End Sub)
        Run(Sub()
                f.cboRecipeType_0.SelectedItem = "Soups"
                f.btnEmail.PerformClick()
            End Sub)
        Dim mail = Child(Of frmEmail)()
        Run(Sub()
                mail.txtSendTo.Text = "friend@localhost"
                mail.btnSend.PerformClick()
            End Sub)
        Assert.Contains("Mail Send !", Messages.Last())
        Dim sent = Mails(name).Single()
        Assert.Contains("leeks, potatoes", sent)
        ' The picture stored for RecipeCounter 1 goes with the mail as TempPicture.bmp.
        Assert.Contains("filename=TempPicture.bmp", sent)
        ' Mailed again after the picture is deleted: no attachment.
        Run(Sub()
                f.btnDeletePic.PerformClick()
                f.btnEmail.PerformClick()
                ' Child is asked again for the mail window opened by this second click.
                Child(Of frmEmail)().txtSendTo.Text = "friend@localhost"
                Child(Of frmEmail)().btnSend.PerformClick()
            End Sub)
        ' Two mails are asked for. Exactly one carries an attachment, the one sent while the
        ' picture existed.
        Dim both = Mails(name, 2)
        Assert.Equal(2, both.Length)
        Assert.Single(both, Function(m) m.Contains("filename="))
    End Sub
End Class
