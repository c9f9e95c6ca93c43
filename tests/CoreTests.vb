''' <summary>Main window jobs: Internet links, help, user record, purchase, mail to supplier, the new File forms.</summary>
Public Class CoreTests
    ''' <summary>
    ''' Seeds three links in group 1, Food Recipes. The first two are of type 1, Recipes, and differ
    ''' in language and country. The third is type 2, Cooking Tips, so any Recipes filter leaves it
    ''' out. Only the first link is a favourite and has an in-database date; the other two carry
    ''' NULL there.
    ''' </summary>
    Private Shared Sub AddLinks()
        Sql("Main", "INSERT INTO InternetLinks (LinkGroupID, LinkTypeID, LinkGroupName, LinkTypeName, LinkLanguage, LinkCountry, LinkName, LinkHyper, LinkFavourite, LinkInDatabase) VALUES " &
            "(1, 1, 'Food Recipes', 'Recipes', 'English', 'England', 'BBC Food', 'http://food.example/bbc', 1, '2026-01-15'), " &
            "(1, 1, 'Food Recipes', 'Recipes', 'Norwegian', 'Norway', 'Matprat', 'http://food.example/matprat', 0, NULL), " &
            "(1, 2, 'Food Recipes', 'Cooking Tips', 'English', 'USA', 'Tips Site', 'http://food.example/tips', 0, NULL)")
    End Sub

    ''' <summary>
    ''' Joins every text that OfficeTexts gives for the folder with line feeds, so one
    ''' Assert.Contains can search all written documents at once.
    ''' </summary>
    Private Shared Function Documents(folder As String) As String
        Return String.Join(vbLf, OfficeTexts(folder))
    End Function

    ''' <summary>
    ''' Each call yields a new folder name under the temp path, made unique by a GUID in "N" form
    ''' (32 hex digits, no hyphens). It does not create the folder.
    ''' </summary>
    Private Shared Function OfficeDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "CoreTests-office-" & Guid.NewGuid().ToString("N"))
        ' The name reaches the program only through this process-wide variable, so it must be set
        ' before the program writes any document.
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", d)
        Return d
    End Function

    <Fact>
    Public Sub InternetLinksAreFoundByGroupTypeLanguageCountryAndFavourite()
        Dim main = Start(AddressOf AddLinks)
        Run(Sub() main.InternetToolStripButton.PerformClick())
        Dim links = Shown(Of frmInternetLinks)()
        ' A lambda, so each call reads the list afresh on the UI thread through Run and joins the
        ' items with commas.
        Dim names = Function() Run(Function() String.Join(",", links.List1.Items.Cast(Of Object)()))
        Run(Sub()
                ' Group index 0 with type Recipes lists both Recipes links, and the type-2 link
                ' stays out.
                links.cboGroup_0.SelectedIndex = 0
                links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Recipes")
            End Sub)
        Assert.Equal("BBC Food,Matprat", names())
        Run(Sub()
                ' Setting only the language text changes nothing until btnSearch_0 runs the
                ' search, which leaves the single English Recipes link.
                links.cboLanguage_0.Text = "English"
                links.btnSearch_0.PerformClick()
            End Sub)
        Assert.Equal("BBC Food", names())
        Run(Sub()
                ' The expected result is the Norwegian link. If btnSearch_1 also applied the
                ' English language still typed above, no row would match, so this search goes by
                ' country alone.
                links.cboCountry_0.Text = "Norway"
                links.btnSearch_1.PerformClick()
            End Sub)
        Assert.Equal("Matprat", names())
        ' Only the first seeded link has LinkFavourite = 1, so it is the one name expected.
        Run(Sub() links.btnFavourites.PerformClick())
        Assert.Equal("BBC Food", names())
        ' Another group's type without links is picked with the mouse (the combo's click, then the
        ' choice); a link added there is shown and edited under its own ID.
        Run(Sub()
                links.cboGroup_0.SelectedIndex = links.cboGroup_0.Items.IndexOf("Wines")
                ' OnClick is protected, which is why it is reached by reflection with NonPublic
                ' and Instance flags. ComboBox offers no PerformClick.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(links.cboType_0, {EventArgs.Empty})
                links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Wineyards")
                links.btnNew.PerformClick()
                links.Text1_0.Text = "Wine Club"
                ' Focus leaves the name box before the note is typed, the way a user moves between
                ' the fields.
                links.Text1_2.Focus()
                links.Text1_2.Text = "Monthly"
            End Sub)
        ' The new link and its note are expected in the database only after the window closes. The
        ' query finds it by its note and expects its name.
        Run(Sub() links.Close())
        Assert.Equal("Wine Club|Monthly", Sql("Main", "SELECT LinkName, LinkNote FROM InternetLinks WHERE LinkNote = 'Monthly'"))
        ' The same with the keys, which raise no click: the group's types are listed afresh.
        Run(Sub() main.InternetToolStripButton.PerformClick())
        links = Shown(Of frmInternetLinks)()
        Run(Sub()
                links.cboGroup_0.SelectedIndex = 0
                links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Recipes")
                ' Only SelectedIndex changes here, with no Click. If the type list were not
                ' refilled for Drinks, IndexOf on the next line would return -1 and clear the
                ' selection.
                links.cboGroup_0.SelectedIndex = links.cboGroup_0.Items.IndexOf("Drinks")
                links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Drink Recipes")
                links.btnNew.PerformClick()
                links.Text1_0.Text = "Cocktail Club"
                links.Text1_2.Focus()
                links.Text1_2.Text = "Weekly"
            End Sub)
        Run(Sub() links.Close())
        Assert.Equal("Cocktail Club|Weekly", Sql("Main", "SELECT LinkName, LinkNote FROM InternetLinks WHERE LinkNote = 'Weekly'"))
        ' The whole sequence must run without adding anything to Messages.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub InternetLinksAreAddedEditedOpenedAndDeleted()
        ' The same file path is used in two tests and is handed both to Opener and to the link's
        ' hyperlink field.
        Dim site = Path.Combine(Path.GetTempPath(), "CoreTests-site.html")
        Opener(site)
        Dim main = Start(AddressOf AddLinks)
        Run(Sub() main.InternetToolStripButton.PerformClick())
        Dim links = Shown(Of frmInternetLinks)()
        Run(Sub()
                links.cboGroup_0.SelectedIndex = 0
                links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Recipes")
                ' The new link takes the group and type chosen above. The checkbox makes it a
                ' favourite, which the assert below expects as LinkFavourite 1.
                links.btnNew.PerformClick()
                links.Text1_0.Text = "Ask Chef"
                links.Text1_1.Focus()
                links.Text1_1.Text = "http://food.example/chef"
                links.Check1.Checked = True
                ' Moving to another row comes right after the new link is typed. The later query
                ' expects the new link stored in full, so the change of selection must not lose
                ' it.
                links.List1.SelectedIndex = links.List1.Items.IndexOf("Matprat")
                ' The deleted row is the Norwegian link, checked by the zero count at the end.
                links.btnDelete.PerformClick()
                links.List1.SelectedIndex = links.List1.Items.IndexOf("BBC Food")
                links.Text1_2.Text = "Good soups"
                links.Text1_1.Text = site
                ' btnConnect opens whatever Text1_1 holds at that moment, here the temp file path
                ' just typed over the first link's address.
                links.btnConnect.PerformClick()
            End Sub)
        Assert.Equal(site, Opened())
        Run(Sub() links.Close())
        ' Group, type and their names come from the filter. English is expected as the language
        ' although none was picked, and the URL and favourite flag come from the fields.
        Assert.Equal("1|1|Food Recipes|Recipes|English|http://food.example/chef|1", Sql("Main", "SELECT LinkGroupID, LinkTypeID, LinkGroupName, LinkTypeName, LinkLanguage, LinkHyper, LinkFavourite FROM InternetLinks WHERE LinkName = 'Ask Chef'"))
        ' The first link keeps the note and the new address typed before connecting. LinkLastUsed
        ' IS NOT NULL yields 1 once opening has stamped it.
        Assert.Equal("Good soups|" & site & "|1", Sql("Main", "SELECT LinkNote, LinkHyper, LinkLastUsed IS NOT NULL FROM InternetLinks WHERE LinkName = 'BBC Food'"))
        Assert.Equal("0", Sql("Main", "SELECT COUNT(*) FROM InternetLinks WHERE LinkName = 'Matprat'"))
    End Sub

    <Fact>
    Public Sub WithTheOwnBrowserSetALinkOpensInTheProgramsBrowser()
        Dim main = Start(Sub()
                             AddLinks()
                             ' This flag sends btnOpenWeb to the program's own frmWeb child
                             ' instead of the outside opener.
                             Sql("Main", "UPDATE MyRec SET ShowWebInOwnBrowser = 1")
                         End Sub)
        Run(Sub() main.InternetToolStripButton.PerformClick())
        Dim links = Shown(Of frmInternetLinks)()
        Run(Sub()
                links.cboGroup_0.SelectedIndex = 0
                links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Recipes")
                links.List1.SelectedIndex = links.List1.Items.IndexOf("BBC Food")
                links.btnOpenWeb.PerformClick()
                Dim web = Child(Of frmWeb)()
                ' The URL must be both the combo's current text and one of its items.
                Assert.Equal("http://food.example/bbc", web.cboURL.Text)
                Assert.Contains("http://food.example/bbc", web.cboURL.Items.Cast(Of String)())
                ' The link stays the current row: a note typed after opening it is kept.
                links.Text1_2.Text = "Good soups"
                ' Changing selection after the note is typed is what the assert below relies on to
                ' save the note on the row that was opened.
                links.List1.SelectedIndex = links.List1.Items.IndexOf("Matprat")
            End Sub)
        Assert.Equal("1|Good soups", Sql("Main", "SELECT LinkLastUsed IS NOT NULL, LinkNote FROM InternetLinks WHERE LinkName = 'BBC Food'"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub InternetGroupsAndTypesAreAddedRenamedAndDeleted()
        Dim main = Start()
        Run(Sub() main.InternetToolStripButton.PerformClick())
        Dim links = Shown(Of frmInternetLinks)()
        Run(Sub()
                ' Tab index 1 holds the group and type lists.
                links.Tab1.SelectedIndex = 1
                ' The assert at the end expects no type left in group 5, Party, after this single
                ' delete.
                links.lstGroup.SelectedIndex = links.lstGroup.Items.IndexOf("Party")
                links.btnDeleteType.Focus()
                links.btnDeleteType.PerformClick()
                links.btnNewGroup.Focus()
                ' The two new groups are expected as numbers 6 and 7, one above the highest number
                ' in use, 5, at that moment.
                links.btnNewGroup.PerformClick()
                links.txtGroup_0.Text = "Cheese"
                links.txtGroup_1.Focus()
                links.txtGroup_1.Text = "Ost"
                links.btnNewGroup.Focus()
                links.btnNewGroup.PerformClick()
                links.txtGroup_0.Text = "Bread"
                links.txtGroup_1.Focus()
                links.txtGroup_1.Text = "Brod"
                links.btnNewType.Focus()
                ' Both types are added while Bread, the last group created, is current, so the
                ' assert expects GroupNumber 7 on each.
                links.btnNewType.PerformClick()
                links.txtType_0.Text = "Cheese Shops"
                links.txtType_1.Focus()
                links.txtType_1.Text = "Ostebutikker"
                links.btnNewType.Focus()
                links.btnNewType.PerformClick()
                links.txtType_0.Text = "Cheese Knives"
                links.txtType_1.Focus()
                links.txtType_1.Text = "Osteknive"
                links.lstGroup.Focus()
                links.lstGroup.SelectedIndex = links.lstGroup.Items.IndexOf("Cigars")
                links.btnDeleteGroup.Focus()
                ' Cigars is deleted after the new groups exist, so its number (4) is missing from
                ' the list and is not reused.
                links.btnDeleteGroup.PerformClick()
            End Sub)
        Run(Sub() links.Close())
        ' Two queries are joined with "|". The first concatenates each group's number with its
        ' English text, and the second lists own-language texts for groups above 5.
        Assert.Equal("1Food Recipes,2Wines,3Drinks,5Party,6Cheese,7Bread|Ost,Brod", Sql("Main", "SELECT group_concat(GroupNumber || GroupTextEnglish) FROM InternetGroup") & "|" & Sql("Main", "SELECT group_concat(GroupTextYourLanguage) FROM InternetGroup WHERE GroupNumber > 5"))
        Assert.Equal("7|Ostebutikker,7|Osteknive", Sql("Main", "SELECT group_concat(GroupNumber || '|' || TypeTextYourLanguage) FROM InternetType WHERE TypeTextEnglish LIKE 'Cheese %'"))
        Assert.Equal("0", Sql("Main", "SELECT COUNT(*) FROM InternetType WHERE GroupNumber = 5"))
    End Sub

    <Fact>
    Public Sub InternetLinksArePrintedToThePreviewAndToWord()
        ' Called before Start so the program sees the folder variable from its first write.
        Dim office = OfficeDir()
        ' BBC Food has no note (NULL).
        Dim main = Start(Sub()
                             AddLinks()
                             Sql("Main", "UPDATE InternetLinks SET LinkNote = NULL WHERE LinkName = 'BBC Food'")
                         End Sub)
        Run(Sub() main.InternetToolStripButton.PerformClick())
        Dim links = Shown(Of frmInternetLinks)()
        ' The step prints the shown links with the default printer. The helper returns the PDF
        ' text that contains the first link's name.
        Assert.Contains("BBC Food", PrintedFromPreview(Sub()
                                                           links.cboGroup_0.SelectedIndex = 0
                                                           links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Recipes")
                                                           links.List1.SelectedIndex = 0
                                                           links.btnPrint.PerformClick()
                                                           links.radPrintShown.Checked = True
                                                           links.chckDefault.Checked = True
                                                           links.btnStartPrint.PerformClick()
                                                       End Sub))
        Run(Sub()
                links.btnPrint.PerformClick()
                ' chckWord sends the same print to a document in the folder instead of a preview,
                ' so Previews must still hold a single entry.
                links.chckWord.Checked = True
                links.btnStartPrint.PerformClick()
            End Sub)
        ' Previews is compared as a list of numbers. The multi-page test at the end expects an
        ' entry above 1, so one entry of 1 means one preview of one page.
        Assert.Equal({1}, Previews)
        Assert.Contains("http://food.example/bbc", Documents(office))
        Run(Sub()
                links.btnPrint.PerformClick()
                links.radPrintAll.Checked = True
                links.chckDefault.Checked = True
                ' Printing all with the default printer adds a second one-page preview, and
                ' afterwards the links window is expected to be hidden.
                links.btnStartPrint.PerformClick()
            End Sub)
        Assert.Equal({1, 1}, Previews)
        Assert.False(Run(Function() links.Visible))
        ' The window is opened again because the previous print left it hidden.
        Run(Sub() main.InternetToolStripButton.PerformClick())
        links = Shown(Of frmInternetLinks)()
        Run(Sub()
                ' Only the group is chosen, with no type, so printing all must include the Cooking
                ' Tips link as well.
                links.cboGroup_0.SelectedIndex = 0
                links.btnPrint.PerformClick()
                links.radPrintAll.Checked = True
                links.chckWord.Checked = True
                links.btnStartPrint.PerformClick()
            End Sub)
        Dim all = Documents(office)
        Assert.Contains("Matprat", all)
        Assert.Contains("Tips Site", all)
        ' The in-database date goes through CDate and CStr, so the expected text follows the
        ' current culture's short date. It sits after the URL and a tab.
        Assert.Contains("http://food.example/bbc" & vbTab & CStr(CDate("2026-01-15")), all)
        Assert.Empty(Messages)
        ' A link opened, then printed: its used-last date prints as today's date.
        Dim site = Path.Combine(Path.GetTempPath(), "CoreTests-site.html")
        Opener(site)
        Run(Sub() main.InternetToolStripButton.PerformClick())
        links = Shown(Of frmInternetLinks)()
        ' The expected date uses a fixed dd.MM.yyyy pattern, not the culture's format. btnConnect
        ' stamps the last-used date just before printing.
        Assert.Contains(Format(Now, "dd.MM.yyyy"), PrintedFromPreview(Sub()
                                                                          links.cboGroup_0.SelectedIndex = 0
                                                                          links.cboType_0.SelectedIndex = links.cboType_0.Items.IndexOf("Recipes")
                                                                          links.List1.SelectedIndex = 0
                                                                          links.Text1_1.Text = site
                                                                          links.btnConnect.PerformClick()
                                                                          links.btnPrint.PerformClick()
                                                                          links.radPrintShown.Checked = True
                                                                          links.chckDefault.Checked = True
                                                                          links.btnStartPrint.PerformClick()
                                                                      End Sub))
    End Sub

    ' The preview that a step shows, printed to the PDF printer as the preview's print button does, as text.
    Private Shared Function PrintedFromPreview(action As Action) As String
        ' New PDFs are looked for in a "PDF" folder under the user profile, where the default
        ' printer is expected to write.
        Dim pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files already there are recorded so only files created by this print are read. A missing
        ' folder counts as empty.
        Dim before = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs), {})
        Dim shown = Previews.Count
        Run(action)
        ' The step must open exactly one new preview, or the print below would use the wrong
        ' document.
        Assert.Equal(shown + 1, Previews.Count)
        Run(Sub()
                ' StandardPrintController prints without a status dialog, which would otherwise
                ' block this unattended run.
                PreviewDocument.PrintController = New Drawing.Printing.StandardPrintController
                PreviewDocument.Print()
            End Sub)
        ' The loop polls up to 300 times at 100 ms, about 30 seconds, because the printer writes
        ' the file after Print returns.
        For i = 1 To 300
            For Each f In If(Directory.Exists(pdfs), Directory.GetFiles(pdfs).Except(before), {})
                ' pdftotext writes to standard output when given "-". The path is quoted so spaces
                ' in the profile folder survive.
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & f & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False})
                Dim text = p.StandardOutput.ReadToEnd()
                ' A file still being written may not yet contain the name, so it is read again on
                ' the next round. Both callers print the first seeded link, so its name marks the
                ' right file.
                If text.Contains("BBC Food") Then Return text
            Next
            Threading.Thread.Sleep(100)
        Next
        ' On timeout the empty text makes the caller's Assert.Contains fail with the expected text
        ' shown.
        Return ""
    End Function

    <Fact>
    Public Sub HelpShowsTheScreensTextFallingBackToEnglishAndKeepsEdits()
        ' No help row is seeded for Danish, so the test name's fallback to English is what the
        ' help window must show.
        Dim main = Start(Sub() Sql("Main", "UPDATE MyRec SET LanguageScreen = 'Danish'"))
        Run(Sub() main.NewToolStripMenuItem.PerformClick())
        Run(Sub() Shown(Of frmUser)().btnHelp.PerformClick())
        Dim help = Shown(Of frmHelp)()
        Run(Sub()
                Assert.Contains("Your name and address", help.Text1.Text)
                help.Text1.Text = "Fill in your name."
                help.Close()
            End Sub)
        ' The edit goes back into the English row, the one the text came from, in the frmUser
        ' table of RecipeLang.
        Assert.Contains("Fill in your name.", Sql("RecipeLang", "SELECT Help FROM frmUser WHERE Language = 'English'"))
    End Sub

    <Fact>
    Public Sub UserRecordIsSavedOnCloseAndANewScreenLanguageChangesTheCaptions()
        ' This Norwegian row fills only the caption and Label1, which is all the later asserts
        ' read.
        Dim main = Start(Sub() Sql("RecipeLang", "INSERT INTO frmUser (Language, Form, Label1) VALUES ('Norwegian', 'Brukeropplysninger', 'Fornavn:')"))
        Run(Sub() main.NewToolStripMenuItem.PerformClick())
        Dim user = Shown(Of frmUser)()
        Run(Sub()
                ' Text6 starts with the country already stored in MyRec.
                Assert.Equal("England", user.Text6.Text)
                user.Text0.Text = "Kari"
                user.Text1.Text = "Nordmann"
                user.Text2.Text = "Storgata 1"
                user.Text5.Text = "Oslo"
                user.cboCurrency.Text = "NOK"
                user.Check1.Checked = False
                user.Check5.Checked = False
                user.Text10.Text = "smtp.example"
                user.Check4.Checked = True
                user.Text16.Text = "kari"
                user.Text18.Text = "587"
                ' Choosing the language relabels the open form at once from the row inserted
                ' above.
                user.cboLanguageScreen.SelectedItem = "Norwegian"
                Assert.Equal("Fornavn:", user.Label1.Text)
                Assert.Equal("Brukeropplysninger", user.Text)
                user.Close()
            End Sub)
        ' The three checkboxes map in order to UseWord 0, UseOutlook 0 and SMPTLogON 1. Everything
        ' is written when the form closes.
        Assert.Equal("Kari|Nordmann|Storgata 1|Oslo|NOK|0|0|smtp.example|1|kari|587|Norwegian",
                     Sql("Main", "SELECT FirstName, LastName, Adress1, Town, Currency, UseWord, UseOutlook, SMTPserver, SMPTLogON, UserName, Port, LanguageScreen FROM MyRec"))
        ' m_FileExt is expected to follow the chosen screen language.
        Assert.Equal("Norwegian", m_FileExt)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PurchaseOpensTheEditionsPageAndHelpTheHelpFile()
        Dim main = Start()
        ' Opener is given the German edition's page, matching the zip picked below by its base
        ' name.
        Opener(Path.Combine(Folder, "Recipe_German.html"))
        Run(Sub() main.ToolStripMenuItem7.PerformClick())
        Run(Sub()
                Dim purchase = Child(Of frmDownLoadFile)()
                purchase.lstRecipe.SelectedItem = "Recipe_German.zip"
                purchase.cmdPurchaseRecipe.PerformClick()
            End Sub)
        Assert.Equal(Path.Combine(Folder, "Recipe_German.html"), Opened())
        ' The help button is expected to open this PDF in Folder.
        Opener(Path.Combine(Folder, "TheGoodLife_Net_e.pdf"))
        Run(Sub() main.HelpToolStripButton.PerformClick())
        Assert.Equal(Path.Combine(Folder, "TheGoodLife_Net_e.pdf"), Opened())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub MailToTheSupplierArrives()
        ' The GUID makes the text unique, so Mails(text).Single() finds exactly this run's mail
        ' and fails on none or on duplicates.
        Dim text = "Please add a wine cellar " & Guid.NewGuid().ToString("N")
        Dim main = Start()
        Run(Sub() main.ToolStripMenuItem6.PerformClick())
        Run(Sub()
                Dim writer = Child(Of frmWriteToMe)()
                writer.Tex1.Text = text
                writer.btnSend.PerformClick()
            End Sub)
        Dim m = Mails(text).Single()
        Assert.Contains("support@localhost", m)
        Assert.Contains("Mail from a TheGoodLife_Net user", m)
        ' The confirmation must end with this exact text, spacing included.
        Assert.Contains(Messages, Function(x) x.EndsWith("Mail Send !"))
        ' Sending must leave the frmWriteToMe caption table at one row.
        Assert.Equal("1", Sql("RecipeLang", "SELECT COUNT(*) FROM frmWriteToMe"))
    End Sub

    <Fact>
    Public Sub ANewLanguageIsStoredAndTheMainWindowsCaptionsFollow()
        ' Copies the English caption row and turns the copy, the row with the highest rowid, into
        ' Norwegian with one changed caption. Every other caption stays English text.
        Dim main = Start(Sub() Sql("RecipeLang", "INSERT INTO MDIRecipe SELECT * FROM MDIRecipe WHERE Language = 'English'; " &
                                                 "UPDATE MDIRecipe SET Language = 'Norwegian', RecipeToolStripButton = 'Oppskrifter' WHERE rowid = (SELECT max(rowid) FROM MDIRecipe)"))
        Run(Sub() main.OpenToolStripMenuItem.PerformClick())
        Run(Sub()
                Dim country = Child(Of frmCountry)()
                country.cboLanguage.SelectedItem = "Norwegian"
                country.btnOK.PerformClick()
                ' The caption changes inside the same UI step as OK, without reopening the main
                ' window.
                Assert.Equal("Oppskrifter", main.RecipeToolStripButton.Text)
            End Sub)
        Assert.Equal("Norwegian", m_FileExt)
        ' The choice must also be stored as the screen language in MyRec.
        Assert.Equal("Norwegian", Sql("Main", "SELECT LanguageScreen FROM MyRec"))
    End Sub

    <Fact>
    Public Sub ScreenTextIsEditedAndSavedForTheCurrentLanguage()
        Dim main = Start(Sub() Sql("Main", "UPDATE MyRec SET LanguageScreen = 'Danish'"))
        Run(Sub() main.SaveToolStripMenuItem.PerformClick())
        Run(Sub()
                Dim texts = Child(Of frmScreenText)()
                texts.cboTable.SelectedItem = "frmWriteToMe"
                ' The grid is expected to hold control names in column 0 and their texts in column
                ' 1. Single throws unless btnSend appears exactly once.
                Dim row = texts.Grid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "btnSend")
                row.Cells(1).Value = "Send det"
                texts.btnSave.PerformClick()
            End Sub)
        ' With Danish current, saving must put the text into a non-English row and leave the
        ' English row unchanged.
        Assert.Equal("Danish|Send det", Sql("RecipeLang", "SELECT Language, btnSend FROM frmWriteToMe WHERE Language <> 'English'"))
        Assert.NotEqual("Send det", Sql("RecipeLang", "SELECT btnSend FROM frmWriteToMe WHERE Language = 'English'"))
    End Sub

    <Fact>
    Public Sub TheConversionTableConvertsWeightsAndOvenTemperatures()
        Dim main = Start()
        Run(Sub() main.CalcToolStripButton.PerformClick())
        Run(Sub()
                Dim table = Child(Of frmConversionTable)()
                table.cboUnit.SelectedItem = "kg"
                table.txtAmount.Text = "1"
                ' One kilogram must list 1000 g among the conversions.
                Assert.Contains("1000 g", table.List1.Items.Cast(Of String)())
                table.cboUnit.SelectedIndex = 15
                table.txtAmount.Text = "180"
                ' 356 matches 180 × 9 / 5 + 32 (180 × 1.8 = 324, plus 32), and ChrW(176) is the
                ' degree sign.
                Assert.Contains("356 " & ChrW(176) & "F", table.List1.Items.Cast(Of String)())
            End Sub)
    End Sub

    <Fact>
    Public Sub APrintPreviewOfALongTextRunsOverSeveralPages()
        Dim main = Start(Sub()
                             ' UseWord 0 keeps printing inside the program's own preview.
                             Sql("Main", "UPDATE MyRec SET UseWord = 0")
                             ' 150 numbered lines joined by line feeds make a note too long for
                             ' one page.
                             Sql("Main", "INSERT INTO Chef (Language, ChefName, ChefNote) VALUES ('English', 'Ann', '" & String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(i) "Line " & i)) & "')")
                         End Sub)
        ' The recipe window shows the Food Recipes menu.
        Run(Sub() main.RecipeToolStripButton.PerformClick())
        ' The chef item is used after the recipe window has put its menu up.
        Run(Sub() main.ChefToolStripMenuItem1.PerformClick())
        Dim chef = Shown(Of frmChef)()
        Run(Sub()
                chef.lstChef.SelectedItem = "Ann"
                chef.btnPrint.PerformClick()
                Dim preview = Child(Of frmPrintPreview)()
                Assert.Contains("Ann", preview.txtDocument.Text)
                ' The last line must be in the preview text, so nothing is cut off before paging.
                Assert.Contains("Line 150", preview.txtDocument.Text)
                preview.btnPrint.PerformClick()
            End Sub)
        ' Exactly one preview, and its page count must exceed 1.
        Assert.True(Previews.Single() > 1)
    End Sub

    <Fact>
    Public Sub EditedHelpIsSavedIntoTheScreensTable()
        Dim main = Start()
        Run(Sub() main.InternetToolStripButton.PerformClick())
        Run(Sub() Shown(Of frmInternetLinks)().btnHelp.PerformClick())
        Dim help = Shown(Of frmHelp)()
        ' Label has no PerformClick, so the protected OnClick is raised by reflection, as for the
        ' combo in the first test.
        Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(help.Label1, {EventArgs.Empty}))
        Run(Sub()
                Dim edit = Child(Of frmEditHelp)()
                Assert.False(help.Visible)
                ' lblHelp names the table whose help row is being edited, the form the help was
                ' opened from.
                Assert.Equal("frmInternetLinks", edit.lblHelp.Text)
                edit.Text1.Text = "Search, keep and open your links."
                edit.btnSave.PerformClick()
            End Sub)
        ' Saving writes into the English row of that form's table in RecipeLang.
        Assert.Contains("Search, keep and open your links.", Sql("RecipeLang", "SELECT Help FROM frmInternetLinks WHERE Language = 'English'"))
    End Sub

    <Fact>
    Public Sub TheRegistrationApplicationIsMailed()
        ' A GUID-based first name makes the mailed application unique for Mails(name).Single().
        Dim name = "Reg" & Guid.NewGuid().ToString("N")
        Start(Sub() Sql("Main", "UPDATE MyRec SET FirstName = '" & name & "', Town = 'Bergen'"))
        ' The register form is reached through its My.Forms default instance, so the value
        ' returned by Start is not kept.
        Run(Sub() WindowsApplication1.My.MyProject.Forms.frmRegister.cmdSendAplication.PerformClick())
        Run(Sub()
                Dim form = Child(Of frmRegistration)()
                ' The form must start with the first name stored in MyRec. Only the last name is
                ' typed, and the town comes from the record as well.
                Assert.Equal(name, form.txtFirstName.Text)
                form.txtLastName.Text = "Hansen"
                form.btnSend.PerformClick()
            End Sub)
        Dim m = Mails(name).Single()
        Assert.Contains("TheGoodLife_Net Registration Application", m)
        Assert.Contains("Hansen", m)
        Assert.Contains("Bergen", m)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesOffersANewerVersion()
        ' Writes a version file in Folder with a number meant to be higher than the program's own,
        ' so an update is offered.
        Dim main = Start(Sub() File.WriteAllText(Path.Combine(Folder, "Version.txt"), "99.1.0.0"))
        Run(Sub() main.ToolStripMenuItem4.PerformClick())
        Assert.Equal("A newer version 99.1.0.0 is available.", Run(Function() Child(Of frmUpdate)().lblResult.Text))
    End Sub
End Class
