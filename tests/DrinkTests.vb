''' <summary>The drinks screens (frmDrinks and the forms of the Drinks menu).</summary>
Public Class DrinkTests
    ''' <summary>
    ''' Adds two drinks to the one already in the database, Gin and Tonic. That gives three drinks
    ''' across three groups, countries and types, which the statistics test counts.
    ''' </summary>
    Private Shared Sub AddDrinks()
        Sql("Drinks", "INSERT INTO Drinks (DrinkName, DrinkType, DrinkGroup, DrinkCountry, DrinkLanguage, DrinkAuthor, DrinkRecipe, DrinksServes) VALUES " &
            "('Vodka Martini', 'Vodka', 'Cocktails', 'USA', 'English', 'N/A', '6 cl vodka, 1 cl vermouth, an olive', 1), " &
            "('Akevitt Toddy', 'Liqueur', 'Hot Drinks', 'Norway', 'Norwegian', 'N/A', '4 cl akevitt, hot water', 1)")
    End Sub

    ''' <summary>
    ''' Opens the drinks window from the main toolbar and returns it as a child of the main window.
    ''' </summary>
    Private Shared Function OpenDrinks(main As MDIRecipe) As frmDrinks
        Run(Sub() main.DrinksToolStripButton.PerformClick())
        Return Child(Of frmDrinks)()
    End Function

    ''' <summary>
    ''' Creates a fresh folder with a GUID in its name, so runs never share files.
    ''' </summary>
    Private Shared Function NewFolder(name As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "drinks-" & name & "-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ' The text of the files in a folder once one holds the text looked for (the Word stand-in writes when the program is idle; mails arrive a little later).
    Private Shared Function Written(dir As String, looked As String) As String
        Dim text = ""
        For i = 1 To 50
            ' DoEvents runs on the UI thread, so work the program left for idle time gets done
            ' before the files are read.
            Run(Sub() Application.DoEvents())
            ' Only files containing the looked-for text are kept and joined. An empty result after
            ' the last round is returned as is.
            text = String.Join("", Directory.GetFiles(dir).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains(looked)))
            If text <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return text
    End Function

    ' A window opened with Show fills itself in Activated, which Mono raises once the window gets the focus, a little later.
    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        ' Up to 50 tries at 100 ms, about 5 seconds. On timeout it returns silently and the assert
        ' that follows reports the failure.
        For i = 1 To 50
            If Run(Function() condition()) Then Return
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Private Shared Function Names(drinks As frmDrinks) As String
        ' Joins the list's items with commas, read on the UI thread.
        Return Run(Function() String.Join(",", drinks.List1.Items.Cast(Of Object)()))
    End Function

    <Fact>
    Public Sub BrowseByLanguageCountryGroupAndTypeAndSearchByIngredientOrName()
        Dim main = Start(AddressOf AddDrinks)
        Dim drinks = OpenDrinks(main)
        ' The Drinks menu must be visible while the drinks window is open.
        Run(Sub() Assert.True(main.DrinksMenu.Visible))
        Run(Sub()
                drinks.cboLanguage_0.Text = "Norwegian"
                drinks.cmdLanguage.PerformClick()
            End Sub)
        Assert.Equal("Akevitt Toddy", Names(drinks))
        ' An edit to the shown drink is saved before the language filter or a search reloads the list.
        Run(Sub()
                drinks.List1.SelectedIndex = 0
                drinks.Text6.Text = "Serve hot"
                ' The same language filter is run again only to trigger the save of the edit.
                drinks.cmdLanguage.PerformClick()
            End Sub)
        Assert.Equal("Serve hot", Sql("Drinks", "SELECT DrinkNotes FROM Drinks WHERE DrinkName = 'Akevitt Toddy'"))
        Run(Sub()
                ' Setting the language back to ALL keeps the Norwegian filter from narrowing the
                ' country search. The USA drink is English.
                drinks.cboLanguage_0.Text = "ALL"
                drinks.cboCountry_0.Text = "USA"
                drinks.cmdCountry.PerformClick()
            End Sub)
        Assert.Equal("Vodka Martini", Names(drinks))
        Run(Sub()
                drinks.cboGroup_0.Text = "Long Drinks"
                drinks.cmdGroup.PerformClick()
            End Sub)
        ' Only the drink already in the database is in the Long Drinks group.
        Assert.Equal("Gin and Tonic", Names(drinks))
        Run(Sub()
                drinks.cboType_0.Text = "Liqueur"
                drinks.cmdType.PerformClick()
            End Sub)
        Assert.Equal("Akevitt Toddy", Names(drinks))
        Run(Sub()
                drinks.List1.SelectedIndex = 0
                drinks.Text6.Text = "Serve in a mug"
                drinks.cmdSearch.PerformClick()
                drinks.Option1.Checked = True
                drinks.txtSearch.Text = "olive"
                ' Option1 searches ingredients: "olive" is only in the martini's recipe. The note
                ' typed before cmdSearch must already be saved (checked below).
                drinks.btnFindKeyword.PerformClick()
            End Sub)
        Assert.Equal("Vodka Martini", Names(drinks))
        Assert.Equal("Serve in a mug", Sql("Drinks", "SELECT DrinkNotes FROM Drinks WHERE DrinkName = 'Akevitt Toddy'"))
        Run(Sub()
                drinks.cmdSearch.PerformClick()
                ' Option2 searches names, and only the seeded drink's name contains "Tonic".
                drinks.Option2.Checked = True
                drinks.txtSearch.Text = "Tonic"
                drinks.btnFindKeyword.PerformClick()
            End Sub)
        Assert.Equal("Gin and Tonic", Names(drinks))
    End Sub

    <Fact>
    Public Sub AddEditAndDeleteADrinkWithItsPicture()
        ' Gin and Tonic has no number of servings.
        Dim main = Start(Sub() Sql("Drinks", "UPDATE Drinks SET DrinksServes = NULL"))
        Dim drinks = OpenDrinks(main)
        Run(Sub()
                ' The filter values typed before New become the new drink's group, type and
                ' country. Language English and author N/A are expected as defaults.
                drinks.cboGroup_0.Text = "Cocktails"
                drinks.cboType_0.Text = "Rum"
                drinks.cboCountry_0.Text = "USA"
                drinks.cmdNew.PerformClick()
                ' The name is typed in lower case but expected as Mojito, both in the list and in
                ' the database.
                drinks.Text1.Text = "mojito"
                drinks.Text2.Focus()
                drinks.Text2.Text = "5 cl white rum, mint"
                ' Selecting another row is what stores the new drink.
                drinks.List1.SelectedIndex = 0
            End Sub)
        Assert.Equal("Gin and Tonic,Mojito", Names(drinks))
        Assert.Equal("English|USA|Cocktails|Rum|N/A|5 cl white rum, mint", Sql("Drinks", "SELECT DrinkLanguage, DrinkCountry, DrinkGroup, DrinkType, DrinkAuthor, DrinkRecipe FROM Drinks WHERE DrinkName = 'Mojito'"))
        ' The picture: from a file, copied, pasted, shown at full size, deleted. Mono's clipboard gives no image back (GetImage is Nothing): the paste says so and the picture stays.
        Dim file = Path.Combine(Path.GetTempPath(), "drink-picture.bmp")
        ' A blank 20 × 10 bitmap is written to a file, and FileToOpen is set to that path before
        ' cmdNewPic asks for a picture.
        Using b As New Drawing.Bitmap(20, 10)
            b.Save(file, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        FileToOpen = file
        Run(Sub()
                drinks.List1.SelectedIndex = 1
                drinks.cmdNewPic.PerformClick()
            End Sub)
        ' BitConverter gives "AA-BB" style upper-case hex. With hyphens removed it must equal
        ' SQLite's hex() of the stored picture, so the file is stored byte for byte.
        Assert.Equal(BitConverter.ToString(IO.File.ReadAllBytes(file)).Replace("-", ""), Sql("Drinks", "SELECT hex(DrinkPicture) FROM Drinks WHERE DrinkName = 'Mojito'"))
        Run(Sub()
                ' Clearing first makes ContainsImage prove that cmdCopyPic itself put an image
                ' there.
                Clipboard.Clear()
                drinks.cmdCopyPic.PerformClick()
                Assert.True(Clipboard.ContainsImage())
                drinks.btnPaste.PerformClick()
                drinks.cmdDrinksPicShowScreen.PerformClick()
            End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("The Clipbord does not contain any valid image!"))
        ' Showing full size writes Picture.bmp into Folder, and it must be identical to the
        ' original file.
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(Folder, "Picture.bmp")))
        Run(Sub() drinks.cmdDeletePic.PerformClick())
        ' After the picture is deleted, length() is expected to come back as empty text.
        Assert.Equal("", Sql("Drinks", "SELECT length(DrinkPicture) FROM Drinks WHERE DrinkName = 'Mojito'"))
        Run(Sub() drinks.cmdDelete.PerformClick())
        Assert.Equal("0", Sql("Drinks", "SELECT count(*) FROM Drinks WHERE DrinkName = 'Mojito'"))
        Assert.Equal("Gin and Tonic", Names(drinks))
        ' Shown and left again, Gin and Tonic keeps the fields after its servings.
        Assert.Equal("Fill a glass with ice, pour in the gin, top up with tonic water and add the lemon.|N/A|Gin|Long Drinks|England|English", Sql("Drinks", "SELECT DrinkInstruction, DrinkAuthor, DrinkType, DrinkGroup, DrinkCountry, DrinkLanguage FROM Drinks WHERE DrinkName = 'Gin and Tonic'"))
    End Sub

    <Fact>
    Public Sub MailADrinkBySmtp()
        Dim name = "Mailed Sour " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim colour = NewColour()
        Dim main = Start(Sub()
                             ' UseOutlook 0 sends the mail over SMTP.
                             Sql("Main", "UPDATE MyRec SET UseOutlook = 0")
                             ' No drinks are added, so this update without WHERE renames the
                             ' seeded drink and gives it a one-colour picture.
                             Sql("Drinks", "UPDATE Drinks SET DrinkName = '" & name & "', DrinkPicture = X'" & ColourHex(colour) & "'")
                         End Sub)
        Dim drinks = OpenDrinks(main)
        Run(Sub() drinks.cmdMail.PerformClick())
        Run(Sub()
                ' The mail form is taken from its My.Forms default instance, the one cmdMail
                ' shows.
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                mail.txtSendTo.Text = "friend@localhost"
                mail.btnSend.PerformClick()
            End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Mail Send !"))
        Dim text = Mails(name).Single()
        Assert.Contains("friend@localhost", text)
        ' The seeded drink's recipe text must appear in the body.
        Assert.Contains("4 cl gin", text)
        ' The drink's picture is attached.
        Assert.Contains("filename=TempPicture.bmp", text)
        ' Starts at the attachment's filename and cuts at the next line starting "--", the MIME
        ' boundary. After the first blank line comes the base64 body, so index 1 of the split on
        ' vbLf & vbLf is that body.
        Dim attached = text.Substring(text.IndexOf("filename=TempPicture.bmp")).Split({vbLf & "--"}, StringSplitOptions.None)(0).Split({vbLf & vbLf}, StringSplitOptions.None)(1)
        ' The decoded attachment must have the drink's picture colour.
        Assert.Equal(colour.ToArgb(), ColourOf(Convert.FromBase64String(attached)))
    End Sub

    <Fact>
    Public Sub PrintAllOneTypeOneGroupAndTheShownDrinkToPreviewWordAndHtml()
        Dim office = NewFolder("office")
        ' Written documents go to this folder, which Written later polls.
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        ' Each drink has a picture of its own colour.
        Dim colours = {NewColour(), NewColour(), NewColour()}
        Dim main = Start(Sub()
                             AddDrinks()
                             ' The slash in the name is used at the end, where it cannot form a
                             ' file name.
                             Sql("Drinks", "INSERT INTO Drinks (DrinkName, DrinkType, DrinkGroup, DrinkLanguage) VALUES ('Zombie/Rum', 'Rum', 'Cocktails', 'English')")
                             ' The CASE gives the seeded drink colours(0), the Norwegian drink
                             ' colours(1) and every other drink colours(2).
                             Sql("Drinks", "UPDATE Drinks SET DrinkPicture = CASE DrinkName WHEN 'Gin and Tonic' THEN X'" & ColourHex(colours(0)) & "' WHEN 'Akevitt Toddy' THEN X'" & ColourHex(colours(1)) & "' ELSE X'" & ColourHex(colours(2)) & "' END")
                         End Sub)
        Dim drinks = OpenDrinks(main)
        Run(Sub() drinks.cmdPrint.PerformClick())
        Dim print = Child(Of frmPrintDrinks)()
        ' The print window fills itself after it is shown, so the type list is waited for.
        WaitFor(Function() print.cboType.Items.Count > 0)
        ' All drinks to the printer (100 more drinks fill more than one page): the preview shows the pages, then its print button prints them again.
        Sql("Drinks", "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 100) INSERT INTO Drinks (DrinkName, DrinkLanguage) SELECT 'Shot ' || i, 'Danish' FROM n")
        Run(Sub()
                print.Option0.Checked = True
                print.Option2_0.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        Assert.True(Previews.Single() > 1)
        ' The preview's print button must print the same page count as the preview showed.
        Assert.Equal(Previews, Reprints)
        ' One type to an HTML file.
        Run(Sub()
                print.Option1.Checked = True
                print.cboType.Text = "Vodka"
                print.Option2_2.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        ' HTML for a type goes into a fixed file name in Folder, not one named after a drink.
        Dim html = File.ReadAllText(Path.Combine(Folder, "TheGoodLife_Drinks_Recipes.html"))
        Assert.Contains("<title>Recipe: Vodka Martini</title>", html)
        Assert.DoesNotContain("Gin and Tonic", html)
        ' One group to Word.
        Run(Sub()
                ' Option2 with Hot Drinks selects the Norwegian drink's group, and Option2_1 sends
                ' it to a document.
                print.Option2.Checked = True
                print.cboGroup.Text = "Hot Drinks"
                print.Option2_1.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        Dim word = Written(office, "Akevitt Toddy")
        Assert.Contains("Akevitt Toddy", word)
        Assert.DoesNotContain("Vodka Martini", word)
        ' TempPicture.bmp in Folder is rewritten with the printed drink's picture, here
        ' colours(1).
        Assert.Equal(colours(1).ToArgb(), ColourOf(File.ReadAllBytes(Path.Combine(Folder, "TempPicture.bmp"))))
        ' The shown drink to its own HTML file.
        Run(Sub()
                print.Option3.Checked = True
                print.Option2_2.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        ' The shown drink, the seeded one, goes to a file named after the drink.
        Assert.Contains("4 cl gin", File.ReadAllText(Path.Combine(Folder, "Gin and Tonic.html")))
        ' The shown drink with its picture to the printer: the preview has its page.
        Dim boxes = Messages.Count
        Run(Sub()
                print.Option2_0.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        Assert.Equal(1, PreviewPages)
        Assert.Equal(boxes, Messages.Count)
        ' The shown drink's picture is colours(0), written to TempPicture.bmp for the printed
        ' page.
        Assert.Equal(colours(0).ToArgb(), ColourOf(File.ReadAllBytes(Path.Combine(Folder, "TempPicture.bmp"))))
        ' Another drink shown, to Word with its own picture.
        Run(Sub()
                ' Index 1 is the martini, which took colours(2) through the CASE's ELSE branch.
                drinks.List1.SelectedIndex = 1
                drinks.cmdPrint.PerformClick()
                print.Option2_1.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        ' The document must carry a picture marker for this drink.
        Assert.Contains("[picture: ", Written(office, "Vodka Martini"))
        Assert.Equal(colours(2).ToArgb(), ColourOf(File.ReadAllBytes(Path.Combine(Folder, "TempPicture.bmp"))))
        ' A drink whose name cannot be a file name, to HTML: the error is shown, not "Printing complete".
        Run(Sub()
                drinks.List1.SelectedItem = "Zombie/Rum"
                drinks.cmdPrint.PerformClick()
                print.Option3.Checked = True
                print.Option2_2.Checked = True
                print.btnPrint.PerformClick()
            End Sub)
        ' The slash turns the file name into a path into a folder that does not exist. The last
        ' message must name the file and must not report success.
        Assert.Contains("Zombie/Rum.html", Messages.Last())
        Assert.DoesNotContain("Printing complete", Messages.Last())
    End Sub

    Private Shared Function Rows(grid As DataGridView) As String
        ' The placeholder new row is skipped. Each row is rendered as column 0, "=", column 1.
        Return Run(Function() String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)))
    End Function

    <Fact>
    Public Sub StatisticsCountTheDrinksByGroupCountryAndLanguage()
        Dim main = Start(AddressOf AddDrinks)
        Dim drinks = OpenDrinks(main)
        Run(Sub() drinks.cmdStat.PerformClick())
        Dim statistic = Child(Of frmDrinksStatistic)()
        ' The third grid having columns is taken as the sign that all three statistics are filled
        ' in.
        WaitFor(Function() statistic.Grid3.Columns.Count > 0)
        ' Each group holds one of the three drinks, and the Sum: row adds them to 3.
        Assert.Equal("Cocktails=1,Hot Drinks=1,Long Drinks=1,Sum:=3", Rows(statistic.Grid1))
        Assert.Equal("England=1,Norway=1,USA=1,Sum:=3", Rows(statistic.Grid2))
        Assert.Equal("English=2,Norwegian=1,Sum:=3", Rows(statistic.Grid3))
    End Sub

    Private Shared Function Items(list As ListBox) As String
        ' Joins the list's items with commas, read on the UI thread.
        Return Run(Function() String.Join(",", list.Items.Cast(Of Object)()))
    End Function

    <Fact>
    Public Sub AddEditAndDeleteDrinkGroupsAndTypes()
        Dim main = Start()
        ' The drinks window is opened only so its menu items are available. Its return value is
        ' not needed.
        OpenDrinks(main)
        Run(Sub() main.DrinkGroupToolStripMenuItem.PerformClick())
        Dim groups = Child(Of frmDrinkGroup)()
        Run(Sub()
                groups.btnNew.PerformClick()
                groups.Text1.Text = "Tiki"
                groups.Text2.Focus()
                groups.Text2.Text = "Tiki drinks"
                groups.Text3.Text = "Rum and fruit"
                ' Selecting a list row is what stores the new group.
                groups.List1.SelectedIndex = 0
            End Sub)
        Assert.Equal("Tiki|Tiki drinks|Rum and fruit", Sql("Drinks", "SELECT DrinkGroup, DrinkGroupYourText, DrinkGroupDescription FROM DrinkGroup WHERE DrinkGroup = 'Tiki'"))
        Run(Sub()
                groups.List1.SelectedItem = "Shots"
                groups.btnDelete.PerformClick()
            End Sub)
        ' The expected list is alphabetical, without Shots and with Tiki last.
        Assert.Equal("Cocktails,Hot Drinks,Long Drinks,Non-alcoholic,Punches,Tiki", Items(groups.List1))
        Assert.Equal("0", Sql("Drinks", "SELECT count(*) FROM DrinkGroup WHERE DrinkGroup = 'Shots'"))

        Run(Sub() main.DrinkTypeToolStripMenuItem.PerformClick())
        Dim types = Child(Of frmDrinkType)()
        ' The type window fills its list after showing, so the test waits for items.
        WaitFor(Function() types.List1.Items.Count > 0)
        Run(Sub()
                types.btnNew.PerformClick()
                types.Text1.Text = "Mezcal"
                types.Text2.Text = "smoky"
                types.List1.SelectedItem = "Juice"
                types.btnDelete.PerformClick()
            End Sub)
        ' Nine types are seeded, Juice among them, so the new type's TypeID is above 9.
        Assert.Equal("Mezcal|smoky", Sql("Drinks", "SELECT DrinkType, DrinkTypeComment FROM DrinkType WHERE TypeID > 9"))
        ' The list keeps TypeID order rather than alphabetical: Juice is gone and Mezcal comes
        ' last.
        Assert.Equal("Gin,Vodka,Rum,Whisky,Brandy,Tequila,Liqueur,Wine,Mezcal", Items(types.List1))
    End Sub

    <Fact>
    Public Sub DrinkTipsAndTheirCategoriesWithPrintAndMail()
        Dim office = NewFolder("office")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        ' Eight hex characters of a GUID make the tip's name unique for Written and Mails.
        Dim name = "Chill the glass " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' UseOutlook 0 sends the tip's mail over SMTP.
        Dim main = Start(Sub() Sql("Main", "UPDATE MyRec SET UseOutlook = 0"))
        OpenDrinks(main)
        Run(Sub() main.DrinkTipsToolStripMenuItem.PerformClick())
        Dim tips = Child(Of frmDrinksTips)()
        ' Captions from the table frmDrinkTips, help from frmDrinksTips.
        Run(Sub()
                Assert.Equal("Tip Name:", tips.Label3.Text)
                tips.cmdHelp.PerformClick()
            End Sub)
        ' The help text arrives after the help form shows, so the test waits until it is
        ' non-empty.
        WaitFor(Function() WindowsApplication1.My.MyProject.Forms.frmHelp.Text1.Text <> "")
        Assert.Contains("Read the drink tips", Run(Function() WindowsApplication1.My.MyProject.Forms.frmHelp.Text1.Text))
        ' A new category.
        Run(Sub()
                tips.TabControl1.SelectedTab = tips.TabPage2
                tips.cboLanguage2.Text = "English"
                tips.cmdNewCategory.PerformClick()
                tips.txtCategory.Text = "Garnish"
                ' Moving focus to the list is what stores the new category.
                tips.List2.Focus()
            End Sub)
        ' Three categories are seeded, so the new one's CategoryNo is above 3.
        Assert.Equal("English|Garnish", Sql("Drinks", "SELECT Language, CategoryText FROM DrinksTipsCategory WHERE CategoryNo > 3"))
        ' A new tip in the category Glasses.
        Run(Sub()
                tips.TabControl1.SelectedTab = tips.TabPage1
                tips.cboCategory0.Text = "Glasses"
                tips.cmdNew.PerformClick()
                tips.txtName.Text = name
                tips.txtDescription.Focus()
                tips.txtDescription.Text = "Put it in the freezer."
                ' Switching category stores the new tip. It is expected as category 2, Glasses,
                ' with source N/A.
                tips.cboCategory0.Text = "General"
            End Sub)
        Assert.Equal("English|2|Glasses|N/A|Put it in the freezer.", Sql("Drinks", "SELECT Language, CategoryNo, CategoryText, TipSource, TipsText FROM DrinkTips WHERE TipsName = '" & name & "'"))
        ' Print (Word) and mail it.
        Run(Sub()
                ' Glasses is selected again so the new tip is the shown one for printing and
                ' mailing.
                tips.cboCategory0.Text = "Glasses"
                tips.cmdPrint.PerformClick()
            End Sub)
        Assert.Contains("Put it in the freezer.", Written(office, name))
        Run(Sub() tips.cmdMail.PerformClick())
        Run(Sub()
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                mail.txtSendTo.Text = "friend@localhost"
                mail.btnSend.PerformClick()
            End Sub)
        Assert.Contains("Put it in the freezer.", Mails(name).Single())
        ' Delete the tip, then the category.
        Run(Sub() tips.cmdDelete.PerformClick())
        ' No tips are seeded, so deleting the one tip leaves the table empty.
        Assert.Equal("0", Sql("Drinks", "SELECT count(*) FROM DrinkTips"))
        Run(Sub()
                tips.TabControl1.SelectedTab = tips.TabPage2
                tips.List2.SelectedItem = "Garnish"
                tips.cmdDeleteCat.PerformClick()
            End Sub)
        Assert.Equal("0", Sql("Drinks", "SELECT count(*) FROM DrinksTipsCategory WHERE CategoryText = 'Garnish'"))
        ' With the last category deleted, the window stays with empty lists, and Delete once more
        ' deletes nothing.
        Run(Sub()
                ' Three seeded categories remain, so the fourth click finds an empty list.
                For i = 1 To 4
                    tips.cmdDeleteCat.PerformClick()
                Next
                Assert.Empty(tips.List2.Items)
            End Sub)
        Assert.Equal("0", Sql("Drinks", "SELECT count(*) FROM DrinksTipsCategory"))
    End Sub

    <Fact>
    Public Sub ImportADrinkFromAnHtmlFileOnceOnly()
        Dim page = Path.Combine(NewFolder("html"), "caipirinha.html")
        ' A minimal page whose heading and paragraph match the values typed into the fields below.
        File.WriteAllText(page, "<html><body><h1>Caipirinha</h1><p>5 cl cachaca, 1 lime, 2 tsp sugar</p></body></html>")
        Dim picture = Path.Combine(Path.GetTempPath(), "drink-import.bmp")
        Using b As New Drawing.Bitmap(12, 8)
            b.Save(picture, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        ' FileToOpen answers the program's request for a picture file during the import.
        FileToOpen = picture
        Dim main = Start()
        OpenDrinks(main)
        Run(Sub() main.ImportHTMLFileToolStripMenuItem.PerformClick())
        Dim import = Child(Of frmImportHTMLDrinks)()
        ' The import window fills its lists after showing, so the test waits for types.
        WaitFor(Function() import.cboType.Items.Count > 0)
        ' The page is shown; the user copies its text into the fields and picks a picture.
        Run(Sub()
                import.htmlPath.Text = page
                import.cmdConnect.PerformClick()
                import.cboLanguage.Text = "English"
                import.cboCountry.Text = "Germany"
                import.cboGroup.Text = "Cocktails"
                import.cboType.Text = "Rum"
                import.txtName.Text = "Caipirinha"
                import.txtIngredients.Text = "5 cl cachaca, 1 lime, 2 tsp sugar"
                import.txtInstruction.Text = "Muddle the lime with the sugar, add ice and cachaca."
                import.txtServes.Text = "1"
                ' The picture is taken here, and its byte length is checked in the assert below.
                import.cmdImport.PerformClick()
                import.cmdSave.PerformClick()
            End Sub)
        ' The entry date is expected in dd.MM.yyyy form for today, and the stored picture's length
        ' must equal the file's size.
        Assert.Equal("English|Germany|Cocktails|Rum|N/A|5 cl cachaca, 1 lime, 2 tsp sugar|1|" & Format(Now, "dd.MM.yyyy") & "|" & New FileInfo(picture).Length,
                     Sql("Drinks", "SELECT DrinkLanguage, DrinkCountry, DrinkGroup, DrinkType, DrinkAuthor, DrinkRecipe, DrinksServes, DrinkDateInDatabase, length(DrinkPicture) FROM Drinks WHERE DrinkName = 'Caipirinha'"))
        ' Saving clears the fields.
        Assert.Equal("", Run(Function() import.txtName.Text))
        ' The same name from the same country again is not saved twice.
        Run(Sub()
                import.txtName.Text = "Caipirinha"
                ' Country is still Germany, so the same name and country must not produce a second
                ' row.
                import.cmdSave.PerformClick()
            End Sub)
        Assert.Equal("1", Sql("Drinks", "SELECT count(*) FROM Drinks WHERE DrinkName = 'Caipirinha'"))
    End Sub

    <Fact>
    Public Sub ImportADrinkFromAMailInTheInbox()
        Dim outlook = NewFolder("outlook")
        ' The program reads mail folders from the folder named by this variable, with an Inbox
        ' folder inside it.
        Environment.SetEnvironmentVariable("OUTLOOK_STANDIN_DIR", outlook)
        Directory.CreateDirectory(Path.Combine(outlook, "Inbox"))
        ' Each mail is a text file of header lines ended by CRLF, then a blank line, then the
        ' body.
        File.WriteAllText(Path.Combine(outlook, "Inbox", "1.txt"), "Subject: Sangria" & vbCrLf & "From: Ana" & vbCrLf & "Date: 2026-12-01 10:00" & vbCrLf & vbCrLf & "Red wine, orange, brandy")
        Dim main = Start()
        OpenDrinks(main)
        Run(Sub() main.ImportToolStripMenuItem.PerformClick())
        Dim import = Child(Of frmInsertMailDrinks)()
        ' The mail list fills after the window shows, so the test waits.
        WaitFor(Function() import.List1.Items.Count > 0)
        ' List1_2 is expected to show the mail's subject.
        Assert.Equal("Sangria", Items(import.List1_2))
        Run(Sub()
                import.List1.SelectedIndex = 0
                Assert.Equal("Red wine, orange, brandy", import.txtBody.Text)
                import.cboLanguage.Text = "English"
                import.cboCountry.Text = "USA"
                import.cboGroup.Text = "Punches"
                import.cboType.Text = "Wine"
                import.txtName.Text = "Sangria"
                ' The ingredients are copied from the mail body, as a user would do.
                import.txtIngredients.Text = import.txtBody.Text
                import.txtServes.Text = "6"
                import.btnInsert.PerformClick()
            End Sub)
        Assert.Equal("English|USA|Punches|Wine|N/A|Red wine, orange, brandy|6", Sql("Drinks", "SELECT DrinkLanguage, DrinkCountry, DrinkGroup, DrinkType, DrinkAuthor, DrinkRecipe, DrinksServes FROM Drinks WHERE DrinkName = 'Sangria'"))
    End Sub

    <Fact>
    Public Sub TransferDrinksByLanguageGroupAndOneDrinkFromAnotherDrinksDatabase()
        ' The second database lives in Folder beside the main one and is deleted in Finally.
        Dim bar = Path.Combine(Folder, "Drinks_Bar.accdb")
        Dim colour = NewColour()
        Try
            Dim main = Start(Sub()
                                 ' The groups' own-language text differs from the group stored with each drink.
                                 Sql("Drinks", "UPDATE DrinkGroup SET DrinkGroupYourText = 'Bowlen' WHERE DrinkGroup = 'Punches'")
                                 ' Copying the drinks database gives the second one the same
                                 ' tables. Its drinks are then replaced with four test drinks.
                                 File.Copy(Path.Combine(Folder, "Drinks.accdb"), bar, True)
                                 Sql("Drinks_Bar", "DELETE FROM Drinks; INSERT INTO Drinks (DrinkName, DrinkLanguage, DrinkCountry, DrinkGroup, DrinkType, DrinkRecipe) VALUES " &
                                     "('Bar Flip', 'Swedish', 'Sweden', 'Cocktails', 'Brandy', 'egg, brandy'), ('Bar Punch', 'Danish', 'Denmark', 'Punches', 'Rum', 'rum, tea'), " &
                                     "('Bar Bowle', 'Danish', 'Denmark', 'Punches', 'Wine', 'wine, fruit'), ('Bar Sour', 'Danish', 'Denmark', 'Shots', 'Whisky', 'whisky, lemon'); " &
                                     "UPDATE Drinks SET DrinkPicture = X'" & ColourHex(colour) & "' WHERE DrinkName = 'Bar Flip'")
                             End Sub)
            OpenDrinks(main)
            Run(Sub() main.TransferDrinksToolStripMenuItem.PerformClick())
            Dim transfer = Child(Of frmTransferDrinks)()
            WaitFor(Function() transfer.cboDatabase0.Items.Count > 0)
            ' Sorted before comparing, so the combo's order does not matter.
            Assert.Equal("Drinks.accdb,Drinks_Bar.accdb", Run(Function() String.Join(",", transfer.cboDatabase0.Items.Cast(Of String)().OrderBy(Function(n) n))))
            Run(Sub()
                    transfer.cboDatabase0.SelectedItem = "Drinks_Bar.accdb"
                    transfer.cboDatabase1.SelectedItem = "Drinks.accdb"
                    transfer.cboLanguage0.SelectedItem = "Swedish"
                End Sub)
            ' The user opens the drink groups and closes them again: back in the transfer window, the choices stay.
            Run(Sub() main.DrinkGroupToolStripMenuItem.PerformClick())
            Dim groups = Child(Of frmDrinkGroup)()
            ' Waiting until the group window is really active makes the test follow the user's
            ' switch. The wait on the transfer window then proves focus came back before the
            ' choices are read.
            WaitFor(Function() Form.ActiveForm Is groups)
            Run(Sub() groups.Close())
            WaitFor(Function() Form.ActiveForm Is transfer)
            Assert.Equal("Drinks_Bar.accdb|Drinks.accdb|Swedish", Run(Function() transfer.cboDatabase0.SelectedItem & "|" & transfer.cboDatabase1.SelectedItem & "|" & transfer.cboLanguage0.SelectedItem))
            Run(Sub()
                    ' Transfers by the chosen language, Swedish, which holds only Bar Flip.
                    transfer.btnStart1.PerformClick()
                    transfer.cboGroup0.SelectedItem = "Punches"
                    ' Both Punches drinks are expected to move, matched on the group stored with
                    ' each drink and not on the changed Bowlen text.
                    transfer.btnStart5.PerformClick()
                    transfer.cboDrinks0.SelectedItem = "Bar Sour"
                    ' A single drink, Bar Sour, moves on its own.
                    transfer.btnStart4.PerformClick()
                End Sub)
            ' The target held only the seeded drink, so it must now hold exactly that one plus the
            ' four transferred, sorted by name.
            Assert.Equal("Bar Bowle|Punches,Bar Flip|Cocktails,Bar Punch|Punches,Bar Sour|Shots,Gin and Tonic|Long Drinks", Sql("Drinks", "SELECT DrinkName, DrinkGroup FROM Drinks ORDER BY DrinkName").Replace(vbLf, ","))
            Assert.Equal("Swedish|Sweden|Brandy|egg, brandy", Sql("Drinks", "SELECT DrinkLanguage, DrinkCountry, DrinkType, DrinkRecipe FROM Drinks WHERE DrinkName = 'Bar Flip'"))
            ' The picture must be carried over with the drink, compared here from the stored hex
            ' text.
            Assert.Equal(colour.ToArgb(), ColourOf(Sql("Drinks", "SELECT hex(DrinkPicture) FROM Drinks WHERE DrinkName = 'Bar Flip'")))
        Finally
            ' The transfer window is closed before the file is deleted, so no open window is left
            ' on the removed database.
            Run(Sub() Application.OpenForms.OfType(Of frmTransferDrinks)().ToList().ForEach(Sub(f) f.Close()))
            File.Delete(bar)
        End Try
    End Sub
End Class
