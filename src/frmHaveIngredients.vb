Imports ADODB

Public Class frmHaveIngredients
    ''' <summary>
    ''' Shared by the search, list and selection routines; each of them closes and reopens it with a
    ''' new query, and the text is built here.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' Opened over the whole Recipe table at load, then reopened by SearchForRecipe in name order
    ''' or filtered by ingredient text, and narrowed to one row by SelectRecipe.
    ''' </summary>
    Dim rsRecipe As ADODB.Recordset
    ''' <summary>
    ''' Works over the SearchRecipe scratch table: SearchForRecipe empties and refills it, LoadList1
    ''' reads it, and ShowTempRecord narrows it to the clicked recipe.
    ''' </summary>
    Dim rsTemp As ADODB.Recordset
    ''' <summary>
    ''' After ReadText this recordset stays on the row for the current language, and SearchForRecipe
    ''' reads the Label1(9) caption from that row to build its result count.
    ''' </summary>
    Dim rsLanguage As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    '*****************************************************************************************************************************

    Private Sub ReadText()
        'This routine read the language file and depending on the language select reads from those field
        On Error Resume Next

        ' Scans rows until Language equals mRecipe.m_FileExt; each other field is named after the
        ' control whose text it supplies.
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then

                    Me.Text = .Fields("Form").Value
                    Label1_0.Text = .Fields("Label1(0)").Value
                    Label1_1.Text = .Fields("Label1(1)").Value
                    Label1_2.Text = .Fields("Label1(2)").Value
                    Label1_3.Text = .Fields("Label1(3)").Value
                    Label1_4.Text = .Fields("Label1(4)").Value
                    Label1_5.Text = .Fields("Label1(5)").Value
                    Label1_6.Text = .Fields("Label1(6)").Value
                    Label1_9.Text = .Fields("Label1(9)").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame3.Text = .Fields("Frame3").Value

                    btnCalculate.Text = .Fields("btnCalculate").Value
                    btnClear.Text = .Fields("btnClear").Value
                    btnShow.Text = .Fields("btnShow").Value

                    ' Leaving the loop here keeps the cursor on the matched row, which
                    ' SearchForRecipe relies on later.
                    Exit Do
                End If
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub LoadList1()
        'This routine loads the List1 box with the recipes that fit the criteria
        On Error Resume Next

        ' List1 holds recipe IDs, List1_0 names and List1_1 servings, filled in the same order so
        ' one index refers to the same recipe in all three.
        List1.Items.Clear()
        List1_0.Items.Clear()
        List1_1.Items.Clear()

        With rsTemp
            ' rsTemp must already be open on SearchRecipe sorted by Name, as SearchForRecipe
            ' leaves it, so the lists appear alphabetically.
            .MoveFirst()
            Do While Not .EOF
                List1_0.Items.Add(.Fields("Name").Value)
                List1_1.Items.Add(CInt(.Fields("Serves").Value))
                List1.Items.Add(CLng(.Fields("ID").Value))
                .MoveNext()
            Loop
        End With
      
    End Sub

    Private Function SearchForRecipe() As Boolean
        'This routine search for the recipes in the database
        On Error Resume Next
        Dim FoundOne As Boolean
        Dim Ctr As Integer
        Dim ctr2 As Integer
        Dim Intctr As Long
        Dim RecipeCtr As Long

        'THIS IS A SPEED IMPROVEMENT
        'Because temp keeps accumulating count as load
        If rsTemp.State Then rsTemp.Close()
        ' Every row of SearchRecipe is deleted first so the table holds only this search's results
        ' rather than piling up across searches.
        strSql = "SELECT * FROM SearchRecipe"
        rsTemp.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        With rsTemp
            .MoveFirst()
            Do While Not .EOF
                .Delete(AffectEnum.adAffectCurrent)
                .MoveNext()
            Loop
        End With

        If rsRecipe.State Then rsRecipe.Close()
        strSql = "SELECT * FROM Recipe ORDER BY Name"
        rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsRecipe.MoveFirst()

        FoundOne = False
        RecipeCtr = 0
        Intctr = 0

        With rsRecipe
            If Option1_0.Checked = True Then
                'If you want to match all ingredients to recipe
                .MoveLast()
                .MoveFirst()
                ProgressBar1.Visible = True
                ProgressBar1.Maximum = .RecordCount()

                ' Match-all mode: a recipe qualifies only if every entry in List2 occurs as a
                ' substring of its Ingredients text.
                Do While Not .EOF
                    Intctr = Intctr + 1
                    ProgressBar1.Value = CInt(Intctr)

                    ctr2 = 0
                    ' Example: List2 holds "egg" and "flour"; Ingredients "2 egg, 1 cup flour"
                    ' gives ctr2 = 2, equal to the count, so the recipe is kept. With List2 empty
                    ' the count is 0, so every recipe qualifies.
                    For Ctr = 0 To List2.Items.Count - 1 'List2 contains each ingredient
                        ' Each entry is read by selecting it, so after the loop the last entry is
                        ' left selected.
                        List2.SelectedIndex = Ctr
                        ' A recipe with null Ingredients never adds to ctr2, so it is excluded
                        ' unless List2 is empty.
                        If Not IsDBNull(.Fields("Ingredients").Value) Then
                            If InStr(.Fields("Ingredients").Value, CStr(List2.SelectedItem)) Then 'if true then ingredient found in recipe
                                ctr2 = ctr2 + 1
                            End If
                        End If
                    Next Ctr

                    If ctr2 = List2.Items.Count Then 'If new recipe matches all ingredients add to Find list
                        rsTemp.AddNew()
                        ' Format with an empty pattern turns each field into a string before it is
                        ' stored in the scratch table.
                        rsTemp.Fields("Name").Value = Format(.Fields("Name").Value, "")
                        rsTemp.Fields("Ingredients").Value = Format(.Fields("Ingredients").Value, "")
                        rsTemp.Fields("Serves").Value = Format(.Fields("Serves").Value, "")
                        ' The recipe's RecipeCounter becomes the ID that List1 later carries and
                        ' that SelectRecipe and btnShow use to find the recipe again.
                        rsTemp.Fields("ID").Value = CLng(.Fields("RecipeCounter").Value)
                        rsTemp.Update()
                        FoundOne = True
                        RecipeCtr = RecipeCtr + 1
                    End If
                    .MoveNext()
                Loop

                If FoundOne = True Then
                    'Load SearchRecipe
                    If rsTemp.State Then rsTemp.Close()
                    ' Reopened sorted by Name so LoadList1 reads the matches alphabetically, and
                    ' RecordCount gives the number shown in Label1_9.
                    strSql = "SELECT * FROM SearchRecipe ORDER BY Name"
                    rsTemp.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                    'Load Recipes
                    rsTemp.MoveLast()
                    rsTemp.MoveFirst()

                    ' The caption comes from the language row that ReadText left current, followed
                    ' by the number of matches.
                    Label1_9.Text = rsLanguage.Fields("Label1(9)").Value & " " & rsTemp.RecordCount
                    SearchForRecipe = True
                    btnShow.Visible = True
                    ProgressBar1.Visible = False
                Else
                    Label1_9.Text = rsLanguage.Fields("Label1(9)").Value & " 0"
                    SearchForRecipe = False
                    btnShow.Visible = False
                    ProgressBar1.Visible = False
                End If

            Else 'Match any

                If rsRecipe.State Then rsRecipe.Close()
                ' Match-any mode leaves List2 aside and searches for Text1 as a single substring
                ' inside the database query.
                strSql = "SELECT * FROM Recipe WHERE InStr(Ingredients, "
                ' Double quotes in the typed text are doubled so they stay inside the quoted
                ' literal; typing tomato gives WHERE InStr(Ingredients, "tomato") > 0 ORDER BY
                ' Name.
                strSql = strSql & """" & Replace(Text1.Text, """", """""") & """"
                strSql = strSql & ") > 0 ORDER BY Name"

                rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)


                If rsRecipe.RecordCount > 0 Then
                    rsRecipe.MoveFirst()
                    ' This branch is inside With rsRecipe, so .EOF tests the filtered recordset
                    ' that MoveNext below advances.
                    Do While Not .EOF
                        rsTemp.AddNew()
                        rsTemp.Fields("Name").Value = Format(rsRecipe.Fields("Name").Value, "")
                        rsTemp.Fields("Ingredients").Value = Format(rsRecipe.Fields("Ingredients").Value, "")
                        rsTemp.Fields("Serves").Value = Format(rsRecipe.Fields("Serves").Value, "")
                        rsTemp.Fields("ID").Value = CLng(rsRecipe.Fields("RecipeCounter").Value)
                        rsTemp.Update()
                        rsRecipe.MoveNext()
                    Loop
                    FoundOne = True
                Else
                    FoundOne = False
                End If

                If FoundOne = True Then
                    'Reload SearchRecipe
                    If rsTemp.State Then rsTemp.Close()
                    strSql = "SELECT * FROM SearchRecipe ORDER BY Name"
                    rsTemp.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                    rsTemp.MoveLast()
                    rsTemp.MoveFirst()

                    Label1_9.Text = rsLanguage.Fields("Label1(9)").Value & " " & rsTemp.RecordCount

                    SearchForRecipe = True
                    btnShow.Enabled = True
                    btnShow.Visible = True
                Else
                    Label1_9.Text = rsLanguage.Fields("Label1(9)").Value & " 0"

                    SearchForRecipe = False
                    ' With no matches btnShow is disabled, so no recipe can be sent on from an
                    ' empty list.
                    btnShow.Enabled = False
                End If
            End If
        End With
        Exit Function

        Beep()
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Search For Recipe")
        Err.Clear()
        SearchForRecipe = False
    End Function

    '*****************************************************************************************************************************

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'This routine shows the help file for this form
        On Error Resume Next
        ' frmHelp reads Label1 to know which form it is showing help for, so the name is set
        ' before Show.
        With frmHelp
            .Label1.Text = "frmHaveIngredients"
            .Show()
        End With
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        'This routine transfers the ingredients entered in text box to List2
        On Error Resume Next
        ' The typed text is trimmed and added as one ingredient for match-all mode; the box is
        ' cleared for the next entry.
        List2.Items.Add(Trim(Text1.Text))
        Text1.Text = ""
    End Sub

    Private Sub frmHaveIngredients_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'This routine closes all recordsets 
        On Error Resume Next
        ' Errors are ignored so one recordset that is already closed or never opened does not stop
        ' the others from closing.
        rsRecipe.Close()
        rsTemp.Close()
        rsLanguage.Close()
        rsMyRec.Close()
    End Sub


    Private Sub frmHaveIngredients_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This routine opens all recordsets
        Try

            ' Each recordset opens a table by name with a static, pessimistically locked cursor;
            ' SearchRecipe and Recipe use the recipe connection.
            rsTemp = New ADODB.Recordset()
            rsTemp.Open("SearchRecipe", mRecipe.m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipe = New ADODB.Recordset()
            rsRecipe.Open("Recipe", mRecipe.m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsMyRec = New ADODB.Recordset()
            rsMyRec.Open("MyRec", mRecipe.m_ConMain, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset()
            ' The language table is named after this form; ReadText needs it open before it
            ' applies the captions.
            rsLanguage.Open("frmHaveIngredients", mRecipe.m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            ReadText()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            ' If any table fails to open, the message is shown and the form closes rather than
            ' staying open without its recordsets.
            Close()

        End Try
    End Sub

    Private Sub List1_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1_0.Click
        'This routine sets the List1 box to the clicked position
        'This routine select the recipe to show
        On Error Resume Next
        ' The ID and servings lists follow the clicked name so List1.SelectedItem gives the recipe
        ' ID that ShowTempRecord filters on.
        List1.SelectedIndex = List1_0.SelectedIndex
        List1_1.SelectedIndex = List1_0.SelectedIndex
        ' The box is cleared first so it stays blank when ShowTempRecord fails.
        Text2.Text = " "

        If ShowTempRecord() Then
            Text2.Text = rsTemp.Fields("Ingredients").Value
        End If
       
    End Sub


    Private Function ShowTempRecord() As Boolean
        'This routine show recipe when a selection is made
        Try

            If rsTemp.State Then rsTemp.Close()
            ' rsTemp is reopened on just the clicked recipe's row; the next search reopens it on
            ' the full result.
            strSql = "SELECT * FROM SearchRecipe WHERE CLng(ID) ="
            strSql = strSql & """" & CLng(List1.SelectedItem) & """"
            rsTemp.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsTemp.MoveFirst()
            ShowTempRecord = True
            btnShow.Enabled = True
        Catch ex As Exception
            ShowTempRecord = False
            btnShow.Enabled = False
        End Try
    End Function

    Private Sub Option1_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_0.CheckedChanged
        'Sets enviroment
        If Option1_0.Checked = True Then
            ' Match-all mode builds its list of ingredients in List2, so the controls that add to
            ' and clear that list are enabled, and the other option is unchecked.
            btnTransfer.Enabled = True
            btnClear.Enabled = True
            List2.Enabled = True
            Option1_1.Checked = False
        End If
    End Sub

    Private Sub Option1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_1.CheckedChanged
        'Sets enviroment
        If Option1_1.Checked = True Then
            ' Match-any mode uses only Text1, so list editing is turned off and focus moves to the
            ' text box.
            btnTransfer.Enabled = False
            btnClear.Enabled = False
            List2.Enabled = False
            Text1.Focus()
            Option1_0.Checked = False
        End If
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        'This routine displays the recipe
        Try
            ' The selected recipe ID is written to frmRecipe's txtFromFind box before this form
            ' closes.
            frmRecipe.txtFromFind.Text = CLng(List1.SelectedItem)
            Me.Close()

        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        'This routine calculates the possible solutions
        On Error Resume Next
        List1.Items.Clear()
        List1_0.Items.Clear()
        List1_1.Items.Clear()
        ' Results from the last search are cleared first so a search that finds nothing leaves the
        ' lists empty.
        Text2.Text = ""
        Dim x As Boolean
        x = SearchForRecipe()

        ' LoadList1 runs only on success, since it reads the scratch table that SearchForRecipe
        ' has just refilled and reopened.
        If x = True Then LoadList1()
       
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        List2.Items.Clear()
    End Sub

    Private Sub List1_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1_0.SelectedIndexChanged
        'This routine set List1 to the selected List1_0
        On Error Resume Next
        ' Fires alongside List1_0_Click; this path takes the ingredients from the Recipe table
        ' through SelectRecipe, while the click path reads the scratch table.
        List1.SelectedIndex = List1_0.SelectedIndex
        If SelectRecipe() = True Then
            ' Appending an empty string turns a null Ingredients value into an empty string before
            ' it reaches the text box.
            Text2.Text = rsRecipe.Fields("Ingredients").Value & ""
        End If
    End Sub

    Private Function SelectRecipe() As Boolean
        'This routine moves the cursor to the selected record
        Try

            ' rsRecipe is narrowed to the recipe whose RecipeCounter matches the selected ID;
            ' SearchForRecipe reopens it in full on the next search.
            If rsRecipe.State Then rsRecipe.Close()
            strSql = "SELECT * FROM Recipe WHERE CLng(RecipeCounter) ="
            strSql = strSql & """" & CLng(List1.SelectedItem) & """"
            rsRecipe.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsRecipe.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'This routine matches the top index of List1_1 to List1_0
        List1_1.TopIndex = List1_0.TopIndex
    End Sub

End Class
