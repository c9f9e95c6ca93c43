''' <summary>The drinks screens (frmDrinks and the forms of the Drinks menu).</summary>
Public Class DrinkTests
    Private Shared Sub AddDrinks()
        Sql("Drinks", "INSERT INTO Drinks (DrinkName, DrinkType, DrinkGroup, DrinkCountry, DrinkLanguage, DrinkAuthor, DrinkRecipe, DrinksServes) VALUES " &
            "('Vodka Martini', 'Vodka', 'Cocktails', 'USA', 'English', 'N/A', '6 cl vodka, 1 cl vermouth, an olive', 1), " &
            "('Akevitt Toddy', 'Liqueur', 'Hot Drinks', 'Norway', 'Norwegian', 'N/A', '4 cl akevitt, hot water', 1)")
    End Sub

    Private Shared Function OpenDrinks(main As MDIRecipe) As frmDrinks
        Run(Sub() main.DrinksToolStripButton.PerformClick())
        Return Child(Of frmDrinks)()
    End Function

    Private Shared Function Names(drinks As frmDrinks) As String
        Return Run(Function() String.Join(",", drinks.List1.Items.Cast(Of Object)()))
    End Function

    <Fact>
    Public Sub BrowseByLanguageCountryGroupAndTypeAndSearchByIngredientOrName()
        Dim main = Start(AddressOf AddDrinks)
        Dim drinks = OpenDrinks(main)
        Run(Sub() Assert.True(main.DrinksMenu.Visible))
        Run(Sub()
                drinks.cboLanguage_0.Text = "Norwegian"
                drinks.cmdLanguage.PerformClick()
            End Sub)
        Assert.Equal("Akevitt Toddy", Names(drinks))
        Run(Sub()
                drinks.cboLanguage_0.Text = "ALL"
                drinks.cboCountry_0.Text = "USA"
                drinks.cmdCountry.PerformClick()
            End Sub)
        Assert.Equal("Vodka Martini", Names(drinks))
        Run(Sub()
                drinks.cboGroup_0.Text = "Long Drinks"
                drinks.cmdGroup.PerformClick()
            End Sub)
        Assert.Equal("Gin and Tonic", Names(drinks))
        Run(Sub()
                drinks.cboType_0.Text = "Liqueur"
                drinks.cmdType.PerformClick()
            End Sub)
        Assert.Equal("Akevitt Toddy", Names(drinks))
        Run(Sub()
                drinks.cmdSearch.PerformClick()
                drinks.Option1.Checked = True
                drinks.txtSearch.Text = "olive"
                drinks.btnFindKeyword.PerformClick()
            End Sub)
        Assert.Equal("Vodka Martini", Names(drinks))
        Run(Sub()
                drinks.cmdSearch.PerformClick()
                drinks.Option2.Checked = True
                drinks.txtSearch.Text = "Tonic"
                drinks.btnFindKeyword.PerformClick()
            End Sub)
        Assert.Equal("Gin and Tonic", Names(drinks))
    End Sub
End Class
