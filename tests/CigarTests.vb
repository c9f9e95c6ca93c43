''' <summary>The cigar window (toolbar Cigar) and the screens of its Cigars menu.</summary>
Public Class CigarTests
    ' Lets the window manager activate the window just opened (activation fills its lists).
    Private Shared Sub Settle()
        ' 20 rounds of 100 ms give the message loop about two seconds, pumped on the form's thread
        ' through Run, so the new window's activation handlers have run before the test reads its
        ' controls.
        For i = 1 To 20
            Threading.Thread.Sleep(100)
            Run(Sub() Application.DoEvents())
        Next
    End Sub

    Private Shared Function OpenCigars(main As MDIRecipe) As frmCigars
        ' The toolbar button is clicked, and then Settle lets the window activate. Child(Of
        ' frmCigars) can find the window only after that.
        Run(Sub() main.CigarToolStripButton.PerformClick())
        Settle()
        Return Child(Of frmCigars)()
    End Function

    ' Opens a screen of the Cigars menu, which shows while the cigar window is open.
    Private Shared Function OpenFromMenu(Of T As Form)(item As Func(Of MDIRecipe, ToolStripMenuItem), Optional again As Boolean = False, Optional prepare As Action = Nothing) As T
        ' With again set, the running main form is reused and Start is not called again. The data
        ' and open windows from the earlier steps of the same test stay in place, and prepare is
        ' not run.
        Dim main = WindowsApplication1.My.MyProject.Forms.MDIRecipe
        If Not again Then
            main = Start(prepare)
            ' The Cigars menu is only shown while the cigar window is open, so the cigar window is
            ' opened before the menu item is clicked.
            OpenCigars(main)
        End If
        Run(Sub() item(main).PerformClick())
        Settle()
        Return Child(Of T)()
    End Function

    <Fact>
    Public Sub TheCigarWindowListsTheCigarsOfTheLanguageAndSavesAnEdit()
        ' Two English cigars and one Spanish one are added, so the language filter is visible in
        ' the list counts: 2 for English, 3 for ALL.
        Dim main = Start(Sub() Sql("Cigars", "INSERT INTO Cigars (CigarLanguage, CigarName, CigarBrand) VALUES ('English', 'Lancero', 'Cohiba'), ('English', 'Especial', 'Cohiba'), ('Spanish', 'Numero 2', 'Montecristo')"))
        Dim frm = OpenCigars(main)
        Run(Sub()
                Assert.True(main.CigarMenu.Visible)
                ' Only the English cigars are listed at first, in name order: Especial before
                ' Lancero, although Lancero was inserted first.
                Assert.Equal({"Especial", "Lancero"}, frm.List1.Items.Cast(Of String)())
                frm.cboLanguage_0.Text = "ALL"
                frm.cmdLanguage.PerformClick()
                Assert.Equal(3, frm.List1.Items.Count)
                frm.List1.SelectedIndex = frm.List1.Items.IndexOf("Lancero")
                ' Selecting a list entry loads its record into the edit controls. Changing them
                ' and then closing the window is what saves the edit.
                Assert.Equal("Cohiba", frm.cboBrand_1.Text)
                frm.cboBrand_1.Text = "Davidoff"
                frm.Text11.Text = "12"
                frm.Close()
            End Sub)
        ' The expected result holds both the new brand name and a CigarBrandID of 5. Changing the
        ' brand text therefore also stores the brand's number, and the stock typed into Text11 is
        ' stored as CigarsInStock.
        Assert.Equal("Davidoff|5|12", Sql("Cigars", "SELECT CigarBrand, CigarBrandID, CigarsInStock FROM Cigars WHERE CigarName = 'Lancero'"))
    End Sub

    <Fact>
    Public Sub NewAddsACigarAndDeleteRemovesIt()
        Dim main = Start(Sub() Sql("Cigars", "INSERT INTO Cigars (CigarLanguage, CigarName) VALUES ('English', 'Lancero')"))
        Dim frm = OpenCigars(main)
        Run(Sub()
                frm.cmdNew.PerformClick()
                frm.Text1.Text = "Robusto Supremo"
                frm.cboType_1.Text = "Robusto"
                ' Moving focus back to the list is what stores the new cigar, so the list then
                ' holds 2 entries.
                frm.List1.Focus()
                Assert.Equal(2, frm.List1.Items.Count)
            End Sub)
        ' The new cigar takes the window's current language, English. The type chosen by name is
        ' stored with its number, here 3.
        Assert.Equal("English|Robusto|3", Sql("Cigars", "SELECT CigarLanguage, CigarType, CigarTypeID FROM Cigars WHERE CigarName = 'Robusto Supremo'"))
        Run(Sub()
                frm.List1.SelectedIndex = frm.List1.Items.IndexOf("Lancero")
                frm.cmdDelete.PerformClick()
                Assert.Equal({"Robusto Supremo"}, frm.List1.Items.Cast(Of String)())
            End Sub)
        ' group_concat joins every remaining name with commas, so the single name shows that
        ' exactly one row is left: Lancero is deleted.
        Assert.Equal("Robusto Supremo", Sql("Cigars", "SELECT group_concat(CigarName) FROM Cigars"))
    End Sub

    <Theory>
    <InlineData("CigarType")>
    <InlineData("CigarBrand")>
    <InlineData("CigarGroup")>
    Public Sub TypesBrandsAndGroupsAreAddedEditedAndDeleted(table As String)
        ' The three screens are handled through Form and Controls.Find, by the control names they
        ' share (List1, TextBox1, TextBox2, btnNew, btnDelete). One body therefore serves every
        ' table named in the InlineData.
        Dim frm As Form
        Select Case table
            Case "CigarType" : frm = OpenFromMenu(Of frmCigarType)(Function(m) m.CigarTypesToolStripMenuItem1)
            Case "CigarBrand" : frm = OpenFromMenu(Of frmCigarBrand)(Function(m) m.CigarBrandsToolStripMenuItem1)
            Case Else : frm = OpenFromMenu(Of frmCigarGroup)(Function(m) m.CigarGroupsToolStripMenuItem1)
        End Select
        Dim list = CType(frm.Controls.Find("List1", True)(0), ListBox)
        Dim name = frm.Controls.Find("TextBox1", True)(0), note = frm.Controls.Find("TextBox2", True)(0)
        ' count and second are read before any change. count is the number of existing rows.
        ' second is the name of the second row in name order, LIMIT 1 OFFSET 1, and it is the row
        ' the edit and the delete below are expected to hit.
        Dim count = CInt(Sql("Cigars", "SELECT count(*) FROM " & table))
        Dim second = Sql("Cigars", "SELECT " & table & " FROM " & table & " ORDER BY " & table & " LIMIT 1 OFFSET 1")
        Run(Sub()
                Assert.Equal(count, list.Items.Count)
                CType(frm.Controls.Find("btnNew", True)(0), Button).PerformClick()
                name.Text = "Aaa New"
                note.Text = "A note"
                ' Moving the selection away from the new entry stores it. The note typed next is
                ' expected to land on the row named second, and moving back to index 0 stores that
                ' edit.
                list.SelectedIndex = 1
                note.Text = "Edited"
                list.SelectedIndex = 0
            End Sub)
        ' The new row is found by RecordNo greater than the old count. This takes it that each
        ' RecordNo is at most the row count before the insert.
        Assert.Equal("Aaa New|A note", Sql("Cigars", "SELECT " & table & ", " & table & "Note FROM " & table & " WHERE RecordNo > " & count))
        Assert.Equal("Edited", Sql("Cigars", "SELECT " & table & "Note FROM " & table & " WHERE " & table & " = '" & second & "'"))
        Run(Sub()
                list.SelectedIndex = 1
                CType(frm.Controls.Find("btnDelete", True)(0), Button).PerformClick()
                ' One row was added and one deleted, so the list is back to the starting count.
                ' The next query checks that the deleted row was the one named second.
                Assert.Equal(count, list.Items.Count)
            End Sub)
        Assert.Equal("0", Sql("Cigars", "SELECT count(*) FROM " & table & " WHERE " & table & " = '" & second & "'"))
        ' A note edited just before Close is kept.
        Dim last As String = Nothing
        Run(Sub()
                list.SelectedIndex = list.Items.Count - 1
                ' The name is read from the screen after selecting the last entry, because the row
                ' that ends up last depends on the list's order.
                last = name.Text
                note.Text = "Kept on close"
                frm.Close()
            End Sub)
        Assert.Equal("Kept on close", Sql("Cigars", "SELECT " & table & "Note FROM " & table & " WHERE " & table & " = '" & last & "'"))
    End Sub

    <Fact>
    Public Sub AManufacturerIsAddedWithAPictureAndFoundByCountry()
        Dim frm = OpenFromMenu(Of frmCigarManufactur)(Function(m) m.CigarManufacturToolStripMenuItem1)
        ' The bitmap is 8 by 6 pixels and written to the temp folder. Its file length is compared
        ' later with the stored picture's length to show the bytes are stored unchanged.
        Dim picture = Path.Combine(Path.GetTempPath(), "CigarTests-label.bmp")
        Using bmp As New Drawing.Bitmap(8, 6)
            bmp.Save(picture, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Run(Sub()
                frm.btnNew.PerformClick()
                frm.TextBox1.Text = "Habanos"
                frm.cboCountry1.Text = "Spain"
                frm.TextBox5.Text = "info@habanos.example"
                frm.TextBox8.Text = "Since 1994"
            End Sub)
        ' FileToOpen is set outside Run, between the two blocks, so it is in place before the
        ' picture button is clicked.
        FileToOpen = picture
        Run(Sub()
                frm.btnNewPic.PerformClick()
                Assert.NotNull(frm.Picture1.Image)
                frm.Close()
            End Sub)
        ' SQLite's length() of the picture column gives its byte count, which must equal the size
        ' of the bitmap file.
        Assert.Equal("Habanos|Spain|info@habanos.example|Since 1994|" & New FileInfo(picture).Length,
                     Sql("Cigars", "SELECT CigarManufactur, CigarManufacturCountry, CigarManufacturEmail, CigarManufacturHistory, length(CigarManufacturPicture) FROM CigarManufactur"))
        ' The manufacturer screen is opened again on the running program, so the record saved on
        ' Close must be read back from the database.
        frm = OpenFromMenu(Of frmCigarManufactur)(Function(m) m.CigarManufacturToolStripMenuItem1, again:=True)
        Run(Sub()
                ' The country filter is tried with a country that has no manufacturer (empty list)
                ' and then with Spain. Selecting Habanos in the list also fills its e-mail and
                ' picture.
                frm.cboCountry0.SelectedItem = "Italy"
                Assert.Empty(frm.List1.Items)
                frm.cboCountry0.SelectedItem = "Spain"
                Assert.Equal({"Habanos"}, frm.List1.Items.Cast(Of String)())
                Assert.Equal("info@habanos.example", frm.TextBox5.Text)
                Assert.NotNull(frm.Picture1.Image)
            End Sub)
    End Sub

    <Fact>
    Public Sub ASupplierIsAddedEditedAndDeleted()
        ' prepare runs before the program starts, so the supplier screen lists Tabak Shop when it
        ' first opens.
        Dim frm = OpenFromMenu(Of frmCigarSupplier)(Function(m) m.CigarSuppliersToolStripMenuItem1, prepare:=Sub() Sql("Cigars", "INSERT INTO CigarSupplier (SupplierName) VALUES ('Tabak Shop')"))
        Run(Sub()
                Assert.Equal({"Tabak Shop"}, frm.List1.Items.Cast(Of String)())
                frm.btnNew.PerformClick()
                frm.TextBox1.Text = "Havana House"
                frm.TextBox3.Text = "555-1234"
                frm.TextBox5.Text = "shop@havana.example"
                ' Selecting the other entry stores the new supplier. Reading TextBox1 back after
                ' that checks that index 1 is the new Havana House record, where the comment is
                ' then typed.
                frm.List1.SelectedIndex = 1
                Assert.Equal("Havana House", frm.TextBox1.Text)
                frm.TextBox7.Text = "Closed on Mondays"
                frm.List1.SelectedIndex = 0
            End Sub)
        ' Fields are joined with | and rows by line breaks. Line breaks are turned into vbLf so
        ' the text compares the same on any line-ending convention. Tabak Shop's three empty
        ' columns come out as its trailing bars.
        Assert.Equal("Havana House|555-1234|shop@havana.example|Closed on Mondays" & vbLf & "Tabak Shop|||",
                     Sql("Cigars", "SELECT SupplierName, SupplierPhone, SupplierEmail, SupplierComments FROM CigarSupplier ORDER BY SupplierName").Replace(vbCrLf, vbLf))
        Run(Sub()
                frm.List1.SelectedIndex = 1
                frm.btnDelete.PerformClick()
                Assert.Equal({"Tabak Shop"}, frm.List1.Items.Cast(Of String)())
            End Sub)
        Assert.Equal("Tabak Shop", Sql("Cigars", "SELECT group_concat(SupplierName) FROM CigarSupplier"))
    End Sub

    <Fact>
    Public Sub HelpOfManufacturersAndSuppliersShowsTheirHelpText()
        Dim frm = OpenFromMenu(Of frmCigarManufactur)(Function(m) m.CigarManufacturToolStripMenuItem1)
        Run(Sub() frm.btnHelp.PerformClick())
        ' The help window's Label1 shows the name of the form whose Help button was pressed.
        Assert.Equal("frmCigarManufactur", Run(Function() WindowsApplication1.My.MyProject.Forms.frmHelp.Label1.Text))
        Run(Sub() WindowsApplication1.My.MyProject.Forms.frmHelp.Close())
        Dim supplier = OpenFromMenu(Of frmCigarSupplier)(Function(m) m.CigarSuppliersToolStripMenuItem1, again:=True)
        Run(Sub() supplier.cmdHelp.PerformClick())
        Assert.Equal("frmCigarSupplier", Run(Function() WindowsApplication1.My.MyProject.Forms.frmHelp.Label1.Text))
        ' The help buttons must not open the e-mail form.
        Assert.Null(Child(Of frmEmail)())
    End Sub

    <Fact>
    Public Sub ARatingIsAddedEditedAndDeleted()
        Dim frm = OpenFromMenu(Of frmRatings)(Function(m) m.CigarRatiToolStripMenuItem, prepare:=Sub() Sql("Cigars", "INSERT INTO CigarRatings (RatingNo, RatingText) VALUES ('80', 'Good')"))
        Run(Sub()
                Assert.Equal({"80"}, frm.List1.Items.Cast(Of String)())
                Assert.Equal("Good", frm.TextBox2.Text)
                frm.btnNew.PerformClick()
                frm.TextBox1.Text = "95"
                ' Selecting index 1 both stores the new rating 95 and moves to it, so TextBox2
                ' shows its stored description.
                frm.List1.SelectedIndex = 1
                ' The new rating was stored without the description shown before New.
                Assert.Equal("", frm.TextBox2.Text)
                frm.TextBox2.Text = "Outstanding"
                frm.List1.SelectedIndex = 0
            End Sub)
        ' The new rating gets the description Outstanding, typed after it was reselected, and the
        ' 80 row keeps Good.
        Assert.Equal("80|Good" & vbLf & "95|Outstanding", Sql("Cigars", "SELECT RatingNo, RatingText FROM CigarRatings ORDER BY RatingNo"))
        Run(Sub()
                frm.List1.SelectedIndex = 1
                frm.btnDelete.PerformClick()
                Assert.Equal({"80"}, frm.List1.Items.Cast(Of String)())
            End Sub)
        Assert.Equal("80", Sql("Cigars", "SELECT group_concat(RatingNo) FROM CigarRatings"))
    End Sub

    <Fact>
    Public Sub ATipIsWrittenInItsCategoryAndMailed()
        ' The GUID makes the tip text unique. Mails(text).Single() then finds exactly the one
        ' message this test sent, even if other mails exist.
        Dim text = "Keep the humidor at 70 percent " & Guid.NewGuid().ToString("N")
        Dim frm = OpenFromMenu(Of frmCigarTips)(Function(m) m.CigarBrandsToolStripMenuItem, prepare:=Sub()
                                                                                                          ' UseOutlook is switched off in the Main database,
                                                                                                          ' and the test then expects the program's own
                                                                                                          ' frmEmail to be used.
                                                                                                          Sql("Main", "UPDATE MyRec SET UseOutlook = 0")
                                                                                                          Sql("Cigars", "INSERT INTO CigarTips (Language, CategoryNo, CategoryText, TipsName) VALUES ('English', '1', 'Storing', 'Cedar')")
                                                                                                          ' A Norwegian category with the same CategoryNo 1 as
                                                                                                          ' the English Storing category is added for the
                                                                                                          ' language check further down.
                                                                                                          Sql("Cigars", "INSERT INTO CigarTipsCategory (CategoryNo, Language, CategoryText) VALUES (1, 'Norwegian', 'Oppbevaring')")
                                                                                                      End Sub)
        Run(Sub()
                frm.cboCategory0.SelectedItem = "Storing"
                Assert.Equal({"Cedar"}, frm.List1.Items.Cast(Of String)())
                frm.btnNew.PerformClick()
                frm.TextBox1.Text = "Humidity"
                frm.TextBox2.Text = "A smoker"
                frm.TextBox3.Text = text
                ' Pressing New a second time stores Humidity with its source and text before
                ' starting Cellar. Cellar is then stored by the list selection with no source,
                ' which the expected empty last field shows.
                frm.btnNew.PerformClick()
                frm.TextBox1.Text = "Cellar"
                frm.List1.SelectedIndex = 0
                frm.cboCategory0.SelectedItem = "Cutting"
                ' Switching to another category and back reloads the list from the database.
                ' Cellar is listed after Humidity, which is not name order.
                frm.cboCategory0.SelectedItem = "Storing"
                Assert.Equal({"Cedar", "Humidity", "Cellar"}, frm.List1.Items.Cast(Of String)())
            End Sub)
        Assert.Equal("English|1|Storing|A smoker" & vbLf & "English|1|Storing|", Sql("Cigars", "SELECT Language, CategoryNo, CategoryText, TipSource FROM CigarTips WHERE TipsName IN ('Humidity', 'Cellar') ORDER BY RecordNo"))
        Run(Sub()
                frm.List1.SelectedIndex = 1
                frm.btnMail.PerformClick()
                Dim mail = Child(Of frmEmail)()
                Assert.Contains(text, mail.txtBody.Text)
                mail.txtSendTo.Text = "friend@example.com"
                mail.txtSubject.Text = "A cigar tip"
                mail.btnSend.PerformClick()
            End Sub)
        ' Single fails if no mail, or more than one mail, holds the text. The body is expected to
        ' name the tip by its TipsName, here Humidity.
        Dim sent = Mails(text).Single()
        Assert.Contains("Tip Name: Humidity", sent)
        Assert.Contains("friend@example.com", sent)
        ' The categories of each language share their CategoryNo; the tip is filed under that number.
        Run(Sub()
                ' After switching to Norwegian, the new tip Fukt is filed under CategoryNo 1 with
                ' the Norwegian category text Oppbevaring.
                frm.cboLanguage0.SelectedItem = "Norwegian"
                frm.btnNew.PerformClick()
                frm.TextBox1.Text = "Fukt"
                frm.List1.SelectedIndex = 0
            End Sub)
        Assert.Equal("Norwegian|1|Oppbevaring", Sql("Cigars", "SELECT Language, CategoryNo, CategoryText FROM CigarTips WHERE TipsName = 'Fukt'"))
        ' A tip text edited just before Close is kept.
        Run(Sub()
                ' TextBox3 is edited and the window closed with no list selection in between, so
                ' only the save on Close can store the text.
                frm.TextBox3.Text = "Keep it damp"
                frm.Close()
            End Sub)
        Assert.Equal("Keep it damp", Sql("Cigars", "SELECT TipsText FROM CigarTips WHERE TipsName = 'Fukt'"))
    End Sub

    <Fact>
    Public Sub ANewTipCategoryTakesTipsAndIsDeleted()
        Dim frm = OpenFromMenu(Of frmCigarTips)(Function(m) m.CigarBrandsToolStripMenuItem)
        Run(Sub()
                ' The categories are managed on the second tab. The English language is expected
                ' to start with 4 categories.
                frm.Tab1.SelectedTab = frm.TabPage2
                frm.cboLanguage2.SelectedItem = "English"
                Assert.Equal(4, frm.List2.Items.Count)
                frm.btnNewCategory.PerformClick()
                frm.TextBox4.Text = "Pairing"
                frm.TextBox5.Text = "With a drink"
                ' Selecting another entry stores the new category, so the list grows to 5. The
                ' query below expects it under RecordNumber 5.
                frm.List2.SelectedIndex = 1
                Assert.Equal(5, frm.List2.Items.Count)
                frm.Close()
            End Sub)
        Assert.Equal("English|Pairing|With a drink", Sql("Cigars", "SELECT Language, CategoryText, CategoryDes FROM CigarTipsCategory WHERE RecordNumber = 5"))
        frm = OpenFromMenu(Of frmCigarTips)(Function(m) m.CigarBrandsToolStripMenuItem, again:=True)
        Run(Sub()
                frm.cboCategory0.SelectedItem = "Pairing"
                frm.btnNew.PerformClick()
                ' The new tip's own language and category boxes (suffix 1) are set to the new
                ' category. The filter boxes (suffix 0) then show it under Pairing once the list
                ' is reloaded.
                frm.cboLanguage1.SelectedItem = "English"
                frm.cboCategory1.SelectedItem = "Pairing"
                frm.TextBox1.Text = "Port"
                frm.List1.SelectedIndex = 0
                frm.cboCategory0.SelectedItem = "Storing"
                frm.cboCategory0.SelectedItem = "Pairing"
                Assert.Equal({"Port"}, frm.List1.Items.Cast(Of String)())
                frm.Tab1.SelectedTab = frm.TabPage2
                frm.cboLanguage2.SelectedItem = "English"
                frm.List2.SelectedItem = "Pairing"
                frm.btnDeleteCategory.PerformClick()
                ' After the delete, the four categories are listed in name order.
                Assert.Equal({"Cutting", "Lighting", "Smoking", "Storing"}, frm.List2.Items.Cast(Of String)())
            End Sub)
        Assert.Equal("Cutting,Lighting,Smoking,Storing", Sql("Cigars", "SELECT group_concat(CategoryText) FROM (SELECT CategoryText FROM CigarTipsCategory ORDER BY 1)"))
    End Sub

    ' Another Cigars database in the program folder: a copy of Cigars.accdb without cigars, picked as the target.
    Private Shared Function OpenTransfer(Optional prepare As Action = Nothing) As frmTransferCigars
        ' prepare runs first, so the copy also holds any cigars it inserted. The DELETE then
        ' empties the Cigars table of the copy only, and its other tables stay as in the original.
        Dim cigars = OpenCigars(Start(Sub()
                                          prepare?.Invoke()
                                          File.Copy(Path.Combine(Folder, "Cigars.accdb"), Path.Combine(Folder, "Cigars_Other.accdb"), True)
                                          Other("DELETE FROM Cigars")
                                      End Sub))
        Run(Sub() cigars.cmdTransfer.PerformClick())
        Settle()
        Dim frm = Child(Of frmTransferCigars)()
        Run(Sub()
                ' Source and target are chosen by file name, so the target is the emptied copy.
                frm.cboDatabase0.SelectedItem = "Cigars.accdb"
                frm.cboDatabase1.SelectedItem = "Cigars_Other.accdb"
            End Sub)
        Return frm
    End Function

    Private Shared Function Other(statement As String) As String
        Return Sql("Cigars_Other", statement)
    End Function

    <Fact>
    Public Sub TheCigarsOfALanguageAreTransferredToAnotherCigarsDatabase()
        Dim colour = NewColour()
        ' The label picture is stored as a hex blob of a picture in a new colour. The test reads
        ' the colour back from the target to show the picture bytes were copied.
        Dim frm = OpenTransfer(Sub() Sql("Cigars", "INSERT INTO Cigars (CigarLanguage, CigarName, CigarBrand, CigarBrandID, CigarComments, CigarLabelPicture) VALUES " &
                                                   "('English', 'Lancero', 'Cohiba', 1, 'Long and thin', X'" & ColourHex(colour) & "'), ('English', 'Especial', 'Cohiba', 1, '', NULL), ('Spanish', 'Numero 2', 'Montecristo', 2, '', NULL)"))
        Run(Sub()
                frm.cboLanguage0.SelectedItem = "English"
                ' txtTransfer counts the cigars of the chosen language: the two English ones.
                Assert.Equal("2", frm.txtTransfer.Text)
            End Sub)
        ' The user opens the cigar types and closes them again: back in the transfer window, the choices stay.
        Dim types = OpenFromMenu(Of frmCigarType)(Function(m) m.CigarTypesToolStripMenuItem1, again:=True)
        Run(Sub() types.Close())
        Settle()
        Run(Sub()
                Assert.Equal("Cigars_Other.accdb", frm.cboDatabase1.SelectedItem)
                Assert.Equal("English", frm.cboLanguage0.SelectedItem)
                frm.btnStart1.PerformClick()
                Assert.True(frm.lblDone.Visible)
            End Sub)
        ' Both English cigars reach the target with their brand, brand number and comment.
        ' Especial's empty comment leaves a trailing bar.
        Assert.Equal("English|Especial|Cohiba|1|" & vbLf & "English|Lancero|Cohiba|1|Long and thin",
                     Other("SELECT CigarLanguage, CigarName, CigarBrand, CigarBrandID, CigarComments FROM Cigars ORDER BY CigarName"))
        Assert.Equal(colour.ToArgb(), ColourOf(Other("SELECT hex(CigarLabelPicture) FROM Cigars WHERE CigarName = 'Lancero'")))
        ' The source still has all three cigars: transferring copies and does not move.
        Assert.Equal("3", Sql("Cigars", "SELECT count(*) FROM Cigars"))
        ' Chosen the other way round, the target list shows the cigars of the target database.
        Run(Sub()
                frm.cboDatabase0.SelectedItem = "Cigars_Other.accdb"
                frm.cboDatabase1.SelectedItem = "Cigars.accdb"
                ' cboDrinks1 lists the cigars of the target, now Cigars.accdb, with all three
                ' names in name order.
                Assert.Equal({"Especial", "Lancero", "Numero 2"}, frm.cboDrinks1.Items.Cast(Of String)())
            End Sub)
        ' The transfer is expected to end without any message shown.
        Assert.Empty(Messages)
    End Sub

    <Theory>
    <InlineData("Type")>
    <InlineData("Group")>
    <InlineData("Brand")>
    Public Sub EveryCigarOfTheChosenTypeGroupOrBrandIsTransferred(choice As String)
        ' Petit Corona has no brand number: its copy fails and leaves no half row before the cigars after it.
        Dim frm = OpenTransfer(Sub() Sql("Cigars", "INSERT INTO Cigars (CigarLanguage, CigarName, CigarType, CigarTypeID, CigarGroup, CigarGroupID, CigarBrand, CigarBrandID) VALUES " &
                                                   "('English', 'Petit Corona', 'Robusto', 3, 'Hand-made', 1, 'Cohiba', NULL), ('English', 'Lancero', 'Robusto', 3, 'Hand-made', 1, 'Cohiba', 1), ('English', 'Especial', 'Robusto', 3, 'Hand-made', 1, 'Cohiba', 1), " &
                                                   "('English', 'Numero 2', 'Torpedo', 6, 'Cigarillos', 3, 'Montecristo', 2)"))
        ' The button used depends on the choice: btnStart3 for type, btnStart5 for group,
        ' btnStart6 for brand. Each is paired with the combo box it reads.
        Run(Sub()
                Select Case choice
                    Case "Type"
                        frm.cboType0.SelectedItem = "Robusto"
                        frm.btnStart3.PerformClick()
                    Case "Group"
                        frm.cboGroup0.SelectedItem = "Hand-made"
                        frm.btnStart5.PerformClick()
                    Case Else
                        frm.cboBrand0.SelectedItem = "Cohiba"
                        frm.btnStart6.PerformClick()
                End Select
                ' For type or group, the three Robusto, Hand-made cigars are counted, Petit Corona
                ' among them. For brand the count is 2, so Petit Corona, with no brand number, is
                ' not counted there.
                Assert.Equal(If(choice = "Brand", "2", "3"), frm.txtTransfer.Text)
                Assert.True(frm.lblDone.Visible)
            End Sub)
        ' Only Especial and Lancero reach the target. Petit Corona's copy leaves no row, and
        ' Numero 2 does not match any of the choices.
        Assert.Equal("Especial,Lancero", Other("SELECT group_concat(CigarName) FROM (SELECT CigarName FROM Cigars ORDER BY 1)"))
    End Sub
End Class
