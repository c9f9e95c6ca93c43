''' <summary>The cigar window (toolbar Cigar) and the screens of its Cigars menu.</summary>
Public Class CigarTests
    Private Shared Function OpenCigars(main As MDIRecipe) As frmCigars
        Run(Sub() main.CigarToolStripButton.PerformClick())
        Return Child(Of frmCigars)()
    End Function

    ' Opens a screen of the Cigars menu (shown while the cigar window is open) and waits until the
    ' window manager has activated it, which fills its lists.
    Private Shared Function OpenFromMenu(Of T As Form)(item As Func(Of MDIRecipe, ToolStripMenuItem)) As T
        Dim main = Start()
        OpenCigars(main)
        Run(Sub() item(main).PerformClick())
        For i = 1 To 20
            Threading.Thread.Sleep(100)
            Run(Sub() Application.DoEvents())
        Next
        Return Child(Of T)()
    End Function

    <Fact>
    Public Sub TheCigarWindowListsTheCigarsOfTheLanguageAndSavesAnEdit()
        Dim main = Start(Sub() Sql("Cigars", "INSERT INTO Cigars (CigarLanguage, CigarName, CigarBrand) VALUES ('English', 'Lancero', 'Cohiba'), ('English', 'Especial', 'Cohiba'), ('Spanish', 'Numero 2', 'Montecristo')"))
        Dim frm = OpenCigars(main)
        Run(Sub()
                Assert.True(main.CigarMenu.Visible)
                Assert.Equal({"Especial", "Lancero"}, frm.List1.Items.Cast(Of String)())
                frm.cboLanguage_0.Text = "ALL"
                frm.cmdLanguage.PerformClick()
                Assert.Equal(3, frm.List1.Items.Count)
                frm.List1.SelectedIndex = frm.List1.Items.IndexOf("Lancero")
                Assert.Equal("Cohiba", frm.cboBrand_1.Text)
                frm.cboBrand_1.Text = "Davidoff"
                frm.Text11.Text = "12"
                frm.Close()
            End Sub)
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
                frm.List1.Focus()
                Assert.Equal(2, frm.List1.Items.Count)
            End Sub)
        Assert.Equal("English|Robusto|3", Sql("Cigars", "SELECT CigarLanguage, CigarType, CigarTypeID FROM Cigars WHERE CigarName = 'Robusto Supremo'"))
        Run(Sub()
                frm.List1.SelectedIndex = frm.List1.Items.IndexOf("Lancero")
                frm.cmdDelete.PerformClick()
                Assert.Equal({"Robusto Supremo"}, frm.List1.Items.Cast(Of String)())
            End Sub)
        Assert.Equal("Robusto Supremo", Sql("Cigars", "SELECT group_concat(CigarName) FROM Cigars"))
    End Sub

    <Theory>
    <InlineData("CigarType")>
    <InlineData("CigarBrand")>
    <InlineData("CigarGroup")>
    Public Sub TypesBrandsAndGroupsAreAddedEditedAndDeleted(table As String)
        Dim frm As Form
        Select Case table
            Case "CigarType" : frm = OpenFromMenu(Of frmCigarType)(Function(m) m.CigarTypesToolStripMenuItem1)
            Case "CigarBrand" : frm = OpenFromMenu(Of frmCigarBrand)(Function(m) m.CigarBrandsToolStripMenuItem1)
            Case Else : frm = OpenFromMenu(Of frmCigarGroup)(Function(m) m.CigarGroupsToolStripMenuItem1)
        End Select
        Dim list = CType(frm.Controls.Find("List1", True)(0), ListBox)
        Dim name = frm.Controls.Find("TextBox1", True)(0), note = frm.Controls.Find("TextBox2", True)(0)
        Dim count = CInt(Sql("Cigars", "SELECT count(*) FROM " & table))
        Dim second = Sql("Cigars", "SELECT " & table & " FROM " & table & " ORDER BY " & table & " LIMIT 1 OFFSET 1")
        Run(Sub()
                Assert.Equal(count, list.Items.Count)
                CType(frm.Controls.Find("btnNew", True)(0), Button).PerformClick()
                name.Text = "Aaa New"
                note.Text = "A note"
                list.SelectedIndex = 1
                note.Text = "Edited"
                list.SelectedIndex = 0
            End Sub)
        Assert.Equal("Aaa New|A note", Sql("Cigars", "SELECT " & table & ", " & table & "Note FROM " & table & " WHERE RecordNo > " & count))
        Assert.Equal("Edited", Sql("Cigars", "SELECT " & table & "Note FROM " & table & " WHERE " & table & " = '" & second & "'"))
        Run(Sub()
                list.SelectedIndex = 1
                CType(frm.Controls.Find("btnDelete", True)(0), Button).PerformClick()
                Assert.Equal(count, list.Items.Count)
            End Sub)
        Assert.Equal("0", Sql("Cigars", "SELECT count(*) FROM " & table & " WHERE " & table & " = '" & second & "'"))
    End Sub
End Class
