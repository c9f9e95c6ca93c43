''' <summary>The cigar window (toolbar Cigar) and the screens of its Cigars menu.</summary>
Public Class CigarTests
    Private Shared Function OpenCigars(main As MDIRecipe) As frmCigars
        Run(Sub() main.CigarToolStripButton.PerformClick())
        Return Child(Of frmCigars)()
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
End Class
