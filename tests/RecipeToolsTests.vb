''' <summary>The recipe tools of the Food Recipes menu: cookbook, tips, chefs, types, search, export, import, transfer, new databases.</summary>
Public Class RecipeToolsTests
    Private Const Recipes As String = "INSERT INTO Recipe (RecipeLanguage, RecipeCountry, RecipeType, RecipeTypeCounter, Name, Author, Serves, Ingredients, Instructions) VALUES " &
        "('English', 'England', 'Fish', 3, 'Fish Pie', 'Ann', 4, 'cod' || char(13,10) || 'potatoes' || char(13,10) || 'milk', 'Bake it.'), " &
        "('English', 'France', 'Fish', 3, 'Sole Meuniere', 'Bob', 2, 'sole' || char(13,10) || 'butter', 'Fry it.'), " &
        "('English', 'Italy', 'Meat', 4, 'Lasagne', 'Carl', 6, 'beef' || char(13,10) || 'pasta' || char(13,10) || 'milk', 'Layer it.');"

    ' Opens the recipe window (toolbar Recipes), which opens the recipe database and shows the Food Recipes menu.
    Private Function OpenRecipes(Optional prepare As Action = Nothing) As MDIRecipe
        Dim main = Start(Sub()
                             Sql("Recipe_English", Recipes)
                             prepare?.Invoke()
                         End Sub)
        Run(Sub() main.RecipeToolStripButton.PerformClick())
        Return main
    End Function

    ' The window just opened, activated as a window manager would on Show (Xvfb runs none).
    Private Function Shown(Of T As Form)() As T
        Dim f = Child(Of T)()
        Run(Sub() Raise(f, "OnActivated"))
        Return f
    End Function

    ' Raises an event the user causes with the mouse (a click on a list item, ...).
    Private Sub Raise(c As Control, onEvent As String)
        c.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub RecipeTypesAreAddedAndRecipesMovedToAnotherTypeAndDimensionsKept()
        Dim main = OpenRecipes()
        Run(Sub() main.TypeToolStripMenuItem1.PerformClick())
        Dim types = Shown(Of frmRecipeTypes)()
        Run(Sub()
                types.btnNew.PerformClick()
                types.txtTypeText.Text = "Pies"
                types.Close()
            End Sub)
        Assert.Equal("11|Pies", Sql("Recipe_English", "SELECT TypeCounter, TypeName FROM RecipeTypeLanguage WHERE TypeCounter = 11"))

        Run(Sub() main.ChangeToolStripMenuItem1.PerformClick())
        Dim change = Shown(Of frmChangeRecipeType)()
        Run(Sub()
                change.cboType0.SelectedItem = "Fish"
                change.cboType1.SelectedItem = "Pies"
                change.btnChange.PerformClick()
                Assert.Equal("2", change.txtWrite.Text)
            End Sub)
        Assert.Equal("Fish Pie|Pies|11" & vbLf & "Sole Meuniere|Pies|11", Sql("Recipe_English", "SELECT Name, RecipeType, RecipeTypeCounter FROM Recipe WHERE RecipeTypeCounter = 11 ORDER BY Name"))

        Run(Sub() main.DimensionToolStripMenuItem1.PerformClick())
        Dim dimension = Shown(Of frmDimension)()
        Run(Sub()
                dimension.btnNew.PerformClick()
                dimension.txtDimension.Text = "dl"
                dimension.txtDescription.Text = "decilitre"
                dimension.Close()
            End Sub)
        Assert.Equal("dl|decilitre", Sql("Recipe_English", "SELECT DimMeasurement, DimText FROM Dimension"))
        Run(Sub() main.DimensionToolStripMenuItem1.PerformClick())
        Run(Sub() Shown(Of frmDimension)().Close())
        Assert.Equal("1", Sql("RecipeLang", "SELECT COUNT(*) FROM frmDimension WHERE Language = 'English'"))
    End Sub

    <Fact>
    Public Sub RecipesWithAllIngredientsOneHasAreFoundAndShownInTheRecipeWindow()
        Dim main = OpenRecipes()
        Run(Sub() main.FindToolStripMenuItem1.PerformClick())
        Dim find = Shown(Of frmHaveIngredients)()
        Run(Sub()
                find.Option1_0.Checked = True
                For Each ingredient In {"milk", "potatoes"}
                    find.Text1.Text = ingredient
                    find.btnTransfer.PerformClick()
                Next
                find.btnCalculate.PerformClick()
                Assert.Equal({"Fish Pie"}, find.List1_0.Items.Cast(Of String)())
                find.List1_0.SelectedIndex = 0
                Raise(find.List1_0, "OnClick")
                find.btnShow.PerformClick()
                Dim recipe = WindowsApplication1.My.MyProject.Forms.frmRecipe
                Assert.Equal({"Fish Pie"}, recipe.lstRecipes.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
            End Sub)
        Assert.Equal("Fish Pie", Sql("Recipe_English", "SELECT Name FROM SearchRecipe"))
        Assert.Empty(Messages)
    End Sub
End Class
