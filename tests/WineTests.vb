''' <summary>The wine screens: frmWines and the forms of the Wines menu.</summary>
Public Class WineTests
    ' Two wines with a text each, their regions, brands and a supplier with its search strings.
    Private Shared Sub Seed()
        ' The supplier's search page is a local file here (see Opener).
        Dim shop = Path.Combine(Path.GetTempPath(), "wines-shop") & "/"
        ' The supplier's first search string starts with a space and the second ends with one. The
        ' supplier search later expects the folder, find-, the purchase number 4711 and .htm, with
        ' neither space. The second wine's text has supplier 0 and empty names.
        Sql("Wine", "INSERT INTO WineRegion (LineCounter, WineRegion, WineCountry) VALUES (1, 'Bordeaux', 'France'), (2, 'Mosel', 'Germany');" &
            "INSERT INTO WineBrand (WineBrand) VALUES ('Loosen'), ('Rothschild');" &
            "INSERT INTO WineSupplier (LineCounter, SupplierName, WineSearch1, WineSearch2) VALUES (1, 'Vinhuset', ' " & shop & "find-', '.htm ');" &
            "INSERT INTO Wine (WineCounter, WineName, WineCountry, WineRegion, WineRegionID, WineType, WineBrand, PercentAlcohol) VALUES " &
            "(1, 'Chateau Margaux', 'France', 'Bordeaux', 1, 'Red', 'Rothschild', 13), (2, 'Riesling Kabinett', 'Germany', 'Mosel', 2, 'White', 'Loosen', 8);" &
            "INSERT INTO WineText (TextCounter, WineCounter, WineLanguage, WineDescription, WinePrice, WinePriceDim, WineSupplierID, WineSupplierName, WinePurchaseNumber) VALUES " &
            "(1, 1, 'English', 'Dark and deep', 500, 'EUR', 1, 'Vinhuset', '4711'), (2, 2, 'English', 'Fresh', 20, 'EUR', 0, '', '')")
    End Sub

    ' A click on a list (setting SelectedIndex raises no Click).
    Private Shared Sub Clicked(c As Control)
        ' OnClick is protected, so reflection with NonPublic and Instance finds it on Control.
        ' Invoking it with empty event arguments runs the control's Click handlers, as a mouse
        ' click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function OpenWines(main As MDIRecipe) As frmWines
        ' The toolbar click runs through Run and the form is fetched afterwards with Shown, so
        ' callers get the wine form that the click opened.
        Run(Sub() main.WineToolStripButton.PerformClick())
        Return Shown(Of frmWines)()
    End Function

    ' The items of a list or combo box.
    Private Shared Function Names(list As Object) As String
        ' The parameter is Object, so Items is resolved late bound. String.Join turns each item
        ' into text and joins them with commas, and an empty list gives an empty string.
        Return String.Join(",", CType(list.Items, Collections.IEnumerable).Cast(Of Object)())
    End Function

    <Fact>
    Public Sub BrowseEditAddAndDeleteWines()
        Dim main = Start(AddressOf Seed)
        Dim w = OpenWines(main)
        Run(Sub()
                ' Opening the wine form also makes the wine menu visible.
                Assert.True(main.WineMenu.Visible)
                ' A wine without a picture: Copy has nothing to copy.
                Assert.Null(w.Picture1.Image)
                w.btnCopyPic.PerformClick()
                ' Both seeded wines are listed by name, and the first is shown, so its English
                ' text fills the text box.
                Assert.Equal("Chateau Margaux,Riesling Kabinett", Names(w.List1))
                Assert.Equal("Dark and deep", w.txtWineText2.Text)
                ' Each filter button lists only the wines matching its box. Germany gives the
                ' Mosel wine, the France region pick gives the Bordeaux wine, the Mosel wine's
                ' brand gives that wine, and Red gives the Bordeaux wine.
                w.cboCountry_0.Text = "Germany"
                w.cmdCountry.PerformClick()
                Assert.Equal("Riesling Kabinett", Names(w.List1))
                w.cboCountry_0.SelectedItem = "France"
                w.cmdRegion.PerformClick()
                Assert.Equal("Chateau Margaux", Names(w.List1))
                w.cboBrand_0.Text = "Loosen"
                w.cmdBrand.PerformClick()
                Assert.Equal("Riesling Kabinett", Names(w.List1))
                w.cboType_0.Text = "Red"
                w.cmdType.PerformClick()
                Assert.Equal("Chateau Margaux", Names(w.List1))
                ' An edit is saved when another filter is chosen; a new wine's text when its name and language are left.
                w.txtWineText2.Text = "Crisp"
                ' The first wine is still shown, so its new text and an alcohol of 8.5 are the
                ' edit that picking Germany must save.
                w.Text1_1.Text = "8.5"
                w.cboCountry_0.SelectedItem = "Germany"
                ' New starts a blank wine, and its lower-case name is shown capitalised word by
                ' word once focus moves to the list.
                w.cmdNew.PerformClick()
                w.Text1.Text = "spätlese trocken"
                w.List1.Focus()
                Assert.Equal("Spätlese Trocken", w.List1.SelectedItem)
                ' A second language is added, and leaving for the list commits Norwegian to the
                ' language list.
                w.btnNewLanguage.PerformClick()
                w.cboLanguageText.Text = "Norwegian"
                w.List1.Focus()
                Assert.Equal("English,Norwegian", Names(w.List2))
                w.txtWineText2.Text = "Frisk"
                ' Moving to the other wine and back saves the Norwegian text of the new wine.
                w.List1.SelectedItem = "Riesling Kabinett"
                w.List1.SelectedItem = "Spätlese Trocken"
            End Sub)
        ' The expected string joins the selected columns with a bar. The first wine keeps the
        ' alcohol and description typed before the filter changed.
        Assert.Equal("8.5|Crisp", Sql("Wine", "SELECT PercentAlcohol, WineDescription FROM Wine JOIN WineText USING (WineCounter) WHERE WineCounter = 1"))
        ' The new wine carries Germany and Mosel, Red, and 12.0 although no alcohol was typed for
        ' it. It also has one text per language and the Norwegian description.
        Assert.Equal("Germany|Mosel|Red|12.0|English,Norwegian|Frisk", Sql("Wine", "SELECT WineCountry, WineRegion, WineType, PercentAlcohol, group_concat(WineLanguage), (SELECT WineDescription FROM WineText WHERE WineLanguage = 'Norwegian') FROM Wine JOIN WineText USING (WineCounter) WHERE WineName = 'Spätlese Trocken'"))
        Run(Sub()
                ' Setting SelectedIndex alone raises no Click, so Clicked loads the Norwegian
                ' entry before it is deleted.
                w.List2.SelectedIndex = 1
                Clicked(w.List2)
                w.btnDeleteLanguage.PerformClick()
                Assert.Equal("English", Names(w.List2))
                ' With the Germany filter the list begins with the Mosel wine, so index 0 deletes
                ' that wine, and the list then holds the other two.
                w.List1.SelectedIndex = 0
                w.cmdDelete.PerformClick()
                Assert.Equal("Chateau Margaux,Spätlese Trocken", Names(w.List1))
                ' A brand without wines leaves an empty list; the Country button still shows its wines.
                w.cboCountry_0.Text = "France"
                w.cboBrand_0.Text = "Antinori"
                w.cmdBrand.PerformClick()
                w.cmdCountry.PerformClick()
                Assert.Equal("Chateau Margaux", Names(w.List1))
                w.Close()
            End Sub)
        ' The new wine has counter 3 and keeps only its English text, and the deleted second wine
        ' has no texts left.
        Assert.Equal("Chateau Margaux,Spätlese Trocken|English|0", Sql("Wine", "SELECT group_concat(WineName), (SELECT group_concat(WineLanguage) FROM WineText WHERE WineCounter = 3), (SELECT count(*) FROM WineText WHERE WineCounter = 2) FROM Wine"))
    End Sub

    ' The newest document the Word stand-in wrote (it writes a visible one again once the program is idle).
    Private Shared Function LastDoc(dir As String) As String()
        ' Up to 50 tries, 100 milliseconds apart (about five seconds), read the file with the
        ' latest write time. An empty read means the document is not written yet, so the loop
        ' tries again. With no file at all Last throws, and after 50 empty reads the empty array
        ' is returned.
        Dim lines As String() = {}
        For i = 1 To 50
            Threading.Thread.Sleep(100)
            lines = File.ReadAllLines(Directory.GetFiles(dir).OrderBy(Function(f) File.GetLastWriteTime(f)).Last())
            If lines.Length > 0 Then Exit For
        Next
        Return lines
    End Function

    Private Shared Function FreshDir(name As String) As String
        ' Each folder lies under the temp path as wines- plus the name and is emptied on every
        ' call, so nothing from an earlier run can count as the newest file. FreshDir with shop
        ' gives the same folder the seeded search string points to.
        Dim dir = Path.Combine(Path.GetTempPath(), "wines-" & name)
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    <Fact>
    Public Sub TheBottlePictureIsStoredCopiedShownAndMailedAndTheWineLookedUpAtItsSupplier()
        ' The supplier search must reach this page, and Opened is compared with it later.
        Opener(Path.Combine(FreshDir("shop"), "find-4711.htm"))
        Dim outlook = FreshDir("outlook")
        ' Sent mail is read back from the Sent subfolder of this folder.
        Environment.SetEnvironmentVariable("OUTLOOK_STANDIN_DIR", outlook)
        Dim pic = Path.Combine(FreshDir("pictures"), "bottle.png")
        ' A 30 by 60 bitmap with one red pixel is saved as PNG, and FileToOpen makes it the file
        ' the new-picture button receives.
        Using b As New Drawing.Bitmap(30, 60)
            b.SetPixel(1, 1, Drawing.Color.Red)
            b.Save(pic, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim main = Start(AddressOf Seed)
        Dim w = OpenWines(main)
        FileToOpen = pic
        Run(Sub()
                ' The picture goes onto the first wine, which the form shows on opening, so Copy
                ' then has an image to put on the clipboard.
                w.btnNewPic.PerformClick()
                w.btnCopyPic.PerformClick()
                Assert.True(Clipboard.ContainsImage())
                ' Mono's clipboard gives no image back: the paste says so and the picture stays.
                w.btnPastePic.PerformClick()
                w.cmdWinePicShowScreen.PerformClick()
            End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("The Clipbord does not contain any valid image!"))
        ' The stored picture is exactly as long as the PNG file. The file written for the screen
        ' view holds the same bytes although it is named .bmp.
        Assert.Equal(CStr(New FileInfo(pic).Length), Sql("Wine", "SELECT length(WineBottlePic) FROM Wine WHERE WineCounter = 1"))
        Assert.Equal(File.ReadAllBytes(pic), File.ReadAllBytes(Path.Combine(Folder, "Picture.bmp")))
        ' Put on the second wine, then deleted: the wine is mailed without a picture.
        Run(Sub()
                ' Index 1 selects the second wine, which gets the same picture, so its column is
                ' not empty before the delete.
                w.List1.SelectedIndex = 1
                w.btnNewPic.PerformClick()
            End Sub)
        Assert.NotEqual("", Sql("Wine", "SELECT length(WineBottlePic) FROM Wine WHERE WineCounter = 2"))
        Run(Sub()
                w.btnDeletePic.PerformClick()
                ' After the delete the mail form shows no attachment, and the column is NULL in
                ' the database.
                w.cmdMail.PerformClick()
                Assert.Equal("", WindowsApplication1.My.MyProject.Forms.frmEmail.txtAttachment.Text)
                WindowsApplication1.My.MyProject.Forms.frmEmail.Close()
            End Sub)
        Assert.Equal("1", Sql("Wine", "SELECT WineBottlePic IS NULL FROM Wine WHERE WineCounter = 2"))
        ' The first wine: its supplier's page for its purchase number, and a mail with its picture.
        Run(Sub()
                ' The first wine's supplier has purchase number 4711, so Search opens the page
                ' given to Opener. The mail then carries the picture as TempPicture.bmp.
                w.List1.SelectedIndex = 0
                w.cmdSearch.PerformClick()
                w.cmdMail.PerformClick()
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                Assert.Equal("user@localhost", mail.txtFrom.Text)
                Assert.EndsWith("TempPicture.bmp", mail.txtAttachment.Text)
                mail.txtSendTo.Text = "friend@localhost"
                mail.btnSend.PerformClick()
            End Sub)
        Assert.Equal(Path.Combine(Path.GetTempPath(), "wines-shop", "find-4711.htm"), Opened())
        ' Exactly one file may be in Sent. It holds the wine name as the subject, its English text
        ' and the attachment name.
        Dim sent = File.ReadAllText(Directory.GetFiles(Path.Combine(outlook, "Sent")).Single())
        Assert.Contains("Subject: Chateau Margaux", sent)
        Assert.Contains("Dark and deep", sent)
        Assert.Contains("TempPicture.bmp", sent)
    End Sub
    <Fact>
    Public Sub EachScopePrintsToThePreviewAndToWordAndTheShownWineGetsItsSheet()
        ' Documents are read back from this folder with LastDoc.
        Dim office = FreshDir("office")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        Dim main = Start(Sub()
                             Seed()
                             ' A recursive query adds 80 red Bordeaux wines named Cru 1 to Cru 80.
                             ' Region, type and the full list then reach 81 or 82 wines, more than
                             ' one page, while the country and brand picks stay at one wine.
                             Sql("Wine", "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 80) " &
                                 "INSERT INTO Wine (WineName, WineCountry, WineRegion, WineRegionID, WineType, WineBrand) SELECT 'Cru ' || i, 'France', 'Bordeaux', 1, 'Red', 'Rothschild' FROM n")
                         End Sub)
        Dim w = OpenWines(main)
        ' Each scope: its check box, the pick, and the wines it prints.
        Dim scopes = New(Box As Func(Of frmPrintWines, CheckBox), Pick As Action(Of frmPrintWines), Title As String, Wines As Integer)() {
            (Function(p) p.Option1_1, Sub(p) p.cboCountry.Text = "Germany", "one Country = Germany", 1),
            (Function(p) p.Option1_2, Sub(p) p.cboRegion.SelectedItem = "Bordeaux", "one Region = Bordeaux", 81),
            (Function(p) p.Option1_3, Sub(p) p.cboBrand.Text = "Loosen", "one Brand = Loosen", 1),
            (Function(p) p.Option1_4, Sub(p) p.cboType.Text = "Red", "one Type = Red", 81),
            (Function(p) p.Option1_5, Sub(p) p.cboType.Text = "", "Print all wines", 82)}
        Dim pages As New List(Of String)
        For Each toWord In {True, False}
            For Each s In scopes
                ' Previews and Reprints are cleared before each print, so each pass records only
                ' its own pages.
                Previews.Clear() : Reprints.Clear()
                Run(Sub() w.cmdPrint.PerformClick())
                Dim p = Shown(Of frmPrintWines)()
                Run(Sub()
                        ' Option2_1 chooses Word and Option2_0 the preview, and both are set so
                        ' they never agree.
                        p.Option2_1.Checked = toWord
                        p.Option2_0.Checked = Not toWord
                        s.Box(p).Checked = True
                        s.Pick(p)
                        p.btnPrint.PerformClick()
                    End Sub)
                If toWord Then
                    Dim doc = LastDoc(office)
                    ' Index 3 is the fourth line, and wine rows are counted as lines containing a
                    ' tab after the [Body] marker.
                    Assert.EndsWith(s.Title, doc(3))
                    Assert.Equal(s.Wines, doc.SkipWhile(Function(l) l <> "[Body]").Count(Function(l) l.Contains(vbTab)))
                Else
                    ' Each Previews entry is paired with the Reprints entry at the same place. The
                    ' five scopes should give 1,1 2,2 1,1 2,2 2,2: one page for the one-wine
                    ' scopes and two for the 81- and 82-wine scopes.
                    pages.Add(String.Join(",", Previews.Zip(Reprints, Function(a, b) a & "," & b)))
                End If
            Next
        Next
        ' A list longer than a page keeps its rows when printed from the preview.
        Assert.Equal("1,1 2,2 1,1 2,2 2,2", String.Join(" ", pages))
        ' The sheet of the wine shown.
        Previews.Clear() : Reprints.Clear()
        ' The shown wine's sheet goes first to the preview and then to Word, and the preview round
        ' gives the single pair 1,1.
        For Each toWord In {False, True}
            Run(Sub() w.cmdPrint.PerformClick())
            Dim p = Shown(Of frmPrintWines)()
            Run(Sub()
                    p.Option2_1.Checked = toWord
                    p.Option2_0.Checked = Not toWord
                    p.Option1_6.Checked = True
                    p.btnPrint.PerformClick()
                End Sub)
        Next
        Assert.Equal("1,1", String.Join(",", Previews.Zip(Reprints, Function(a, b) a & "," & b)))
        ' The sheet's second line is the wine name with its country in brackets. After the line
        ' starting with Wineyard come the description label and the English text.
        Dim sheet = LastDoc(office)
        Assert.Equal("Chateau Margaux (France)", sheet(1))
        Assert.Equal({"Wine Description:", "Dark and deep"}, sheet.SkipWhile(Function(l) Not l.StartsWith("Wineyard")).Skip(1).Take(2))
    End Sub
    Private Shared Function Rows(grid As DataGridView) As String
        ' The grid's empty row for new entries is skipped. Each other row becomes its first cell,
        ' an equals sign and its second cell, and the rows are joined by spaces.
        Return String.Join(" ", grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value))
    End Function

    <Fact>
    Public Sub TheStatisticCountsWinesPerTypeAndCountryAndTextsPerLanguage()
        Dim main = Start(Sub()
                             Seed()
                             ' A third wine, red and French, with only a Norwegian text, makes
                             ' each group count differ from the seeded data.
                             Sql("Wine", "INSERT INTO Wine (WineCounter, WineName, WineCountry, WineType) VALUES (3, 'Pinot Noir', 'France', 'Red');" &
                                 "INSERT INTO WineText (WineCounter, WineLanguage) VALUES (3, 'Norwegian')")
                         End Sub)
        Dim w = OpenWines(main)
        Run(Sub() w.cmdLanguage.PerformClick())
        Dim stat = Shown(Of frmWineStatistic)()
        Run(Sub()
                ' The language button reads 3 after the click. Each grid lists its groups with a
                ' Sum row of 3: Red 2 and White 1, France 2 and Germany 1, English 2 and Norwegian
                ' 1.
                Assert.Equal("3", w.cmdLanguage.Text)
                Assert.Equal("Red=2 White=1 Sum:=3", Rows(stat.Grid1))
                Assert.Equal("France=2 Germany=1 Sum:=3", Rows(stat.Grid2))
                Assert.Equal("English=2 Norwegian=1 Sum:=3", Rows(stat.Grid3))
            End Sub)
    End Sub
    <Fact>
    Public Sub TheWinegrapeGlossaryOpensItsPage()
        Dim main = Start()
        ' The glossary page lies in Folder, and the menu item must open exactly that page without
        ' showing a message.
        Opener(Path.Combine(Folder, "GrapeGlossary.htm"))
        Run(Sub() main.WinegrapeGlossaryToolStripMenuItem.PerformClick())
        Assert.Equal(Path.Combine(Folder, "GrapeGlossary.htm"), Opened())
        Assert.Empty(Messages)
    End Sub
    <Fact>
    Public Sub WineTypesAndBrandsAreAddedRenamedAndDeleted()
        Dim main = Start(AddressOf Seed)
        OpenWines(main)
        Run(Sub() main.WineTypeToolStripMenuItem.PerformClick())
        Dim t = Child(Of frmWineType)()
        Run(Sub()
                ' Seed adds no wine types, so the six listed are the ones the database starts
                ' with.
                Assert.Equal("Dessert,Fortified,Red,Rose,Sparkling,White", Names(t.List1))
                t.List1.SelectedItem = "Rose"
                ' Typing over the selected type and clicking New saves the rename, and the next
                ' name is saved when focus moves to the list.
                t.TextBox1.Text = "Rosé"
                t.btnNew.PerformClick()
                t.TextBox1.Text = "Orange"
                t.List1.Focus()
                t.List1.SelectedItem = "Fortified"
                t.btnDelete.PerformClick()
                ' New right after a delete, and New then Close on a shown type, change no type.
                t.btnNew.PerformClick()
                t.List1.SelectedItem = "Red"
                t.btnNew.PerformClick()
                t.Close()
            End Sub)
        ' Fortified is gone, Rose is renamed and Orange is added, while the extra New clicks leave
        ' Red and the rest unchanged.
        Assert.Equal("Dessert,Orange,Red,Rosé,Sparkling,White", Sql("Wine", "SELECT group_concat(WineType) FROM (SELECT WineType FROM WineType ORDER BY WineType)"))
        Run(Sub() main.WineBrandToolStripMenuItem.PerformClick())
        Dim b = Shown(Of frmWineBrand)()
        Run(Sub()
                Assert.Equal("Loosen,Rothschild", Names(b.List1))
                ' The first brand is shown, so its typed description is saved by New. The new
                ' brand's name is saved on leaving for the list, and its description when another
                ' brand is picked, before that brand is deleted.
                b.txtDescription.Text = "Mosel estate"
                b.btnNew.PerformClick()
                b.txtBrand.Text = "Antinori"
                b.List1.Focus()
                b.txtDescription.Text = "Tuscany"
                b.List1.SelectedItem = "Rothschild"
                b.btnDelete.PerformClick()
                b.Close()
            End Sub)
        ' Each brand is joined with its description by a bar, in name order.
        Assert.Equal("Antinori|Tuscany,Loosen|Mosel estate", Sql("Wine", "SELECT group_concat(WineBrand || '|' || Description) FROM (SELECT * FROM WineBrand ORDER BY WineBrand)"))
    End Sub
    <Fact>
    Public Sub SuppliersAreAddedEditedAndDeletedAndMailedAndTheirWebsiteOpened()
        Dim outlook = FreshDir("outlook")
        Environment.SetEnvironmentVariable("OUTLOOK_STANDIN_DIR", outlook)
        Dim site = Path.Combine(FreshDir("site"), "vinhuset.htm")
        Opener(site)
        Dim main = Start(AddressOf Seed)
        OpenWines(main)
        Run(Sub() main.WineSuppliersToolStripMenuItem.PerformClick())
        Dim s = Shown(Of frmWineSupplier)()
        Run(Sub()
                Assert.Equal("Vinhuset", s.TextBox1.Text)
                s.TextBox5.Text = "shop@localhost"
                s.TabControl1.SelectedTab = s.TabPage2
                ' The page typed as the website on the second tab must be what Opened returns
                ' after Connect Internet.
                s.TextBox7.Text = site
                s.btnConnectInternet.PerformClick()
                s.TabControl1.SelectedTab = s.TabPage1
                ' The mail button opens a mail form for the typed address, and sending it leaves
                ' one file in Sent beginning with a To line for that address.
                s.btnConnectMail.PerformClick()
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                mail.txtSubject.Text = "Order"
                mail.btnSend.PerformClick()
                ' Two new suppliers follow: the first is saved when index 0 is selected, the
                ' second when the form closes.
                s.btnNew.PerformClick()
                s.TextBox1.Text = "Aaron Wines"
                s.TextBox8.Text = "http://aaron.example/?q="
                s.List1.SelectedIndex = 0
                s.btnNew.PerformClick()
                s.TextBox1.Text = "Zeta Cellars"
                s.Close()
            End Sub)
        Assert.Equal(site, Opened())
        Assert.StartsWith("To: shop@localhost", File.ReadAllText(Directory.GetFiles(Path.Combine(outlook, "Sent")).Single()))
        Assert.Equal("Aaron Wines,Vinhuset,Zeta Cellars", Sql("Wine", "SELECT group_concat(SupplierName) FROM (SELECT * FROM WineSupplier ORDER BY SupplierName)"))
        ' The self-join reads the new supplier's first search string and the seeded supplier's
        ' email in one row.
        Assert.Equal("http://aaron.example/?q=|shop@localhost", Sql("Wine", "SELECT a.WineSearch1, v.SupplierEmail FROM WineSupplier a, WineSupplier v WHERE a.SupplierName = 'Aaron Wines' AND v.SupplierName = 'Vinhuset'"))
        Run(Sub() main.WineSuppliersToolStripMenuItem.PerformClick())
        s = Shown(Of frmWineSupplier)()
        Run(Sub()
                Assert.Equal("Aaron Wines,Vinhuset,Zeta Cellars", Names(s.List1))
                ' The list is sorted by name, so index 1 is the seeded supplier, and after its
                ' delete index 1 is the last supplier.
                s.List1.SelectedIndex = 1
                s.btnDelete.PerformClick()
                s.List1.SelectedIndex = 1
                Assert.Equal("Zeta Cellars", s.TextBox1.Text)
            End Sub)
        Assert.Equal("Aaron Wines,Zeta Cellars", Sql("Wine", "SELECT group_concat(SupplierName) FROM (SELECT * FROM WineSupplier ORDER BY SupplierName)"))
    End Sub
    <Fact>
    Public Sub WineTipsAndTheirCategoriesAreKeptPrintedAndMailed()
        Dim office = FreshDir("office")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        Dim main = Start(AddressOf Seed)
        OpenWines(main)
        Run(Sub() main.WineTipsToolStripMenuItem.PerformClick())
        Dim t = Shown(Of frmWineTips)()
        Run(Sub()
                t.TabControl1.SelectedTab = t.TabPage2
                ' Categories are kept on the second tab for the language chosen here.
                t.cboLanguage2.SelectedItem = "English"
                ' A second new category at once keeps the first one's name.
                For Each c In {"Storage", "Servng"}
                    t.btnNewCategory.PerformClick()
                    t.txtCategory.Text = c
                Next
                ' The last item is the second new category. Renaming it and picking index 0 saves
                ' the new name and shows the first category, which is then deleted.
                t.List2.SelectedIndex = t.List2.Items.Count - 1
                t.txtCategory.Text = "Serving"
                t.List2.SelectedIndex = 0
                Assert.Equal("Storage", t.txtCategory.Text)
                t.btnDeleteCategory.PerformClick()
                t.TabControl1.SelectedTab = t.TabPage1
                ' Switching the language away and back reloads the category box, which now holds
                ' only the renamed category.
                t.cboLanguage0.SelectedItem = "Norwegian"
                t.cboLanguage0.SelectedItem = "English"
                Assert.Equal("Serving", Names(t.cboCategory0))
                ' A new tip's name is saved when focus leaves for the list, and its source and
                ' text are set before mail and print.
                t.btnNew.PerformClick()
                t.TextBox1.Text = "Decant young reds"
                t.List1.Focus()
                t.TextBox2.Text = "Sommelier"
                t.TextBox3.Text = "An hour before serving."
                t.btnMail.PerformClick()
                t.btnPrint.PerformClick()
                Dim mail = WindowsApplication1.My.MyProject.Forms.frmEmail
                ' The mail takes the tip name as its subject and the tip text in its body.
                Assert.Equal("Decant young reds", mail.txtSubject.Text)
                Assert.Contains("An hour before serving.", mail.txtBody.Text)
                mail.Close()
                t.Close()
            End Sub)
        Assert.Equal("English|Serving", Sql("Wine", "SELECT group_concat(Language || '|' || CategoryText) FROM WineTipsCategory"))
        ' The comparison with the subquery yields 1 when the tip refers to the only category left.
        Assert.Equal("English|Serving|1|Decant young reds|Sommelier|An hour before serving.", Sql("Wine", "SELECT Language, CategoryText, CategoryNo = (SELECT CategoryNo FROM WineTipsCategory), TipsName, TipSource, TipsText FROM WineTips"))
        ' Contains on the line array needs one line that is exactly the tip text.
        Assert.Contains("An hour before serving.", LastDoc(office))
        Run(Sub() main.WineTipsToolStripMenuItem.PerformClick())
        t = Shown(Of frmWineTips)()
        Run(Sub()
                ' Reopening shows the saved tip, and deleting it empties both the list and the
                ' table.
                Assert.Equal("Decant young reds", t.TextBox1.Text)
                t.btnDelete.PerformClick()
                Assert.Equal(0, t.List1.Items.Count)
            End Sub)
        Assert.Equal("0", Sql("Wine", "SELECT count(*) FROM WineTips"))
    End Sub
    <Fact>
    Public Sub StockEntriesAreKeptAndPrintedShownOrAllToThePreviewAndToWord()
        Dim office = FreshDir("office")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        Dim main = Start(Sub()
                             Seed()
                             ' The query adds 150 entries named Cru 101 to Cru 250, with stock
                             ' numbers 1 to 150, all in the Cellar, so the full list needs two
                             ' printed pages.
                             Sql("Wine", "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 150) " &
                                 "INSERT INTO WineStock (WineName, WineType, WineCountry, StockNumber, StockLocation, PurchaseDate) SELECT 'Cru ' || (100 + i), 'Red', 'France', i, 'Cellar', '2026-01-15' FROM n")
                         End Sub)
        OpenWines(main)
        Run(Sub() main.WineStockToolStripMenuItem.PerformClick())
        Dim s = Shown(Of frmWineStock)()
        Run(Sub()
                Assert.Equal(150, s.List1.Items.Count)
                Assert.Equal("Cru 101", s.cboWine.Text)
                ' New adds an entry shown as ???, and choosing the Mosel wine fills its type White
                ' from that wine.
                s.btnNew.PerformClick()
                Assert.Equal(151, s.List1.Items.Count)
                Assert.Equal("???", s.List1.SelectedItem)
                s.cboWine.SelectedItem = "Riesling Kabinett"
                Assert.Equal("White", s.cboType.Text)
                s.Text3.Text = "12"
                s.Text5.Text = "For the summer"
                ' Picking another entry saves the new one, and that picked entry is then deleted.
                s.List1.SelectedItem = "Cru 101"
                s.btnDelete.PerformClick()
                s.List1.SelectedItem = "Riesling Kabinett"
            End Sub)
        ' The saved entry takes Germany from the wine, together with stock number 12 and the note.
        Assert.Equal("White|Germany|12|For the summer", Sql("Wine", "SELECT WineType, WineCountry, StockNumber, Note FROM WineStock WHERE WineName = 'Riesling Kabinett'"))
        Assert.Equal("0", Sql("Wine", "SELECT count(*) FROM WineStock WHERE WineName = 'Cru 101'"))
        ' All, then the entry shown, each to the preview and to Word.
        For Each all In {True, False}
            For Each toPrinter In {True, False}
                Run(Sub()
                        s.btnPrint.PerformClick()
                        s.RadioButton2.Checked = all
                        s.RadioButton1.Checked = Not all
                        s.CheckBox1.Checked = toPrinter
                        s.btnPrintStock.PerformClick()
                    End Sub)
                If Not toPrinter Then
                    Dim doc = LastDoc(office)
                    ' All entries: 149 Cru rows remain in the Cellar after the delete, plus the
                    ' Mosel wine's row starting with its name and a tab, which makes 150.
                    If all Then Assert.Equal(150, doc.Count(Function(l) l.Contains("Cellar") OrElse l.StartsWith("Riesling Kabinett" & vbTab)))
                    ' The shown entry's document needs a line that is exactly its note.
                    If Not all Then Assert.Contains("For the summer", doc)
                End If
            Next
        Next
        ' All entries take two pages, both in the preview and when printed from it, and the shown
        ' entry takes one page.
        Assert.Equal("2,2,1,1", String.Join(",", Previews.Zip(Reprints, Function(a, b) a & "," & b)))
        ' The next click saves the shown entry onto its own row.
        Run(Sub() s.List1.SelectedItem = "Cru 102")
        Assert.Equal("150|1", Sql("Wine", "SELECT count(DISTINCT WineName), (SELECT count(*) FROM WineStock WHERE WineName = 'Cru 102' AND StockNumber = 2) FROM WineStock"))
    End Sub
    <Fact>
    Public Sub WineRegionsAreAddedRenamedMappedDescribedAndDeleted()
        ' A blank 40 by 20 PNG serves as the map, and FileToOpen hands it to the open-picture
        ' button.
        Dim pic = Path.Combine(FreshDir("maps"), "map.png")
        Using b As New Drawing.Bitmap(40, 20)
            b.Save(pic, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim main = Start(AddressOf Seed)
        OpenWines(main)
        Run(Sub() main.WineRegionToolStripMenuItem.PerformClick())
        Dim r = Child(Of frmWineRegion)()
        FileToOpen = pic
        Run(Sub()
                r.cboCountry.SelectedItem = "France"
                Assert.Equal("Bordeaux", Names(r.List1))
                ' A new region is saved when focus leaves for the list and is listed after the
                ' existing one.
                r.btnNew.PerformClick()
                r.Text1.Text = "Loire"
                r.List1.Focus()
                Assert.Equal("Bordeaux,Loire", Names(r.List1))
                ' The Norwegian description and the map go onto the new region, and picking
                ' Bordeaux saves them.
                r.btnNewLanguage.PerformClick()
                r.cboCountry1.SelectedItem = "Norwegian"
                r.Text2.Text = "Chenin country"
                r.btnOpenPic.PerformClick()
                r.List1.SelectedItem = "Bordeaux"
                ' The renamed Bordeaux region gets a map and loses it again, so its map ends NULL
                ' while the new region keeps its own.
                r.Text1.Text = "Bordeaux Rive Gauche"
                r.btnOpenPic.PerformClick()
                r.btnDeletePic.PerformClick()
                ' Index 1 is the new region, which shows its description and its map again.
                r.List1.SelectedIndex = 1
                Assert.Equal("Chenin country", r.Text2.Text)
                Assert.NotNull(r.Picture1.Image)
            End Sub)
        ' RegionMap IS NULL gives 1 for the renamed region and 0 for the region that has a map.
        Assert.Equal("Bordeaux Rive Gauche|France|1,Loire|France|0", Sql("Wine", "SELECT group_concat(WineRegion || '|' || WineCountry || '|' || (RegionMap IS NULL)) FROM WineRegion WHERE WineCountry = 'France'"))
        Assert.Equal("Norwegian|Chenin country", Sql("Wine", "SELECT Descriptionlanguage, Description FROM WineRegionDescription WHERE LineCounter = (SELECT LineCounter FROM WineRegion WHERE WineRegion = 'Loire')"))
        Run(Sub()
                ' The new region is still shown, so Delete removes it together with its
                ' description. No descriptions remain because the seeded regions have none.
                r.btnDelete.PerformClick()
                r.Close()
            End Sub)
        Assert.Equal("Bordeaux Rive Gauche|0", Sql("Wine", "SELECT group_concat(WineRegion), (SELECT count(*) FROM WineRegionDescription) FROM WineRegion WHERE WineCountry = 'France'"))
    End Sub
    <Fact>
    Public Sub WineyardsAreBrowsedKeptMailedOpenedAndShowTheirWines()
        ' The winery's internet address is this local page, so Connect Internet must open it.
        Dim site = Path.Combine(FreshDir("winery"), "margaux.htm")
        Opener(site)
        Dim pic = Path.Combine(FreshDir("bottles"), "margaux.png")
        Using b As New Drawing.Bitmap(10, 20)
            b.Save(pic, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' A file of an offered type that cannot be read as a picture.
        FileToOpen = Path.ChangeExtension(pic, ".pcx")
        File.WriteAllText(FileToOpen, "not a picture")
        Dim main = Start(Sub()
                             Seed()
                             ' Seeding adds one winery with an email and a site, a picture row
                             ' with a name but no image, and a third wine of that winery without a
                             ' type. It also ties the first wine to that winery and stores the
                             ' bottle PNG read from disk.
                             Sql("Wine", "INSERT INTO Wineyards (WineryCounter, WineryCountry, WineRegion, WineRegionID, WineryName, WineryEmail, WineryInternet) VALUES (1, 'France', 'Bordeaux', 1, 'Margaux Estate', 'estate@localhost', '" & site & "');" &
                                 "INSERT INTO WineyardPictures (WineryCounter, PictureName, PictureDescription) VALUES (1, 'Gate', 'The old gate');" &
                                 "INSERT INTO Wine (WineCounter, WineName, WineRegionID, WineryName, WineType) VALUES (3, 'Alter Ego', 1, 'Margaux Estate', NULL);" &
                                 "UPDATE Wine SET WineryName = 'Margaux Estate', WineryNameID = 1, WineBottlePic = readfile('" & pic & "') WHERE WineCounter = 1")
                         End Sub)
        Dim w = OpenWines(main)
        ' The Mosel wine is shown first, so a later load of the Bordeaux wine from the winery form
        ' is visible as a change.
        Run(Sub() w.List1.SelectedIndex = 1)
        Run(Sub() main.WineyardsToolStripMenuItem.PerformClick())
        Dim y = Shown(Of frmWineyards)()
        Run(Sub()
                y.cboCountry.SelectedItem = "France"
                Assert.Equal("Margaux Estate", Names(y.List1))
                ' A wine without a type is listed with the placeholder.
                Assert.Equal("Alter Ego,Chateau Margaux|????,Red", Names(y.List3) & "|" & Names(y.List3_1))
                ' The contact typed here is saved when New is clicked, and New then clears the
                ' field.
                y.txtYard3.Text = "Paul Pontallier"
                y.btnConnectInternet.PerformClick()
                ' The mail form opens with the winery's email as its recipient.
                y.btnConnectMail.PerformClick()
                Assert.Equal("estate@localhost", WindowsApplication1.My.MyProject.Forms.frmEmail.txtSendTo.Text)
                WindowsApplication1.My.MyProject.Forms.frmEmail.Close()
                y.btnNew.PerformClick()
                Assert.Equal("", y.txtYard3.Text)
                ' Once focus moves to the list, the new winery is listed after the first one
                ' rather than in name order.
                y.txtYard0.Text = "Chateau Latour"
                y.List1.Focus()
                Assert.Equal("Margaux Estate,Chateau Latour", Names(y.List1))
                ' A file that cannot be read as a picture stores nothing, as the map here and as the picture below.
                y.Tab1.SelectedTab = y.TabPage4
                y.btnNewMap.PerformClick()
                ' Picking the first winery saves the new one, with no map stored.
                y.List1.SelectedIndex = 0
            End Sub)
        Assert.Equal(site, Opened())
        ' count(WineryMap) counts only non-NULL maps, so 0 means the unreadable file stored
        ' nothing.
        Assert.Equal("Paul Pontallier|Margaux Estate,Chateau Latour|0", Sql("Wine", "SELECT (SELECT WineryContact FROM Wineyards WHERE WineryCounter = 1), group_concat(WineryName), count(WineryMap) FROM Wineyards WHERE WineRegionID = 1"))
        Run(Sub()
                ' A picture's new name and description are kept when another winery is chosen.
                Assert.Equal("Gate", y.txtPic0.Text)
                y.txtPic0.Text = "Gate house"
                y.txtPic1.Text = "Where the tour starts"
                y.Tab1.SelectedTab = y.TabPage3
                ' Open on the pictures tab gets the unreadable file as well, so the image stays
                ' NULL. The typed name and description are saved when index 1 is picked.
                y.btnOpen.PerformClick()
                y.List1.SelectedIndex = 1
                ' Index 1 is the new winery, which Delete removes.
                y.btnDelete.PerformClick()
                Assert.Equal("Margaux Estate", Names(y.List1))
                y.Tab1.SelectedTab = y.TabPage5
                ' On the wines tab, index 1 is the seeded Bordeaux wine. Clicked loads it into the
                ' wine form with its text, its price shown with two decimals, its one language and
                ' the bottle picture.
                y.List3.SelectedIndex = 1
                Clicked(y.List3)
                Assert.Equal("Chateau Margaux", w.Text1.Text)
                Assert.Equal("Dark and deep|500.00|English", w.txtWineText2.Text & "|" & w.txtWineText0.Text & "|" & Names(w.List2))
                Assert.NotNull(w.Picture1.Image)
            End Sub)
        Assert.Equal("Margaux Estate", Sql("Wine", "SELECT group_concat(WineryName) FROM Wineyards"))
        ' Only the first winery remains, and its picture row has the new texts and still no image.
        Assert.Equal("Gate house|Where the tour starts|1", Sql("Wine", "SELECT PictureName, PictureDescription, Picture IS NULL FROM WineyardPictures"))
    End Sub
    <Fact>
    Public Sub WineyardsPrintThisOrAllToThePreviewAndToWord()
        Dim office = FreshDir("office")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", office)
        Dim main = Start(Sub()
                             Seed()
                             ' Two wineries with contacts plus 80 Italian ones make 82 in all, so
                             ' printing all needs two pages while one winery needs one.
                             Sql("Wine", "INSERT INTO Wineyards (WineryCountry, WineRegion, WineRegionID, WineryName, WineryContact) VALUES ('France', 'Bordeaux', 1, 'Margaux Estate', 'Paul Pontallier'), ('Germany', 'Mosel', 2, 'Weingut Loosen', 'Ernst Loosen');" &
                                 "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 80) INSERT INTO Wineyards (WineryCountry, WineRegion, WineRegionID, WineryName) SELECT 'Italy', 'Tuscany', 3, 'Tenuta ' || i FROM n")
                         End Sub)
        OpenWines(main)
        Run(Sub() main.WineyardsToolStripMenuItem.PerformClick())
        Dim y = Shown(Of frmWineyards)()
        Dim docs As New List(Of String)
        ' All first: this is printed after it.
        For Each all In {True, False}
            For Each toPrinter In {True, False}
                Run(Sub()
                        y.cboCountry.SelectedItem = "France"
                        y.btnPrint.PerformClick()
                        ' Option1 prints all and Option0 the shown winery, while Option2 sends to
                        ' the preview and Option3 to a document. France is picked each round, so
                        ' the shown winery is always the French one.
                        y.Option1.Checked = all
                        y.Option0.Checked = Not all
                        y.Option3.Checked = Not toPrinter
                        y.Option2.Checked = toPrinter
                        y.btnStartPrinting.PerformClick()
                    End Sub)
                ' Only the document rounds add to docs, so it holds the full list first and the
                ' shown winery's sheet second.
                If Not toPrinter Then docs.Add(String.Join("|", LastDoc(office)))
            Next
        Next
        ' All, longer than a page, keeps its wineries when printed from the preview.
        Assert.Equal("2,2,1,1", String.Join(",", Previews.Zip(Reprints, Function(a, b) a & "," & b)))
        ' The full list has a row per winery giving its name, a tab and its country. The sheet has
        ' the shown winery's contact and none of the German winery.
        Assert.Contains("Margaux Estate" & vbTab & "France", docs(0))
        Assert.Contains("Weingut Loosen" & vbTab & "Germany", docs(0))
        Assert.Contains("Paul Pontallier", docs(1))
        Assert.DoesNotContain("Weingut Loosen", docs(1))
        Assert.Empty(Messages)
    End Sub
    <Fact>
    Public Sub TheWineyardOfAWineIsShownWithItsRegionsAndItsOwnText()
        Dim main = Start(Sub()
                             Seed()
                             ' Two wineries share the Bordeaux region, which has an English and a
                             ' Norwegian description, and the first wine is tied to one of them.
                             Sql("Wine", "INSERT INTO Wineyards (WineryCountry, WineRegion, WineRegionID, WineryName, WineryDescription) VALUES ('France', 'Bordeaux', 1, 'Margaux Estate', 'First growth since 1855'), ('France', 'Bordeaux', 1, 'Chateau Palmer', 'Third growth');" &
                                 "INSERT INTO WineRegionDescription (LineCounter, Descriptionlanguage, Description) VALUES (1, 'English', 'Gravel and Cabernet'), (1, 'Norwegian', 'Grus og Cabernet');" &
                                 "UPDATE Wine SET WineryName = 'Margaux Estate' WHERE WineCounter = 1")
                         End Sub)
        Dim w = OpenWines(main)
        ' The first wine is shown on opening, so Show opens its winery with the English region
        ' description and the winery's own text.
        Run(Sub() w.btnShow.PerformClick())
        Dim show = Shown(Of frmWineyardShow)()
        Run(Sub()
                Assert.EndsWith(": Margaux Estate", show.Text)
                Assert.EndsWith(" Margaux Estate", show.Label2.Text)
                Assert.Equal("Gravel and Cabernet", show.Text0.Text)
                Assert.Equal("First growth since 1855", show.Text1.Text)
                show.Close()
                ' Another winery of the region, picked with the Winery button, is shown once the pick is left.
                w.cmdWinery.PerformClick()
                Clicked(w.cboRegion_1)
                ' The region pick fills the winery box with both wineries of the region, in the
                ' order they were added.
                Assert.Equal("Margaux Estate,Chateau Palmer", Names(w.cboWineyard))
                w.cboWineyard.SelectedItem = "Chateau Palmer"
                ' Moving focus from the box to the button commits the pick, so Show opens the
                ' second winery.
                w.cboWineyard.Focus()
                w.btnShow.Focus()
                w.btnShow.PerformClick()
            End Sub)
        show = Shown(Of frmWineyardShow)()
        Run(Sub()
                Assert.EndsWith(": Chateau Palmer", show.Text)
                Assert.Equal("Third growth", show.Text1.Text)
                show.Close()
                ' A region without wineries leaves the pick empty, and the winery stays.
                w.cmdWinery.PerformClick()
                ' Mosel has no wineries, so the box empties, and leaving it keeps the last winery
                ' in Text4.
                w.cboCountry_1.Text = "Germany"
                w.cboRegion_1.SelectedItem = "Mosel"
                Clicked(w.cboRegion_1)
                Assert.Equal("", Names(w.cboWineyard))
                w.cboWineyard.Focus()
                w.btnShow.Focus()
                Assert.Equal("Chateau Palmer", w.Text4.Text)
            End Sub)
    End Sub
End Class
