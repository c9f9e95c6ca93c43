' Handles the party form's delete, help, to-do, catering and attire actions, working through ADODB
' recordsets held by the form such as rsPartyToDo, rsPartyCatering and rsPartyAttire. Each section
' follows the same pattern: a Select routine opens or positions a recordset, a Show routine copies
' fields into text boxes, an Update routine writes the boxes back and calls Update, and a Clear
' routine blanks the boxes. Pending edits are saved before the recordset moves, so Update must run
' while it is still on the row being shown. Lists whose names end in _1 or 2 run parallel to a
' visible list and are kept at the same index.
Imports ADODB
Imports System
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop
Imports System.Management
Partial Public Class frmParty
    Inherits System.Windows.Forms.Form

    Private Sub cmdPartyDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPartyDelete.Click

        ' With Resume Next, a failing Select, Delete or MoveNext does not stop the handler, so
        ' later tables and the heading row are still processed.
        On Error Resume Next
        Dim Style, Msg, Response, Title

        ' vbDefaultButton2 makes No the default button, so pressing Enter does not delete.
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this complete Party ?"

        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then

            ' Catering is deleted as a single current row, not in a loop; party text below is
            ' handled the same way.
            If SelectCatering() Then
                rsPartyCatering.Delete()
            End If
            ' Each child table is emptied by MoveFirst, then Delete and MoveNext until EOF;
            ' MoveNext after Delete is what moves past the deleted row.
            If SelectAttires() Then
                With rsPartyAttire
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectBakeries() Then
                With rsPartyBakery
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If


            If SelectEntertainments() Then
                With rsPartyEntertainment
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If


            If SelectDecorations() Then
                With rsPartyDecorations
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If


            If SelectLocations() Then
                With rsPartyLocation
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If


            If SelectAudioVisuals() Then
                With rsPartyAudioVisual
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectLodgings() Then
                With rsPartyLodging
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectTransportations() Then
                With rsPartyTransport
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectPhotos() Then
                With rsPartyPhoto
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectGifts() Then
                With rsPartyGifts
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectPartyText() Then
                rsPartyText.Delete()
            End If
            If SelectPromotions() Then
                With rsPartyPromotional
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectCleanings() Then
                With rsPartyCleaning
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectExtras() Then
                With rsPartyExtra
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            If SelectParticipants() Then
                With rsPartyParticipants
                    .MoveFirst()
                    While Not .EOF

                        .Delete()
                        .MoveNext()

                    End While
                End With
            End If

            ' These tables use DeletePartyRows, which starts at the recordset's current position
            ' rather than calling MoveFirst.
            If SelectSecurities() Then DeletePartyRows(rsPartySecurity)
            If SelectFoods() Then DeletePartyRows(rsPartyFood)
            If SelectBeverages() Then DeletePartyRows(rsPartyBeverage)
            If SelectDrinks() Then DeletePartyRows(rsPartyDrinks)
            If SelectPartyToDos() Then DeletePartyRows(rsPartyToDo)
            ' The heading row is deleted last, after all of its child rows.
            rsPartyHeading.Delete()
            ' Reloads the party list so the deleted party no longer appears.
            LoadList()

        End If

    End Sub

    ' Deletes every row of rs from its current row on, as cmdPartyDelete_Click does per table.
    Private Sub DeletePartyRows(ByVal rs As ADODB.Recordset)
        ' If rs is already at EOF, nothing is deleted.
        While Not rs.EOF
            rs.Delete()
            rs.MoveNext()
        End While
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        With frmHelp
            ' The form name is put in the help form's label before it is shown.
            .Label1.Text = "frmParty"
            .Show()
        End With
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Keeps the companion lists scrolled to the same top row as the visible lists, so entries
        ' at the same index stay side by side.
        On Error Resume Next
        List2.TopIndex = List1.TopIndex
        ListToDo2.TopIndex = ListToDo.TopIndex
    End Sub

    Private Sub txtPartyTime_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPartyTime.MouseDown
        ' Clicking the time text swaps it for the date picker; dpPartyTime_LostFocus swaps them
        ' back.
        txtPartyTime.Visible = False
        dpPartyTime.Visible = True
    End Sub

    Private Sub dpPartyTime_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpPartyTime.LostFocus
        ' The picker value is copied as text and then reparsed with CDate so it can be reformatted
        ' with m_strTimeFormat.
        txtPartyTime.Text = dpPartyTime.Value
        txtPartyTime.Text = Format(CDate(txtPartyTime.Text), m_strTimeFormat)
        dpPartyTime.Visible = False
        txtPartyTime.Visible = True
    End Sub


    Private Sub txtDateToDo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDateToDo.MouseDown
        txtDateToDo.Visible = False
        dpDateToDo.Visible = True
    End Sub

    '------------------------ PARTY TODO
    Private Sub ClearPartyToDo()
        txtToDoName.Text = ""
        txtDateToDo.Text = ""
        txtTimeToDo.Text = ""
        txtWhatToTo.Text = ""
        chkTransToOutlook.Checked = False
    End Sub


    Private Sub UpdatePartyToDo()
        On Error Resume Next
        ' An empty name means nothing is shown, so no write is made.
        If Len(txtToDoName.Text) = 0 Then Exit Sub
        With rsPartyToDo
            .Fields("ToName").Value = txtToDoName.Text
            ' A date or time that does not parse is not written, so the field keeps its stored
            ' value; valid input is stored as text formatted with m_strDateFormat or
            ' m_strTimeFormat.
            If IsDate(txtDateToDo.Text) Then .Fields("DateToDo").Value = Format(CDate(txtDateToDo.Text), m_strDateFormat)
            If IsDate(txtTimeToDo.Text) Then .Fields("TimeToDo").Value = Format(CDate(txtTimeToDo.Text), m_strTimeFormat)
            .Fields("ToDoWhat").Value = txtWhatToTo.Text
            If chkTransToOutlook.Checked Then
                .Fields("ToDoTransToOutlook").Value = True
            Else
                .Fields("ToDoTransToOutlook").Value = False
            End If


            ' Writes to whichever row rsPartyToDo is on, so callers must run this before the
            ' recordset is repositioned.
            .Update()
        End With
    End Sub

    Private Sub ShowPartyToDo()
        With rsPartyToDo
            txtToDoName.Text = .Fields("ToName").Value
            Dim dtm As Boolean
            dtm = IsDate(.Fields("DateToDo").Value)
            ' The date and time boxes are only set when the field holds a date, so callers clear
            ' the form first to avoid showing the previous item's values.
            If dtm = True Then
                txtDateToDo.Text = Format(.Fields("DateToDo").Value, m_strDateFormat)
            End If
            dtm = IsDate(.Fields("TimeToDo").Value)
            If dtm = True Then
                txtTimeToDo.Text = Format(.Fields("TimeToDo").Value, m_strTimeFormat)
            End If
            ' Appending "" turns a Null field into an empty string.
            txtWhatToTo.Text = .Fields("ToDoWhat").Value & ""
            Dim blnTest As Boolean


            blnTest = .Fields("ToDoTransToOutlook").Value
            ' An item already marked as transferred disables the transfer button; another enables it.
            If blnTest = True Then
                chkTransToOutlook.Checked = True
                cmdTransferToOutlook.Enabled = False
            Else
                chkTransToOutlook.Checked = False
                cmdTransferToOutlook.Enabled = True
            End If

        End With
    End Sub
    Private Sub ListToDo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListToDo.SelectedIndexChanged

        ' Saves the previously shown item while rsPartyToDo is still on its row, and only then
        ' clears the form and selects the new item.
        UpdatePartyToDo()
        ClearPartyToDo()
        ' Keeps the companion lists on the same index as ListToDo.
        ListToDo_1.SelectedIndex = ListToDo.SelectedIndex
        ListToDo2.SelectedIndex = ListToDo.SelectedIndex
        If SelectPartyToDo() Then
            ShowPartyToDo()
        End If

    End Sub


    Private Sub cmdToDoNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdToDoNew.Click
        ' Saves and clears the shown item, then sets the flag; no record is added here.
        UpdatePartyToDo()
        ClearPartyToDo()
        ' m_NewRecord is the flag set here; nothing else is done with it in this handler.
        m_NewRecord = True
        txtToDoName.Focus()

    End Sub

    Private Sub cmdToDoDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdToDoDelete.Click
        On Error Resume Next
        Dim Style, Msg, Response, Title

        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "DELETE RECORD"
        Msg = "Do you really want to delete this To-Do  Item?"

        Response = MsgBox(Msg, Style, Title)
        If Response = vbYes Then
            ' Deletes the current row of rsPartyToDo, which is the item last shown.
            rsPartyToDo.Delete()
            ClearPartyToDo()
            ' Reloads the to-do list so the deleted item is gone.
            LoadListToDo()
        End If
    End Sub


    '-------------------CATERING
    Private Sub ShowCatering()


        With rsPartyCatering
            ' Appending "" turns Null text fields into empty strings.
            txtSupplierFood.Text = .Fields("SupplierFood").Value & ""
            txtFood.Text = .Fields("FoodSupplied").Value & ""
            ' Amounts use a thousands separator and two decimals, so 1234.5 shows as "1,234.50".
            txtValueFood.Text = Format(.Fields("FoodValue").Value, "###,##0.00")
            txtValueFoodChild.Text = Format(.Fields("FoodValueChild").Value, "###,##0.00")

            txtSupplierBeverage.Text = .Fields("SupplierBeverage").Value & ""
            txtBeverage.Text = .Fields("BeverageSupplied").Value & ""
            txtValueBeverage.Text = Format(.Fields("BeverageValue").Value, "###,##0.00")
            txtValueBeverageChild.Text = Format(.Fields("BeverageValueChild").Value, "###,##0.00")

            txtSupplierCutlery.Text = .Fields("SupplierCutlery").Value & ""
            txtCutlery.Text = .Fields("CutlerySupplied").Value & ""
            txtValueCutlery.Text = Format(.Fields("CutleryValue").Value, "###,##0.00")
            txtValueCutleryChild.Text = Format(.Fields("CutleryValueChild").Value, "###,##0.00")

            txtSupplierPlates.Text = .Fields("SupplierPlates").Value & ""
            txtPlates.Text = .Fields("PlatesSupplied").Value & ""
            txtValuePlates.Text = Format(.Fields("PlatesValue").Value, "###,##0.00")
            txtValuePlatesChild.Text = Format(.Fields("PlatesValueChild").Value, "###,##0.00")

            txtSupplierMiscellaneous.Text = .Fields("SupplierMiscellaneous").Value & ""
            txtMiscellaneous.Text = .Fields("MiscellaneousSupplied").Value & ""
            txtValueMiscellaneous.Text = Format(.Fields("MiscellaneousValue").Value, "###,##0.00")
            txtValueMiscellaneousChild.Text = Format(.Fields("MiscellaneousValueChild").Value, "###,##0.00")

        End With

    End Sub
    Private Sub UpdateCatering()

        On Error Resume Next
        ' "0" is the value ClearCatering puts in this box, so a cleared form is not saved. A
        ' loaded record with zero food shows as "0.00", which does not match, so it is still
        ' written.
        If txtValueFood.Text = "0" Then Exit Sub
        With rsPartyCatering
            .Fields("SupplierFood").Value = txtSupplierFood.Text
            .Fields("FoodSupplied").Value = txtFood.Text
            ' Values are assigned as text, and the recordset converts them to the field's type.
            ' Under Resume Next, a field that rejects its text is skipped and the others are still
            ' written.
            .Fields("FoodValue").Value = txtValueFood.Text
            .Fields("FoodValueChild").Value = txtValueFoodChild.Text

            .Fields("SupplierBeverage").Value = txtSupplierBeverage.Text
            .Fields("BeverageSupplied").Value = txtBeverage.Text
            .Fields("BeverageValue").Value = txtValueBeverage.Text
            .Fields("BeverageValueChild").Value = txtValueBeverageChild.Text

            .Fields("SupplierCutlery").Value = txtSupplierCutlery.Text
            .Fields("CutlerySupplied").Value = txtCutlery.Text
            .Fields("CutleryValue").Value = txtValueCutlery.Text
            .Fields("CutleryValueChild").Value = txtValueCutleryChild.Text

            .Fields("SupplierPlates").Value = txtSupplierPlates.Text
            .Fields("PlatesSupplied").Value = txtPlates.Text
            .Fields("PlatesValue").Value = txtValuePlates.Text
            .Fields("PlatesValueChild").Value = txtValuePlatesChild.Text

            .Fields("SupplierMiscellaneous").Value = txtSupplierMiscellaneous.Text
            .Fields("MiscellaneousSupplied").Value = txtMiscellaneous.Text
            .Fields("MiscellaneousValue").Value = txtValueMiscellaneous.Text
            .Fields("MiscellaneousValueChild").Value = txtValueMiscellaneousChild.Text

            .Update()
        End With

    End Sub

    Private Sub ClearCatering()

        txtSupplierFood.Text = ""
        txtFood.Text = ""
        ' Writing 0 to the value boxes puts the text "0" in them, which UpdateCatering treats as
        ' meaning nothing to save.
        txtValueFood.Text = 0
        txtValueFoodChild.Text = 0

        txtSupplierBeverage.Text = ""
        txtBeverage.Text = ""
        txtValueBeverage.Text = 0
        txtValueBeverageChild.Text = 0

        txtSupplierCutlery.Text = ""
        txtCutlery.Text = ""
        txtValueCutlery.Text = 0
        txtValueCutleryChild.Text = 0

        txtSupplierPlates.Text = ""
        txtPlates.Text = ""
        txtValuePlates.Text = 0
        txtValuePlatesChild.Text = 0

        txtSupplierMiscellaneous.Text = ""
        txtMiscellaneous.Text = ""
        txtValueMiscellaneous.Text = 0
        txtValueMiscellaneousChild.Text = 0

    End Sub

    '-------------------ATTIRE


    Private Sub ShowListAttire()
        On Error Resume Next

        Dim dblSum As Double

        ' ListAttire holds names and ListAttire_1 holds the matching RecordID at the same index,
        ' so both are cleared and filled together.
        ListAttire.Items.Clear()
        ListAttire_1.Items.Clear()

        dblSum = 0
        With rsPartyAttire
            ' On an empty recordset MoveFirst raises an error that Resume Next skips; EOF is
            ' already true, so the lists stay empty and the total is 0.
            .MoveFirst()
            While Not .EOF
                ListAttire.Items.Add(.Fields("ClotheName").Value)
                ListAttire_1.Items.Add(CLng(.Fields("RecordID").Value))
                ' Sums ClotheCost over every row; costs of 12.5 and 30 give "42.50". Under Resume
                ' Next, a row whose cost cannot be added leaves the sum unchanged and the loop
                ' goes on.
                dblSum = dblSum + .Fields("ClotheCost").Value
                .MoveNext()
            End While

        End With
        txtAttireSumCost.Text = Format(dblSum, "###,##0.00")
        ' The same total is shown in both boxes.
        txtTotAttire.Text = Format(dblSum, "###,##0.00")
    End Sub

    Private Sub UpdateAttire()
        On Error Resume Next
        ' An empty name means no attire item is shown, so nothing is saved.
        If Len(txtAttireName.Text) = 0 Then Exit Sub

        With rsPartyAttire
            .Fields("ClotheSupplier").Value = txtAttireSupplier.Text
            .Fields("ClotheName").Value = txtAttireName.Text
            .Fields("ClotheCost").Value = txtAttireCost.Text
            .Fields("ClotheNote").Value = txtAttireNote.Text

            ' The arrival date and time are only written when they parse, so invalid text leaves
            ' the stored value unchanged.
            If IsDate(txtAttireDate.Text) Then
                .Fields("ClotheArrivalDate").Value = txtAttireDate.Text
            End If
            If IsDate(txtAttireTime.Text) Then
                .Fields("ClotheArrivalTime").Value = txtAttireTime.Text
            End If
            .Fields("ClotheSupplierMail").Value = txtAttireSupplierMail.Text

            .Fields("ClotheSupplierPhone").Value = txtAttireSupplierPhone.Text
            .Fields("ClotheSupplierContact").Value = txtAttireSupplierContact.Text
            ' Saves the current row of rsPartyAttire, so it must run before the recordset moves to
            ' another item.
            .Update()
        End With

    End Sub

    Private Sub ShowAttire()
        On Error Resume Next
        With rsPartyAttire
            txtAttireSupplier.Text = .Fields("ClotheSupplier").Value & ""
            txtAttireName.Text = .Fields("ClotheName").Value & ""
            txtAttireCost.Text = Format(.Fields("ClotheCost").Value, "###,##0.00")
            txtAttireNote.Text = .Fields("ClotheNote").Value & ""
            ' Date and time boxes are only overwritten when the field holds a date, so ClearAttire
            ' should run first.
            If IsDate(.Fields("ClotheArrivalDate").Value) = True Then
                txtAttireDate.Text = Format(.Fields("ClotheArrivalDate").Value, m_strDateFormat)
            End If
            If IsDate(.Fields("ClotheArrivalTime").Value) = True Then
                txtAttireTime.Text = Format(.Fields("ClotheArrivalTime").Value, m_strTimeFormat)
            End If
            txtAttireSupplierMail.Text = .Fields("ClotheSupplierMail").Value & ""

            txtAttireSupplierPhone.Text = .Fields("ClotheSupplierPhone").Value & ""
            txtAttireSupplierContact.Text = .Fields("ClotheSupplierContact").Value & ""

        End With

    End Sub

    Private Sub ClearAttire()
        txtAttireSupplier.Text = ""
        txtAttireName.Text = ""
        ' The cost box is reset to "0" rather than left empty.
        txtAttireCost.Text = 0
        txtAttireNote.Text = ""
        txtAttireDate.Text = ""
        txtAttireTime.Text = ""
        txtAttireSupplierMail.Text = ""
        txtAttireSupplierPhone.Text = ""
        txtAttireSupplierContact.Text = ""


    End Sub

    Private Function SelectAttires() As Boolean
        Try
            ' A recordset must be closed before it can be opened again with a new query.
            If rsPartyAttire.State <> ObjectStateEnum.adStateClosed Then rsPartyAttire.Close()
            strSql = "SELECT * FROM PartyAttire WHERE CLng(PartyCounter) ="
            ' For a selected party counter of 17 the query reads: SELECT * FROM PartyAttire WHERE
            ' CLng(PartyCounter) ="17" ORDER BY ClotheName.
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            strSql = strSql & " ORDER BY ClotheName"
            ' Opens with a static cursor and pessimistic locking, so UpdateAttire and the delete
            ' loop can write through it.
            rsPartyAttire.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            ' MoveFirst raises an error when no rows came back, which goes to Catch. A True result
            ' therefore means at least one row exists and the recordset is on the first one.
            rsPartyAttire.MoveFirst()
            SelectAttires = True
        Catch
            ' Any failure, such as no selected party, a failed open or an empty result, clears the
            ' error and returns False so callers skip this table.
            Err.Clear()
            SelectAttires = False
            Exit Function
        End Try
    End Function


End Class
