' Lets the user pick one party report with a radio button and then produce it, either on the
' printer through a print preview or through a writer routine chosen by the check boxes. Each
' CheckedChanged handler records the chosen report number in iPrint, sets strHeading and enables
' only the check boxes that report supports. cmdStartPrint_Click reads iPrint and the check boxes
' to pick a branch, and the printer branch goes through PrintPreview. The preview raises mPD's
' BeginPrint and PrintPage events, and mPD_PrintPage uses iPrint again to pick the drawing
' routine. ReadText fills every caption from the language recordsets and leaves rsLanguage on the
' matching row, which the handlers later read for strHeading.
Partial Public Class frmPrintParty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of the chosen report, 1 to 24; it is read both when the button is clicked and later
    ''' during printing. It starts at 0 until a handler sets it, and 0 matches no case in either
    ''' Select, so nothing is produced.
    ''' </summary>
    Dim iPrint As Integer

    ''' <summary>
    ''' Each report case runs its Select routine first and produces output only when that returns
    ''' True, so a False (for example, nothing chosen) skips output. The form still closes at the
    ''' end.
    ''' </summary>
    Private Sub cmdStartPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartPrint.Click
        Dim bSelected As Boolean
        Dim bWrote As Boolean

        ' For most reports the output order is the same: printer preview if chkDefault is checked,
        ' else the Excel writer if chkExcel is checked, else the plain Write routine.
        Select Case iPrint
            ' Invitations need both a heading and participants, so the second selection runs only
            ' after the first succeeds.
            Case 1 'party headings
                bSelected = SelectPartyHeading()
                If bSelected = True Then
                    bSelected = SelectParticipants()
                    If bSelected = True Then
                        WriteInvitations()
                    End If
                End If
            ' Participants here have a single output with no check box test, which matches
            ' RadioButton2 enabling only chkWord.
            Case 2 'participants
                bSelected = SelectParticipants()
                If bSelected = True Then
                    WritePlacingCards()
                End If
            Case 3 'food
                bSelected = SelectFoods()
                If bSelected = True Then
                    ' The recordset is rewound before any output routine reads it, so output
                    ' starts at the first record wherever the Select routine left the cursor.
                    rsPartyFood.MoveFirst()
                    ' chkDefault takes priority: when it and chkExcel are both checked, only the
                    ' print preview runs.
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteFoodShoppingList()
                        Else
                            WriteFoodShoppingList()
                        End If
                    End If
                End If
            ' Cases 4 to 21 repeat the food pattern, each with its own Select routine, recordset
            ' and pair of writer routines.
            Case 4 'beverage
                bSelected = SelectBeverage()
                If bSelected = True Then
                    rsPartyBeverage.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteBeverageShoppingList()
                        Else
                            WriteBeverageShoppingList()
                        End If
                    End If
                End If
            Case 5 'drinks
                bSelected = SelectDrinks()
                If bSelected = True Then
                    rsPartyDrinks.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteDrinksShoppingList()
                        Else
                            WriteDrinksShoppingList()
                        End If
                    End If
                End If
            Case 6 'attire
                bSelected = SelectAttire()
                If bSelected = True Then
                    rsPartyAttire.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteAttire()
                        Else
                            WriteAttire()
                        End If
                    End If
                End If
            Case 7 'catering
                bSelected = SelectCatering()
                If bSelected = True Then
                    rsPartyCatering.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteCatering()
                        Else
                            WriteCatering()
                        End If
                    End If
                End If
            ' The to-do list has no Excel branch, so chkExcel is ignored here; this matches
            ' RadioButton8 disabling chkExcel.
            Case 8 'to do list
                bSelected = SelectToDo()
                If bSelected = True Then
                    rsPartyToDo.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        ' Reached whenever chkDefault is unchecked, whatever the other check boxes
                        ' show.
                        WriteToDo()
                    End If
                End If
            Case 9 'bakery
                bSelected = SelectBakery()
                If bSelected = True Then
                    rsPartyBakery.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteBakery()
                        Else
                            WriteBakery()
                        End If
                    End If
                End If
            Case 10 'decorations
                bSelected = SelectDecorations()
                If bSelected = True Then
                    rsPartyDecorations.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteDecorations()
                        Else
                            WriteDecorations()
                        End If
                    End If
                End If
            Case 11 'entertainment
                bSelected = SelectEntertainment()
                If bSelected = True Then
                    rsPartyEntertainment.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteEntertainment()
                        Else
                            WriteEntertainment()
                        End If
                    End If
                End If
            Case 12 'location
                bSelected = SelectLocation()
                If bSelected = True Then
                    rsPartyLocation.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteLocation()
                        Else
                            WriteLocation()
                        End If
                    End If
                End If
            Case 13 'audio & visual
                bSelected = SelectAV()
                If bSelected = True Then
                    rsPartyAudioVisual.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteAV()
                        Else
                            WriteAV()
                        End If
                    End If
                End If
            Case 14 'lodging
                bSelected = SelectLodging()
                If bSelected = True Then
                    rsPartyLodging.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteLodging()
                        Else
                            WriteLodging()
                        End If
                    End If
                End If
            Case 15 'security
                bSelected = SelectSecurity()
                If bSelected = True Then
                    rsPartySecurity.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteSecurity()
                        Else
                            WriteSecurity()
                        End If
                    End If
                End If
            Case 16 'transportation
                bSelected = SelectTransport()
                If bSelected = True Then
                    rsPartyTransport.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteTransport()
                        Else
                            WriteTransport()
                        End If
                    End If
                End If
            Case 17 'photos
                bSelected = SelectPhoto()
                If bSelected = True Then
                    rsPartyPhoto.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWritePhoto()
                        Else
                            WritePhoto()
                        End If
                    End If
                End If
            Case 18 'gifts
                bSelected = SelectGifts()
                If bSelected = True Then
                    rsPartyGifts.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteGifts()
                        Else
                            WriteGifts()
                        End If
                    End If
                End If
            Case 19 'promotional
                bSelected = SelectPromotional()
                If bSelected = True Then
                    rsPartyPromotional.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWritePromotional()
                        Else
                            WritePromotional()
                        End If
                    End If
                End If
            Case 20 'cleaning
                bSelected = SelectCleaning()
                If bSelected = True Then
                    rsPartyCleaning.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteCleaning()
                        Else
                            WriteCleaning()
                        End If
                    End If
                End If
            Case 21 'extra
                bSelected = SelectExtra()
                If bSelected = True Then
                    rsPartyExtra.MoveFirst()
                    bSelected = chkDefault.Checked
                    If bSelected = True Then
                        PrintPreview()
                    Else
                        bSelected = chkExcel.Checked
                        If bSelected = True Then
                            ExcelWriteExtra()
                        Else
                            WriteExtra()
                        End If
                    End If
                End If
            ' Nothing is selected or rewound here, and nothing is written unless chkExcel is
            ' checked; RadioButton22 leaves chkExcel as its only enabled output.
            Case 22 'ALL to excel
                bSelected = chkExcel.Checked
                If bSelected = True Then
                    ExcelWriteAll()
                End If
            ' The all-events shopping list is written with no selection step and no check box
            ' test.
            Case 23 'shopping "All"
                WriteAllShopingList()
            ' The order differs from the other reports: chkWord is tested before chkDefault. With
            ' both checked, only WriteParticipants runs.
            Case 24 'participants
                bSelected = SelectParticipants()
                If bSelected = True Then
                    bWrote = chkWord.Checked
                    If bWrote = True Then
                        WriteParticipants()
                    Else
                        bSelected = chkDefault.Checked
                        If bSelected = True Then
                            PrintPreview()
                        Else
                            ' A checked chkInternet reaches this branch, but the branch does
                            ' nothing before the form closes.
                            bSelected = chkInternet.Checked
                            If bSelected = True Then

                            End If
                        End If
                    End If
                End If
        End Select
        ' The form closes on every path, including when a selection returned False or no report
        ' was chosen.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The print dialog lets the user choose a printer for mPD. The preview is shown only when that
    ''' dialog returns OK.
    ''' </summary>
    Private Sub PrintPreview()
        Dim iResponse As Boolean
        ' The dialog is given the shared mPD document, so the printer the user picks is stored in
        ' mPD's settings that the preview then uses.
        Dim pD As New System.Windows.Forms.PrintDialog
        With pD
            .Document = mPD
            ' Print-to-file, page ranges, selection and current page are all hidden, so the user
            ' can only choose a printer and print the whole document.
            .AllowPrintToFile = False
            .AllowSomePages = False
            .AllowSelection = False
            .AllowCurrentPage = False
            .ShowHelp = False
            .ShowNetwork = True
            ' The result is True only for OK; Cancel or closing the dialog skips the preview
            ' completely.
            iResponse = (.ShowDialog = System.Windows.Forms.DialogResult.OK)
        End With
        If iResponse = True Then
            ' Page orientation follows RadioButton19. It is set after the dialog and before the
            ' preview, so the preview pages are laid out with it.
            If RadioButton19.Checked Then
                mPD.DefaultPageSettings.Landscape = True
            Else
                mPD.DefaultPageSettings.Landscape = False
            End If
            ' Showing the preview raises mPD's BeginPrint and PrintPage events, which draw the
            ' pages for the report in iPrint.
            Dim pPV As New System.Windows.Forms.PrintPreviewDialog
            With pPV
                ' The preview opens maximized so the pages are readable at once.
                .WindowState = FormWindowState.Maximized
                .Document = mPD
                mPD.PrintController = New Drawing.Printing.StandardPrintController ' the print dialog's controller would send the pages to the printer
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Raised once per document before the first page, so pStartDoc runs before any drawing routine
    ''' for that run.
    ''' </summary>
    Private Sub mPD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPD.BeginPrint
        cPrint.pStartDoc()
    End Sub

    ''' <summary>
    ''' Raised once for each page. The event arguments are handed to cPrint first so the report
    ''' routine called below can draw on this page.
    ''' </summary>
    Private Sub mPD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPD.PrintPage
        ' This must come before the Select, because the Print routines rely on cPrint to reach the
        ' current page. If nothing sets HasMorePages on e, the document ends after this page.
        cPrint.PrintPage = e
        Select Case iPrint
            ' Reports 1, 2, 22 and 23 draw nothing here. cmdStartPrint_Click never sends 1, 2, 22
            ' or 23 to PrintPreview.
            Case 1 'party headings
            Case 2 'participants
            Case 3 'foods
                PrintFoodShoppingList()
            Case 4 'beverages
                PrintBeverageShoppingList()
            Case 5 'drinks
                PrintDrinksShoppingList()
            Case 6 'attire
                PrintAttire()
            Case 7 'catering
                PrintCatering()
            Case 8 'to do list
                PrintToDo()
            Case 9 'bakery
                PrintBakery()
            Case 10 'decorations
                PrintDecorations()
            Case 11 'entertainment
                PrintEntertainment()
            Case 12 'location
                PrintLocation()
            Case 13 'audio & visual
                PrintAV()
            Case 14 'lodging
                PrintLodging()
            Case 15 'security
                PrintSecurity()
            Case 16 'transportation
                PrintTransport()
            Case 17 'photos
                PrintPhoto()
            Case 18 'gifts
                PrintGifts()
            Case 19 'promotional
                PrintPromotional()
            Case 20 'cleaning
                PrintCleaning()
            Case 21 'extra
                PrintExtra()
            ' Report 22 only has an Excel output, so it never gets here.
            Case 22 'All shopping lists to excel
            Case 24 'participants
                PrintParticipants()
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the row whose Language field equals mRecipe.m_FileExt and copies its texts into the
    ''' form title, the 24 report buttons, the four check boxes and GroupBox3.
    ''' </summary>
    Private Sub ReadText()
        ' Any error, such as a missing field or an empty recordset, moves on to the next
        ' statement, so a failed caption keeps its old text.
        On Error Resume Next
        ' This loop only positions rsLanguage2 on the matching row, or leaves it at EOF when there
        ' is none; nothing is read from it here.
        With rsLanguage2
            .MoveFirst()
            Do Until .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Exit Do
                Else
                    .MoveNext()
                End If

            Loop
        End With

        ' The matching row in rsLanguage is left as the current record. The CheckedChanged
        ' handlers read strHeading from that row, so this must run before any report button is
        ' chosen.
        With rsLanguage
            .MoveFirst()
            Do Until .EOF
                ' The comparison uses the value as stored. For example, with m_FileExt "English",
                ' only a row whose Language is exactly "English" matches.
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value

                    RadioButton1.Text = .Fields("RadioButton1").Value
                    RadioButton2.Text = .Fields("RadioButton2").Value
                    RadioButton3.Text = .Fields("RadioButton3").Value
                    RadioButton4.Text = .Fields("RadioButton4").Value
                    RadioButton5.Text = .Fields("RadioButton5").Value
                    RadioButton6.Text = .Fields("RadioButton6").Value
                    RadioButton7.Text = .Fields("RadioButton7").Value
                    RadioButton8.Text = .Fields("RadioButton8").Value
                    RadioButton9.Text = .Fields("RadioButton9").Value
                    RadioButton10.Text = .Fields("RadioButton10").Value
                    RadioButton11.Text = .Fields("RadioButton11").Value
                    RadioButton12.Text = .Fields("RadioButton12").Value
                    RadioButton13.Text = .Fields("RadioButton13").Value
                    RadioButton14.Text = .Fields("RadioButton14").Value
                    RadioButton15.Text = .Fields("RadioButton15").Value
                    RadioButton16.Text = .Fields("RadioButton16").Value
                    RadioButton17.Text = .Fields("RadioButton17").Value
                    RadioButton18.Text = .Fields("RadioButton18").Value
                    RadioButton19.Text = .Fields("RadioButton19").Value
                    RadioButton20.Text = .Fields("RadioButton20").Value
                    RadioButton21.Text = .Fields("RadioButton21").Value
                    RadioButton22.Text = .Fields("RadioButton22").Value
                    RadioButton23.Text = .Fields("RadioButton23").Value
                    RadioButton24.Text = .Fields("RadioButton24").Value

                    chkDefault.Text = .Fields("chkDefault").Value
                    chkWord.Text = .Fields("chkWord").Value
                    chkExcel.Text = .Fields("chkExcel").Value
                    chkInternet.Text = .Fields("chkInternet").Value

                    GroupBox3.Text = .Fields("GroupBox3").Value
                    ' Update is called on the row that was just read from, before leaving.
                    .Update()
                    ' Leaving here keeps rsLanguage on the matched row, so the fallback below is
                    ' skipped.
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when the loop hits EOF without a match.
        MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)
    End Sub

    ''' <summary>
    ''' Uses its own body instead of ChooseReport because it needs different check box states:
    ''' chkExcel on, chkDefault and chkInternet off. chkWord is left as it was.
    ''' </summary>
    Private Sub RadioButton23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.CheckedChanged
        'SHOPPING LIST for ALL PARTIES / EVENTS
        If RadioButton23.Checked = True Then
            iPrint = 23
            ' Reads from the current row of rsLanguage, which ReadText leaves on the row for the
            ' current language.
            strHeading = rsLanguage.Fields("RadioButton23").Value
            chkExcel.Enabled = True
            chkDefault.Enabled = False
            chkInternet.Enabled = False

            ' Clears buttons 1 to 22. Each one cleared raises its own CheckedChanged with Checked
            ' False, and those handlers then do nothing.
            RadioButton1.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton2.Checked = False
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

    ''' <summary>
    ''' Needs Word and Internet outputs on and Excel off, which ChooseReport cannot set because it
    ''' always turns chkInternet off. chkDefault is left as it was.
    ''' </summary>
    Private Sub RadioButton24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.CheckedChanged
        'PARTICIPANT LIST for ALL PARTIES / EVENTS
        If RadioButton24.Checked = True Then
            iPrint = 24
            ' Like report 23, the heading text comes from the current rsLanguage row.
            strHeading = rsLanguage.Fields("RadioButton24").Value
            chkWord.Enabled = True
            chkExcel.Enabled = False
            chkInternet.Enabled = True


            ' Clears buttons 1 to 22 so the report buttons act as one choice.
            RadioButton1.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            RadioButton2.Checked = False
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

    ''' <summary>
    ''' The body of the RadioButton2 to RadioButton22 handlers, in the form of
    ''' RadioButton1_CheckedChanged: when rb is checked, iPrint and strHeading are set for report i,
    ''' only the outputs that report has (printer, Word, Excel) are enabled, and every other report
    ''' button is cleared, in both group boxes.
    ''' </summary>
    Private Sub ChooseReport(ByVal rb As RadioButton, ByVal i As Integer, ByVal bPrinter As Boolean, ByVal bWord As Boolean, ByVal bExcel As Boolean)
        ' Acts only on the check event. When rb is cleared by another handler, Checked is False
        ' and nothing changes, which stops the handlers from calling each other in a loop.
        If rb.Checked = True Then
            iPrint = i
            ' The field name is built from the report number; for example, i = 9 reads field
            ' "RadioButton9" of the current language row.
            strHeading = rsLanguage.Fields("RadioButton" & i).Value
            ' The three flags decide which outputs cmdStartPrint_Click can reach. A disabled check
            ' box keeps its Checked value, though, and that click handler reads Checked, not
            ' Enabled.
            chkDefault.Enabled = bPrinter
            chkWord.Enabled = bWord
            chkExcel.Enabled = bExcel
            chkInternet.Enabled = False
            ' Every other button from 1 to 24 is cleared. For i = 5 that is buttons 1 to 4 and 6
            ' to 24, which is 23 buttons.
            For n As Integer = 1 To 24
                ' Find searches GroupBox4 and all the controls inside it, and (0) takes the first
                ' button found with that name.
                If n <> i Then CType(GroupBox4.Controls.Find("RadioButton" & n, True)(0), RadioButton).Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Report 2 (participants) only has a Word output; cmdStartPrint_Click writes its placing cards
    ''' without testing any check box.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ChooseReport(RadioButton2, 2, False, True, False)
    End Sub

    ''' <summary>
    ''' Handlers 3 to 7 and 9 to 21 allow printer, Word and Excel, matching the three-way branch
    ''' each has in cmdStartPrint_Click.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ChooseReport(RadioButton3, 3, True, True, True)
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ChooseReport(RadioButton4, 4, True, True, True)
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        ChooseReport(RadioButton5, 5, True, True, True)
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        ChooseReport(RadioButton6, 6, True, True, True)
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        ChooseReport(RadioButton7, 7, True, True, True)
    End Sub

    ''' <summary>
    ''' Excel is disabled because the to-do case in cmdStartPrint_Click has no Excel writer.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        ChooseReport(RadioButton8, 8, True, True, False)
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        ChooseReport(RadioButton9, 9, True, True, True)
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        ChooseReport(RadioButton10, 10, True, True, True)
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        ChooseReport(RadioButton11, 11, True, True, True)
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        ChooseReport(RadioButton12, 12, True, True, True)
    End Sub

    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        ChooseReport(RadioButton13, 13, True, True, True)
    End Sub

    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        ChooseReport(RadioButton14, 14, True, True, True)
    End Sub

    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        ChooseReport(RadioButton15, 15, True, True, True)
    End Sub

    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
        ChooseReport(RadioButton16, 16, True, True, True)
    End Sub

    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
        ChooseReport(RadioButton17, 17, True, True, True)
    End Sub

    Private Sub RadioButton18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
        ChooseReport(RadioButton18, 18, True, True, True)
    End Sub

    ''' <summary>
    ''' Report 19 is also the button PrintPreview checks to choose landscape orientation.
    ''' </summary>
    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
        ChooseReport(RadioButton19, 19, True, True, True)
    End Sub

    Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.CheckedChanged
        ChooseReport(RadioButton20, 20, True, True, True)
    End Sub

    Private Sub RadioButton21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
        ChooseReport(RadioButton21, 21, True, True, True)
    End Sub

    ''' <summary>
    ''' Only Excel is enabled, since cmdStartPrint_Click produces report 22 only through
    ''' ExcelWriteAll.
    ''' </summary>
    Private Sub RadioButton22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
        ChooseReport(RadioButton22, 22, False, False, True)
    End Sub

End Class
