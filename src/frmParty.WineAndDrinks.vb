' Drives the wine and drink panels of the party form through ADODB recordsets and a shared strSql
' string that each query overwrites. Each visible list has a parallel list (ListWine_1,
' ListDrinks_1, ListDrinks2_1) that holds the record keys at the same indexes, and the handlers
' copy the selected index across before querying by key. Picking a wine type fills the wine list,
' and picking a wine shows its text for the language in m_FileExt. The party drinks list is edited
' through new, delete and calculate buttons, and a new row is inserted only when the name box
' loses focus while m_NewRecord is set. The drink group combo lists recipes filtered by group and
' language.
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    Private Sub cmdShowBeverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowBeverage.Click
        GroupBox3.Visible = True
        ' The combo is refilled on every click, so it shows the current contents of rsWineType.
        LoadWineType()
    End Sub

    Private Sub LoadWineType()
        ' Errors such as an empty or closed rsWineType are suppressed, so the combo may stay empty
        ' or only partly filled.
        On Error Resume Next

        cboWineType.Items.Clear()

        With rsWineType
            .MoveFirst()
            Do Until .EOF
                cboWineType.Items.Add(.Fields("WineType").Value)
                .MoveNext()
            Loop
        End With

    End Sub


    Private Sub ListWine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListWine.SelectedIndexChanged


        ' This must run before SelectWineText, which reads the counter from ListWine_1.
        ListWine_1.SelectedIndex = ListWine.SelectedIndex

        ' A Nothing selection compares equal to an empty string, so nothing is copied to the
        ' clipboard when no wine is selected.
        If ListWine.SelectedItem <> "" Then
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(ListWine.SelectedItem)
        End If
        If SelectWineText() Then
            With rsWineText
                .MoveFirst()
                Do Until .EOF
                    ' Every WineText row for the counter is scanned, and only rows whose language
                    ' equals m_FileExt write the boxes. If several rows match, the last one wins,
                    ' and if none match, the boxes keep their old values.
                    If .Fields("WineLanguage").Value = m_FileExt Then
                        Me.txtWineDescription.Text = .Fields("WineDescription").Value & ""
                        ' For example, 1234.5 is shown as "1,234.50", with the separators taken
                        ' from the current culture.
                        Me.txtWinePrice.Text = Format(.Fields("WinePrice").Value, "###,##0.00")
                        ' Quantity and unit are joined by a space, so 0.75 and "l" give "0.75 l".
                        Me.txtWineQuantity.Text = .Fields("WinePriceQuant").Value & " " & .Fields("WinePriceQuantDim").Value
                    End If
                    .MoveNext()
                Loop
            End With
        End If

    End Sub

    Private Function SelectWineText() As Boolean
        Try

            ' An open ADODB recordset has to be closed before it can be reopened with new SQL.
            If rsWineText.State <> ADODB.ObjectStateEnum.adStateClosed Then rsWineText.Close()

            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            ' A counter of 12 gives WHERE CLng(WineCounter) ="12". A missing or non-numeric
            ' selection makes CLng throw, and the Catch then returns False.
            strSql = strSql & """" & CLng(Me.ListWine_1.SelectedItem) & """"

            ' The values 3 and 2 are adOpenStatic and adLockPessimistic.
            rsWineText.Open(strSql, , 3, 2)
            ' MoveFirst raises on an empty result, so an empty result also returns False.
            rsWineText.MoveFirst()

            SelectWineText = True
        Catch
            Err.Clear()
            SelectWineText = False
        End Try
    End Function

    Private Sub cboWineType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWineType.SelectedIndexChanged
        ' Both lists are cleared before the query, so a failed query leaves them empty.
        ListWine.Items.Clear()
        ListWine_1.Items.Clear()
        If SelectWines() Then
            ShowWines()
            ' Setting the index raises ListWine_SelectedIndexChanged, which shows the first wine's
            ' text.
            ListWine.SelectedIndex = 0
        End If
    End Sub

    Private Sub ShowWines()
        With rsWines
            .MoveFirst()
            Do Until .EOF
                ' Rows with a null name are skipped in both lists together, which keeps names and
                ' counters at the same indexes.
                If Not IsDBNull(.Fields("WineName").Value) Then
                    Me.ListWine.Items.Add(.Fields("WineName").Value & "")
                    Me.ListWine_1.Items.Add(.Fields("WineCounter").Value)
                End If
                .MoveNext()
            Loop
        End With
    End Sub

    'Make a selection from Wine
    Private Function SelectWines() As Boolean
        Try
            If rsWines.State <> ADODB.ObjectStateEnum.adStateClosed Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE CStr(WineType) ="
            ' Embedded quotes are doubled so the type stays one string literal, e.g. Red "Reserve"
            ' becomes "Red ""Reserve""".
            strSql = strSql & """" & Replace(cboWineType.Text, """", """""") & """"
            strSql = strSql & " ORDER BY WineName"

            rsWines.Open(strSql, , 3, 2)
            rsWines.MoveFirst()

            SelectWines = True
        Catch
            Err.Clear()
            SelectWines = False
        End Try
    End Function

    Private Sub ListDrinks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDrinks.SelectedIndexChanged
        ' UpdateDrinks runs before the boxes are cleared and before the index is copied, so it
        ' still sees the previous record's values.
        UpdateDrinks()
        ClearDrinks() 'Call the sub procedure to wipe the slate clean
        Me.ListDrinks_1.SelectedIndex = Me.ListDrinks.SelectedIndex
        If SelectDrink() Then
            ShowDrinks()
        End If
    End Sub

    Private Sub ShowDrinks()
        ' A failing field, such as a null DrinksItem, aborts only that assignment and the other
        ' boxes are still filled.
        On Error Resume Next
        With rsPartyDrinks
            Me.txtDrinksName.Text = .Fields("DrinksItem").Value
            Me.txtDrinksQuantity.Text = .Fields("DrinksQuantity").Value
            Me.txtDrinksPrice.Text = Format(.Fields("DrinksItemAPrice").Value, "###,##0.00")
            Me.txtDrinksSumPrice.Text = Format(.Fields("DrinksItemSumPrice").Value, "###,##0.00")
            Me.txtDrinksNotes.Text = .Fields("DrinksNotes").Value & ""
        End With
    End Sub

    Private Sub cmdDrinksInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrinksInfo.Click
        GroupBox7.Visible = True
        ShowDrinksGroup()
    End Sub

    Private Sub ShowDrinksGroup()
        Me.cboDrinkType.Items.Clear()

        If rsDrinkGroup.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinkGroup.Close()

        strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroup"
        rsDrinkGroup.Open(strSql, , 3, 2)
        rsDrinkGroup.MoveFirst()

        With rsDrinkGroup
            Do While Not .EOF

                Me.cboDrinkType.Items.Add(.Fields("DrinkGroup").Value)

                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub ListDrinks2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDrinks2.SelectedIndexChanged
        ' The box is cleared first, so a failed lookup leaves it empty rather than showing the
        ' previous recipe.
        Me.txtDrinksIngredients.Text = ""
        Me.ListDrinks2_1.SelectedIndex = Me.ListDrinks2.SelectedIndex
        If SelectDrink2() Then
            Me.txtDrinksIngredients.Text = rsDrinks.Fields("DrinkRecipe").Value & ""
        End If
    End Sub

    ''' <summary>
    ''' The function returns an Object that holds a Boolean.
    ''' </summary>
    Private Function SelectDrink2()
        Try

            If rsDrinks.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinks.Close()

            strSql = "SELECT * FROM Drinks WHERE CLng(LineCounter) ="
            strSql = strSql & """" & CLng(Me.ListDrinks2_1.SelectedItem) & """"

            rsDrinks.Open(strSql, , 3, 2)
            rsDrinks.MoveFirst()

            SelectDrink2 = True
        Catch
            Err.Clear()
            SelectDrink2 = False
        End Try
    End Function
    Private Function SelectDrinks2()
        Try
            If rsDrinks.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinks.Close()

            strSql = "SELECT * FROM Drinks WHERE Trim(DrinkLanguage) ="
            ' The language is trimmed on both sides of the comparison, and both filter values have
            ' their embedded quotes doubled.
            strSql = strSql & """" & Replace(Trim(m_FileExt), """", """""") & """"
            strSql = strSql & " AND CStr(DrinkGroup) ="
            strSql = strSql & """" & Replace(CStr(Me.cboDrinkType.SelectedItem), """", """""") & """"

            rsDrinks.Open(strSql, , 3, 2)
            rsDrinks.MoveFirst()

            SelectDrinks2 = True
        Catch
            Err.Clear()
            SelectDrinks2 = False
        End Try
    End Function
    Private Sub cmdCalcDrinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalcDrinks.Click
        On Error Resume Next

        ' For example, a price of 3.50 and a quantity of 4 give "14.00". CInt rounds a fractional
        ' quantity, and non-numeric input leaves the sum unchanged because the error is
        ' suppressed.
        Me.txtDrinksSumPrice.Text = Format(CDbl(Me.txtDrinksPrice.Text) * CInt(Me.txtDrinksQuantity.Text), "###,##0.00")

    End Sub

    Private Sub cmdDrinksNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrinksNew.Click
        UpdateDrinks()
        ClearDrinks() ' Call the sub procedure to wipe the slate clean
        ' With this flag set, txtDrinksName_LostFocus inserts a row once the name box loses focus.
        m_NewRecord = True ' Flag the record as new
        'Move focus to the Name-entry box, ready for a new
        'entry as soon as the user clicks the New button
        Me.txtDrinksName.Focus()
    End Sub

    Private Sub cmdDrinksDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrinksDelete.Click
        On Error Resume Next
        ' Delete the record
        Dim intReply As Integer
        Dim strMessage, strTitle
        ' These values match the MsgBox style flags, and MB_DEFBUTTON2 makes No the default
        ' button.
        Const MB_YESNO As Integer = 4, MB_ICONQUESTION As Integer = 32, MB_DEFBUTTON2 As Integer = 256

        strTitle = "DELETE RECORD"
        strMessage = "Do you really want to delete this Drinks Item Record ?"
        intReply = MsgBox(strMessage, MB_YESNO + MB_ICONQUESTION + MB_DEFBUTTON2, strTitle)

        If intReply = vbYes Then
            ' This deletes the current row of rsPartyDrinks, then rebuilds the list and selects
            ' the first entry, or clears the boxes if no rows are left.
            rsPartyDrinks.Delete()
            If SelectDrinks() Then
                ShowListDrinks()
                ListDrinks.SelectedIndex = 0
            Else
                ClearDrinks()
                ' A state of 0 is adStateClosed.
                If rsPartyDrinks.State <> 0 Then ShowListDrinks()
            End If
        End If
    End Sub

    Private Sub txtDrinksName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrinksName.LostFocus
        On Error Resume Next
        ' Is this a new record ?
        If m_NewRecord Then
            'Yes it is ! Does it contain a non-null entry ?
            If Len(Me.txtDrinksName.Text) = 0 Then
                'Beep to warn user that the Drinks Name is compulsory
                'and return the focus to the Drinks text box
                Beep()
                ' Exiting here leaves m_NewRecord set, so the next loss of focus checks the name
                ' again.
                Me.txtDrinksName.Focus()
                Exit Sub
            End If
            'Is the Drinks file open ?
            If rsPartyDrinks.State = ADODB.ObjectStateEnum.adStateClosed Then
                'No it isn´t; reopen it
                strSql = "SELECT * FROM PartyDrinks"
                ' If the recordset is closed, the whole PartyDrinks table is reopened so that a
                ' row can be appended.
                rsPartyDrinks.Open(strSql, , 3, 2)
            End If
            With rsPartyDrinks
                'Add the new record to the database
                .AddNew()
                ' The new row is linked to the party selected in List1_1, using the key held in
                ' that list.
                .Fields("PartyCounter").Value = CLng(Me.List1_1.SelectedItem)
                .Fields("DrinksItem").Value = Trim(Me.txtDrinksName.Text)
                .Update()
                'Refresh the listbox to show the new record
                .MoveLast()
                ListDrinks.Items.Add(Trim(Me.txtDrinksName.Text))
                ListDrinks_1.Items.Add(CLng(.Fields("RecordID").Value))
                ' Selecting the new last entry raises ListDrinks_SelectedIndexChanged, which loads
                ' the new record into the boxes.
                Me.ListDrinks.SelectedIndex = Me.ListDrinks.Items.Count - 1
            End With
            'Having processed a new record, we need to update the flag
            'to indicate that this is no longer a new entry
            m_NewRecord = False
        End If
    End Sub


    Private Sub cboDrinkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDrinkType.SelectedIndexChanged
        On Error Resume Next
        ' The lists are rebuilt only after a successful query, so a failed query leaves the
        ' previous recipes listed.
        If SelectDrinks2() Then
            Me.ListDrinks2.Items.Clear()
            Me.ListDrinks2_1.Items.Clear()
            With rsDrinks
                .MoveFirst()
                Do While Not .EOF

                    Me.ListDrinks2.Items.Add(.Fields("DrinkName").Value)
                    ' LineCounter is stored as a Long, which SelectDrink2 reads back by index.
                    Me.ListDrinks2_1.Items.Add(CLng(.Fields("LineCounter").Value))

                    .MoveNext()
                Loop
            End With
        End If
    End Sub

    Private Sub txtDrinksName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrinksName.TextChanged

    End Sub

    Private Sub txtPartyDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartyDate.TextChanged

    End Sub
End Class
