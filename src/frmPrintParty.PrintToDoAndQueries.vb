' Prints a party's drinks shopping list and to-do list through the shared print object cPrint. It
' also reopens the form's ADODB recordsets for each party section, filtered by the number in
' txtPartyID. Each print routine walks its recordset from the current row. When the page fills, it
' prints a footer, moves one row on, starts a new page and returns, so the next call resumes with
' the following row. The recordsets must be open before printing, and each print loop rewinds its
' recordset with MoveFirst once it reaches the end. A radio button handler records the chosen
' report and its heading text.
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one page of drink rows (item, quantity, unit price, line total and wrapped notes)
    ''' and, once the recordset is exhausted, the grand total. It returns at once unless
    ''' chkSelectFoods is checked.
    ''' </summary>
    Private Sub PrintDrinksShoppingList()

        ' Static, so the running total survives the early return at each page break; a list
        ' spanning three pages still ends with the sum of every row. It is reset to 0 only after
        ' the total has been printed.
        Static curSum As Double
        Dim x As cPrintClass

        If chkSelectFoods.Checked = False Then Exit Sub

        Try
            ' PrintHeading runs on every call, including each resumed page.
            PrintHeading()
            x = cPrint
            With rsPartyDrinks
                Do While Not .EOF
                    x.pPrint(.Fields("DrinksItem").Value, 30, True)
                    x.pRightJust(.Fields("DrinksQuantity").Value, 180, True)
                    ' Prices get thousands separators and two decimals, so 1234.5 becomes 1,234.50
                    ' and 0 becomes 0.00. The formatted text is handed to pRightJust at positions
                    ' 180, 300 and 450.
                    x.pRightJust(Format(.Fields("DrinksItemAPrice").Value, "###,##0.00"), 300, True)
                    x.pRightJust(Format(.Fields("DrinksItemSumPrice").Value, "###,##0.00"), 450, True)
                    ' Appending an empty string turns a Null notes field into empty text before it
                    ' is wrapped between positions 500 and 900.
                    x.pPrintM(.Fields("DrinksNotes").Value & "", 500, 900, False, False)
                    ' Adds the raw field value, not the formatted string, so the total keeps full
                    ' precision.
                    curSum = curSum + .Fields("DrinksItemSumPrice").Value
                    ' At a page break the row just printed is already counted and is skipped
                    ' before returning, so the next call continues with the following row instead
                    ' of printing it twice.
                    If x.pEndOfPage Then
                        x.pFooter("")
                        .MoveNext()
                        x.pNewPage()
                        Exit Sub
                    Else : .MoveNext()
                    End If
                Loop
                x.pPrint("", -1, False)
                ' The label for the total row comes from the rsLanguage table.
                x.pPrint(rsLanguage.Fields("PrintHeadSum").Value, 30, True)
                x.pRightJust(Format(curSum, "###,##0.00"), 450, False)
                curSum = 0
                ' The footer and pEndDoc are issued only when the print object reports no further
                ' pages; otherwise pEndDoc is not called here.
                If Not x.HasMorePages Then
                    x.pFooter("")
                    x.pEndDoc()
                End If
                x = Nothing
                ' Rewinds the drinks recordset so it can be walked again; this depends on the
                ' static cursor opened by SelectDrinks.
                .MoveFirst()
            End With
        Catch
            ' Any error ends the routine after showing its message, leaving the recordset at
            ' whatever row it had reached.
            MsgBox(Err.Description) : Err.Clear() : Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Prints the to-do section, paging the same way as the drinks list. It starts with a bold
    ''' header block: the group box title, the chosen report heading and two column captions above a
    ''' rule. Then it prints one row per task, with its date and wrapped text.
    ''' </summary>
    Private Sub PrintToDo()
        Dim x As cPrintClass

        Try
            x = cPrint
            With x
                .FontSize = 10 : .pPrint("", -1, False)
                .FontBold = True
                .pPrint(GroupBox4.Text, 30, False)
                ' strHeading is set by the radio button handlers, for example
                ' RadioButton1_CheckedChanged.
                .pPrint(strHeading, 30, False)
                .pPrint("", -1, False)
                .pPrint(rsLanguage.Fields("PrintToDo1").Value, 30, True)
                .pPrint(rsLanguage.Fields("PrintToDo2").Value, 100, False)
                ' The rule spans the page width minus 30 on each side.
                .pLine(30, .PageWidth - 30, 1, True)
                .FontBold = False
                .FontSize = 10 : .pPrint("", -1, False)
            End With
            With rsPartyToDo
                Do While Not .EOF
                    ' Dates use the form's m_strDateFormat string; rows arrive sorted by DateToDo
                    ' from SelectToDo.
                    x.pPrint(Format(.Fields("DateToDo").Value, m_strDateFormat), 30, True)
                    x.pPrintM(.Fields("ToDoWhat").Value & "", 100, 900, False, False)
                    ' As in the drinks list, the cursor advances past the printed row before
                    ' returning at a page break, so the next call resumes without repeating it.
                    If x.pEndOfPage Then
                        x.pFooter("")
                        .MoveNext()
                        x.pNewPage()
                        Exit Sub
                    Else : .MoveNext()
                    End If
                Loop
                If Not x.HasMorePages Then
                    x.pFooter("")
                    x.pEndDoc()
                End If
                x = Nothing
                .MoveFirst()
            End With
        Catch
            ' An error shows its message and returns; no footer or pEndDoc is issued on this path.
            MsgBox(Err.Description) : Err.Clear() : Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reopens rsPartyHeading for the party number in txtPartyID and returns True if at least one
    ''' row came back. CLng raises an error for text that is not a number, and MoveFirst raises one
    ''' on an empty result; both are caught and turned into False. For ID text 42, the query ends
    ''' with CLng(PartyCounter) ="42".
    ''' </summary>
    Private Function SelectPartyHeading() As Boolean
        Try
            ' State is nonzero while the recordset is open; closing first lets the same object be
            ' reopened for another party.
            If rsPartyHeading.State Then rsPartyHeading.Close()

            strSql = "SELECT * FROM PartyHeading WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            ' A static cursor can move backwards, which the print routines need when they call
            ' MoveFirst after a pass.
            rsPartyHeading.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyHeading.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Participants come back sorted by last name, then first name, and the result follows the same
    ''' True/False rules as SelectPartyHeading.
    ''' </summary>
    Private Function SelectParticipants() As Boolean
        Try
            If rsPartyParticipants.State Then rsPartyParticipants.Close()

            strSql = "SELECT * FROM PartyParticipants WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY ParticipantLastName, ParticipantFirstName"
            rsPartyParticipants.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyParticipants.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectExtra() As Boolean
        Try
            If rsPartyExtra.State Then rsPartyExtra.Close()

            strSql = "SELECT * FROM PartyExtra WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY ExtraName"
            rsPartyExtra.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyExtra.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectCleaning() As Boolean
        Try
            If rsPartyCleaning.State Then rsPartyCleaning.Close()

            strSql = "SELECT * FROM PartyCleaning WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY CleaningName"
            rsPartyCleaning.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyCleaning.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike most section queries, catering has no ORDER BY, so row order is whatever the provider
    ''' returns.
    ''' </summary>
    Private Function SelectCatering() As Boolean
        Try
            If rsPartyCatering.State Then rsPartyCatering.Close()

            strSql = "SELECT * FROM PartyCatering WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            rsPartyCatering.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyCatering.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectAttire() As Boolean
        Try
            If rsPartyAttire.State Then rsPartyAttire.Close()

            strSql = "SELECT * FROM PartyAttire WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY ClotheName"
            rsPartyAttire.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyAttire.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sorted by DateToDo so PrintToDo lists tasks in date order.
    ''' </summary>
    Private Function SelectToDo() As Boolean
        Try
            If rsPartyToDo.State Then rsPartyToDo.Close()

            strSql = "SELECT * FROM PartyToDo WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY DateToDo"
            rsPartyToDo.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyToDo.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectFoods() As Boolean
        Try
            If rsPartyFood.State Then rsPartyFood.Close()

            strSql = "SELECT * FROM PartyFood WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY FoodItem"
            rsPartyFood.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyFood.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sorted by DrinksItem; this is the recordset PrintDrinksShoppingList walks and then rewinds.
    ''' </summary>
    Private Function SelectDrinks() As Boolean
        Try
            If rsPartyDrinks.State Then rsPartyDrinks.Close()

            strSql = "SELECT * FROM PartyDrinks WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY DrinksItem"
            rsPartyDrinks.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyDrinks.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectPromotional() As Boolean
        Try
            If rsPartyPromotional.State Then rsPartyPromotional.Close()

            strSql = "SELECT * FROM PartyPromotional WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY PromotionalName"
            rsPartyPromotional.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyPromotional.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectDecorations() As Boolean
        Try
            If rsPartyDecorations.State Then rsPartyDecorations.Close()

            strSql = "SELECT * FROM PartyDecorations WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY DecorationName"
            rsPartyDecorations.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyDecorations.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectLodging() As Boolean
        Try
            If rsPartyLodging.State Then rsPartyLodging.Close()

            strSql = "SELECT * FROM PartyLodging WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY LodgingName"
            rsPartyLodging.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyLodging.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectGifts() As Boolean
        Try
            If rsPartyGifts.State Then rsPartyGifts.Close()

            strSql = "SELECT * FROM PartyGifts WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY GiftName"
            rsPartyGifts.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyGifts.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectAV() As Boolean
        Try
            If rsPartyAudioVisual.State Then rsPartyAudioVisual.Close()

            strSql = "SELECT * FROM PartyAudioVisual WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY AudioVisualName"
            rsPartyAudioVisual.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyAudioVisual.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectPhoto() As Boolean
        Try
            If rsPartyPhoto.State Then rsPartyPhoto.Close()

            strSql = "SELECT * FROM PartyPhoto WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY PhotoName"
            rsPartyPhoto.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyPhoto.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectTransport() As Boolean
        Try
            If rsPartyTransport.State Then rsPartyTransport.Close()

            strSql = "SELECT * FROM PartyTransport WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY TransportName"
            rsPartyTransport.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyTransport.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Security rows are sorted by company rather than by a name field.
    ''' </summary>
    Private Function SelectSecurity() As Boolean
        Try
            If rsPartySecurity.State Then rsPartySecurity.Close()

            strSql = "SELECT * FROM PartySecurity WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY SecurityCompany"
            rsPartySecurity.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartySecurity.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Location also has no ORDER BY, so only its first row's position is fixed by MoveFirst.
    ''' </summary>
    Private Function SelectLocation() As Boolean
        Try
            If rsPartyLocation.State Then rsPartyLocation.Close()

            strSql = "SELECT * FROM PartyLocation WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            rsPartyLocation.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyLocation.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Entertainment rows are sorted by performer.
    ''' </summary>
    Private Function SelectEntertainment() As Boolean
        Try
            If rsPartyEntertainment.State Then rsPartyEntertainment.Close()

            strSql = "SELECT * FROM PartyEntertainment WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY EntertainmentPerformer"
            rsPartyEntertainment.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyEntertainment.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function SelectBakery() As Boolean
        Try
            If rsPartyBakery.State Then rsPartyBakery.Close()

            strSql = "SELECT * FROM PartyBakery WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY BakeryName"
            rsPartyBakery.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyBakery.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Beverages come from their own table, PartyBeverage, not PartyDrinks, and are sorted by
    ''' BeverageItem.
    ''' </summary>
    Private Function SelectBeverage() As Boolean
        Try
            If rsPartyBeverage.State Then rsPartyBeverage.Close()

            strSql = "SELECT * FROM PartyBeverage WHERE CLng(PartyCounter) ="
            strSql = strSql & """" & CLng(txtPartyID.Text) & """"
            strSql = strSql & " ORDER BY BeverageItem"
            rsPartyBeverage.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsPartyBeverage.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' When RadioButton1 becomes checked, it selects print mode 1 and loads its heading from the
    ''' language table into strHeading. Of the four output checkboxes, it leaves only chkWord
    ''' enabled. Nothing happens when the button is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            iPrint = 1
            strHeading = rsLanguage.Fields("RadioButton1").Value
            chkExcel.Enabled = False
            chkWord.Enabled = True
            chkInternet.Enabled = False
            chkDefault.Enabled = False
            ' Clears each of the other twenty-one options by hand so only this one stays selected.
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            RadioButton8.Checked = False
            RadioButton9.Checked = False
            RadioButton10.Checked = False
            RadioButton11.Checked = False
            RadioButton12.Checked = False
            RadioButton13.Checked = False
            RadioButton14.Checked = False
            RadioButton15.Checked = False
            RadioButton16.Checked = False
            RadioButton17.Checked = False
            RadioButton18.Checked = False
            RadioButton19.Checked = False
            RadioButton20.Checked = False
            RadioButton21.Checked = False
            RadioButton22.Checked = False
        End If
    End Sub
End Class
