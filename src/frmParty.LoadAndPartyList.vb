' Loads the party form's data sources and fills its party lists. On load the form opens each
' recordset it uses over the language, party, main, recipe, wine and drinks connections, and opens
' the recipe connection itself when it is not open yet. Each Select function closes one of those
' shared recordsets, reopens it with a filtered query and returns True only when the query
' produced a current row, turning any error into False. LoadList calls SelectAllParties and then
' fills three parallel lists row by row, so the same index in each list refers to the same party.
' The load must run before any Select function, because they reuse the recordsets created there.
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each table is opened by name with a dynamic cursor and optimistic locking, so other methods
    ''' can edit rows and update them in place through these form-level recordsets.
    ''' </summary>
    Private Sub frmParty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rsLanguage = New ADODB.Recordset
        rsLanguage.Open("frmParty", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsLanguage2 = New ADODB.Recordset
        rsLanguage2.Open("frmParty2", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyHeading = New ADODB.Recordset
        rsPartyHeading.Open("PartyHeading", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyParticipants = New ADODB.Recordset
        rsPartyParticipants.Open("PartyParticipants", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyToDo = New ADODB.Recordset
        rsPartyToDo.Open("PartyToDo", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyAttire = New ADODB.Recordset
        rsPartyAttire.Open("PartyAttire", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyCatering = New ADODB.Recordset
        rsPartyCatering.Open("PartyCatering", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyBakery = New ADODB.Recordset
        rsPartyBakery.Open("PartyBakery", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyEntertainment = New ADODB.Recordset
        rsPartyEntertainment.Open("PartyEntertainment", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyDecorations = New ADODB.Recordset
        rsPartyDecorations.Open("PartyDecorations", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyLocation = New ADODB.Recordset
        rsPartyLocation.Open("PartyLocation", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyAudioVisual = New ADODB.Recordset
        rsPartyAudioVisual.Open("PartyAudioVisual", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyLodging = New ADODB.Recordset
        rsPartyLodging.Open("PartyLodging", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartySecurity = New ADODB.Recordset
        rsPartySecurity.Open("PartySecurity", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyTransport = New ADODB.Recordset
        rsPartyTransport.Open("PartyTransport", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyPhoto = New ADODB.Recordset
        rsPartyPhoto.Open("PartyPhoto", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyGifts = New ADODB.Recordset
        rsPartyGifts.Open("PartyGifts", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyPromotional = New ADODB.Recordset
        rsPartyPromotional.Open("PartyPromotional", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyCleaning = New ADODB.Recordset
        rsPartyCleaning.Open("PartyCleaning", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyExtra = New ADODB.Recordset
        rsPartyExtra.Open("PartyExtra", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyFood = New ADODB.Recordset
        rsPartyFood.Open("PartyFood", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyBeverage = New ADODB.Recordset
        rsPartyBeverage.Open("PartyBeverage", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsPartyDrinks = New ADODB.Recordset
        rsPartyDrinks.Open("PartyDrinks", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        rsPartyText = New ADODB.Recordset
        rsPartyText.Open("PartyText", mRecipe.m_ConParty, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        rsMyRec = New ADODB.Recordset
        ' The row this recordset is on right after opening, its first row, supplies the screen
        ' language and database password used to open the recipe file below.
        rsMyRec.Open("MyRec", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsSupplier = New ADODB.Recordset
        rsSupplier.Open("Supplier", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' The recipe connection is opened by the recipe window; when that has not run yet, the
        ' recipe file of the screen language is opened here.
        If m_ConRecipe Is Nothing OrElse m_ConRecipe.State = ADODB.ObjectStateEnum.adStateClosed Then
            m_ConRecipe = New ADODB.Connection
            ' The file name is built from m_Path, "Recipe_", the LanguageScreen value and
            ' ".accdb". For example, a language value of EN gives m_Path\Recipe_EN.accdb. When
            ' MyRec has no rows, reading the fields raises an error and the rest of the load does
            ' not run.
            m_ConRecipe.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & m_Path & "\" & "Recipe_" & rsMyRec.Fields("LanguageScreen").Value & ".accdb" & ";Jet OLEDB:Database Password=" & rsMyRec.Fields("PaswordDatabase").Value & ";"
            m_ConRecipe.Open()
        End If
        rsRecipe = New ADODB.Recordset
        ' This relies on mRecipe.m_ConRecipe being the connection checked and opened just above.
        rsRecipe.Open("Recipe", mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsRecipeTypeLanguage = New ADODB.Recordset
        rsRecipeTypeLanguage.Open("RecipeTypeLanguage", mRecipe.m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        rsWines = New ADODB.Recordset
        rsWines.Open("Wine", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        rsWineText = New ADODB.Recordset
        rsWineText.Open("WineText", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsWineType = New ADODB.Recordset
        rsWineType.Open("WineType", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        rsDrinks = New ADODB.Recordset
        rsDrinks.Open("Drinks", mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsDrinkGroup = New ADODB.Recordset
        rsDrinkGroup.Open("DrinkGroup", mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

    End Sub
    Private Function SelectPartyToDo() As Boolean
        Try
            ' Opening a recordset that is already open raises an error, so it is closed first.
            If rsPartyToDo.State <> ADODB.ObjectStateEnum.adStateClosed Then rsPartyToDo.Close()
            ' The same recordset is reopened with SQL text and no connection argument, so ADO uses
            ' the connection it is already bound to from the load.
            strSql = "SELECT * FROM PartyToDo WHERE CLng(RecordID) ="
            ' The selected list item goes through CLng and is wrapped in double quotes. For
            ' example, a selection of 12 gives WHERE CLng(RecordID) ="12". A missing or
            ' non-numeric selection makes CLng fail, and the function returns False.
            strSql = strSql & Chr(34) & CLng(ListToDo_1.SelectedItem) & Chr(34)
            rsPartyToDo.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' MoveFirst raises an error when no row matched, which the Catch turns into False. A
            ' True result therefore means the recordset holds at least one row and is positioned
            ' on it.
            rsPartyToDo.MoveFirst()
            SelectPartyToDo = True
        Catch
            ' Clearing Err resets the legacy error object that a caught exception also fills, so
            ' later On Error checks do not see a stale error.
            Err.Clear()
            SelectPartyToDo = False
        End Try
    End Function
    Private Function SelectPartyToDos() As Boolean
        Try
            If rsPartyToDo.State <> ADODB.ObjectStateEnum.adStateClosed Then rsPartyToDo.Close()
            strSql = "SELECT * FROM PartyToDo WHERE CLng(PartyCounter) ="
            ' List1_1 holds the PartyCounter of each party in the same order as the visible lists,
            ' so the selected entry picks the to-do rows of that party.
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            ' Sorting by DateToDo returns the party's tasks in date order.
            strSql = strSql & " ORDER BY DateToDo"
            rsPartyToDo.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsPartyToDo.MoveFirst()
            SelectPartyToDos = True
        Catch
            Err.Clear()
            SelectPartyToDos = False
        End Try
    End Function
    Private Function SelectAllParties() As Boolean
        Try
            ' The heading recordset is reopened without a filter, replacing any earlier filtered
            ' query on it.
            If rsPartyHeading.State <> ADODB.ObjectStateEnum.adStateClosed Then rsPartyHeading.Close()
            strSql = "SELECT * FROM PartyHeading"
            rsPartyHeading.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsPartyHeading.MoveFirst()
            SelectAllParties = True
        Catch
            Err.Clear()
            SelectAllParties = False
        End Try
    End Function
    Private Sub LoadList()
        ' When no party exists or the query fails, the lists keep their previous contents instead
        ' of being cleared.
        If SelectAllParties() Then
            List1.Items.Clear()
            List1_1.Items.Clear()
            List2.Items.Clear()
            ' boolFirst is True only while the lists are being refilled and is reset once the loop
            ' ends.
            boolFirst = True
            ' Any failing row, for example a field that cannot be read or formatted, is skipped
            ' and the loop goes on to the next party.
            On Error Resume Next
            With rsPartyHeading
                .MoveFirst()
                Do Until .EOF
                    ' The date is shown in the format held in m_strDateFormat, while List1_1 keeps
                    ' the raw counter. Later lookups use List1_1, so they never depend on how the
                    ' date is displayed.
                    List1.Items.Add(Format(.Fields("PartyDate").Value, m_strDateFormat))
                    List1_1.Items.Add(.Fields("PartyCounter").Value)
                    List2.Items.Add(.Fields("PartyName").Value)
                    .MoveNext()
                Loop
            End With
            boolFirst = False
        End If
    End Sub
End Class
