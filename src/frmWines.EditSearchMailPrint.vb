' Event handlers and one helper on the wine form create, edit, search, mail and print wine records
' held in ADO recordsets. rsWines holds wine rows and rsWineText holds per-language text rows
' linked to a wine by WineCounter; rsWineyards holds wineries. List1/List1_1 and List2/List2_1 are
' parallel lists of display names and counters, kept in step by index. The shared flag
' boolNewLanguage links creation to focus loss: cmdNew_Click or btnNewLanguage_Click set it, and
' Text1_LostFocus or cboLanguageText_LostFocus finish the new row and clear it. Most handlers use
' On Error Resume Next, so a failing step is skipped and the steps after it still run.
Partial Public Class frmWines
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new wine from the filter controls (the _0 set) and copies their values into the
    ''' edit controls (the _1 set). The wine row is saved first, so its WineCounter can be read and
    ''' copied into the new text row. The text row gets its language when cboLanguageText loses
    ''' focus.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        On Error Resume Next
        DisconnectFieldsText()
        DisconnectFieldsWine()
        ' With the flag set, Text1_LostFocus adds the new wine to List1 once a name is typed, and
        ' cboLanguageText_LostFocus saves the language on the pending text row.
        boolNewLanguage = True
        With rsWines
            .AddNew()
            .Fields("WineCountry").Value = cboCountry_0.Text
            .Fields("WineRegion").Value = cboRegion_0.Text
            ' lstRegion_0 holds region IDs in step with cboRegion_0 (see
            ' cboRegion_0_SelectedIndexChanged), so its selected item is the ID of the shown
            ' region.
            .Fields("WineRegionID").Value = CLng(lstRegion_0.SelectedItem)
            .Fields("WineType").Value = cboType_0.Text
            .Fields("WineBrand").Value = cboBrand_0.Text
            .Fields("PercentAlcohol").Value = 12
            .Fields("WineDateInDatabase").Value = Format(Now, m_strDateFormat)
            ' Update commits the row and MoveLast positions on it, so the WineCounter read below
            ' comes from this new wine.
            .Update()
            .MoveLast()
        End With
        cboCountry_1.Text = cboCountry_0.Text
        cboRegion_1.Text = cboRegion_0.Text
        cboType_1.Text = cboType_0.Text
        cboBrand_1.Text = cboBrand_0.Text
        txtWineRegion.Text = CLng(lstRegion_0.SelectedItem)
        txtWineCounter.Text = rsWines.Fields("WineCounter").Value
        cboLanguageText.Text = cboLanguage.Text
        txtPriceDate.Text = Format(Now, m_strDateFormat)
        ' These defaults match the field values: 12 percent alcohol, 0 sugar and acid, price 0,
        ' reviewer "N/A".
        Text1_1.Text = 12
        Text1_2.Text = 0
        Text1_3.Text = 0
        txtWineText0.Text = 0
        txtWineText4.Text = "N/A"
        With rsWineText
            .AddNew()
            .Fields("WineCounter").Value = CLng(rsWines.Fields("WineCounter").Value)
            .Fields("WineLanguage").Value = Trim(cboLanguage.Text)
            ' The default currency comes from rsMyRec, and the default bottle size is 75 cl. The
            ' same values go into cboCurrency and the bottle-size controls below.
            .Fields("WinePriceDim").Value = rsMyRec.Fields("Currency").Value
            .Fields("WinePriceQuant").Value = 75
            .Fields("WinePriceQuantDim").Value = "cl"
            .MoveLast()
        End With
        cboCurrency.Text = rsMyRec.Fields("Currency").Value
        txtWineText1.Text = 75
        cboBottleDim.Text = "cl"
        ' Focus goes to the name box so that its LostFocus handler adds the wine to List1 while
        ' boolNewLanguage is still True.
        Text1.Focus()

        Return
    End Sub

    ''' <summary>
    ''' Shows the picture file on the form and stores the file's raw bytes through an ADODB.Stream.
    ''' The bytes in WineBottlePic therefore keep the file's own format rather than a re-encoded
    ''' bitmap.
    ''' </summary>
    Private Sub btnNewPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewPic.Click
        Dim ms As New IO.MemoryStream
        On Error Resume Next
        With Cmd1
            .FileName = ""
            .Title = "Load Picture from disk"
            .Filter = "Pictures (*.bmp; *.jpg; *.jpeg; *.gif; *.tif; *.tiff; *.cmx; *.pcx; *.kdc)|*.bmp;*.jpg; *.jpeg; *.tif; *.tiff; *.gif; *.cmx; *.pcx; *.kdc"
            .FilterIndex = 1
            .ShowDialog()
            ' FileName was cleared before ShowDialog, so an empty name means the dialog was
            ' cancelled, and nothing is loaded or stored.
            If Len(.FileName) = 0 Then
                Return
            End If
        End With

        curPicture = New System.Drawing.Bitmap(Cmd1.FileName)
        Picture1.Image = curPicture
        StretchSourcePictureFromPicture(curPicture, Picture1)
        m_myStm = New ADODB.Stream
        With m_myStm
            .Type = ADODB.StreamTypeEnum.adTypeBinary
            .Open()
            .LoadFromFile(Cmd1.FileName)
        End With
        With rsWines
            ' Read with no count returns the whole stream, so the entire file goes into the field
            ' before Update saves it.
            .Fields("WineBottlePic").Value = m_myStm.Read()
            .Update()
        End With

        m_myStm.Close()
    End Sub
    ''' <summary>
    ''' Saves a new text row linked to the current wine by its counter and sets the flag.
    ''' cboLanguageText_LostFocus then writes the language and selects the row in List2. No error
    ''' trap is set here, so failures reach the caller.
    ''' </summary>
    Private Sub btnNewLanguage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewLanguage.Click

        With rsWineText
            .AddNew()
            .Fields("WineCounter").Value = CLng(rsWines.Fields("WineCounter").Value)
            .Update()
            .MoveLast()
        End With
        boolNewLanguage = True
        cboLanguageText.Focus()
    End Sub

    Private Sub cmdRegion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRegion.Click
        On Error Resume Next
        List1.Items.Clear()
        List1_1.Items.Clear()
        ' List1 is reloaded and its first entry selected only when SelectRegionWine returns True.
        ' If the list is empty, setting SelectedIndex 0 raises an error, which On Error Resume
        ' Next skips.
        If SelectRegionWine() Then
            LoadList1()
            List1.SelectedIndex = 0
        End If

        Return

    End Sub

    Private Sub btnShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnShow.Click
        Try
            frmWineyardShow.Show()
        Catch
            Beep()
            ' The error text is shown to the user, and Err is then cleared.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Show Wineyard")
            Err.Clear()
        End Try

    End Sub

    Private Sub cmdType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdType.Click

        On Error Resume Next
        List1.Items.Clear()
        ' A nonzero State means the recordset is open. It must be closed before it can be reopened
        ' with new SQL.
        If rsWines.State Then rsWines.Close()
        strSql = "SELECT * FROM Wine WHERE Trim(WineType) ="
        ' Double quotes in the type are doubled so the value stays one quoted literal. For
        ' example, My "Red" becomes "My ""Red""".
        strSql = strSql & Chr(34) & Replace(Trim(cboType_0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";"
        rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWines.MoveFirst()
        LoadList1()
        List1.SelectedIndex = 0

        Return

    End Sub

    Private Sub cmdWinery_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWinery.Click
        ' The text box is swapped for the winery picker; cboWineyard_LostFocus swaps them back.
        cboWineyard.Visible = True
        Text4.Visible = False

    End Sub

    Private Sub cboLanguageText_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cboLanguageText.LostFocus
        On Error Resume Next
        ' When a new text row is pending, it receives the chosen language, List2 is reloaded, and
        ' the last entry is selected to match the MoveLast on rsWineText. The flag is cleared
        ' whether or not a row was pending.
        If boolNewLanguage Then
            With rsWineText
                .Fields("WineLanguage").Value = Trim(cboLanguageText.Text)
                .Update()
            End With
            LoadList2()
            rsWineText.MoveLast()
            List2.SelectedIndex = List2.Items.Count - 1
        End If
        boolNewLanguage = False

        Return

    End Sub

    ''' <summary>
    ''' Fills the winery picker with the wineries whose country and region match the edit controls.
    ''' Quotes in both values are doubled, as in cmdType_Click.
    ''' </summary>
    Private Sub cboRegion_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRegion_1.Click
        On Error Resume Next

        If rsWineyards.State <> ADODB.ObjectStateEnum.adStateClosed Then
            rsWineyards.Close()
        End If
        strSql = "SELECT * FROM Wineyards WHERE Trim(WineryCountry) ="
        strSql = strSql & Chr(34) & Replace(Trim(cboCountry_1.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
        strSql = strSql & " AND Trim(WineRegion) ="
        strSql = strSql & Chr(34) & Replace(Trim(cboRegion_1.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";"
        rsWineyards.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWineyards.MoveFirst()
        cboWineyard.Items.Clear()
        With rsWineyards
            .MoveFirst()
            Do While Not .EOF
                cboWineyard.Items.Add(.Fields("WineryName").Value)
                .MoveNext()
            Loop
        End With
        ' If no winery matched, setting SelectedIndex 0 raises an error, and On Error Resume Next
        ' skips it.
        cboWineyard.SelectedIndex = 0

        Return

    End Sub

    Private Sub cboWineyard_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboWineyard.LostFocus
        ' Len returns nonzero for any text, so Text4 is overwritten only when a winery name is
        ' present.
        If Len(cboWineyard.Text) Then Text4.Text = cboWineyard.Text
        cboWineyard.Visible = False
        Text4.Visible = True
        cmdWinery.Visible = True
        btnShow.Visible = True

    End Sub

    ''' <summary>
    ''' Builds a string from the supplier's WineSearch1, then the purchase number, then WineSearch2,
    ''' and passes it to Process.Start as a file name. For example, "A" + "123" + "B" gives "A123B".
    ''' Msg3, Msg2 and Msg1 from rsLanguage report, in that order, that no supplier was selected,
    ''' that the supplier has no search prefix, or that no purchase number was entered.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click

        Dim p As New Process
        Dim strProg As String
        On Error Resume Next
        If SelectSupplier() Then
            If Len(rsWineSupplier.Fields("WineSearch1").Value) Then
                If Len(txtWineText5.Text) Then
                    strProg = Trim(rsWineSupplier.Fields("WineSearch1").Value) & Trim(txtWineText5.Text) & Trim(rsWineSupplier.Fields("WineSearch2").Value)
                    p.StartInfo.FileName = strProg
                    p.Start()
                Else
                    Beep()
                    MsgBox(rsLanguage.Fields("Msg1").Value)
                End If
            Else
                Beep()
                MsgBox(rsLanguage.Fields("Msg2").Value)
            End If
        Else
            Beep()
            MsgBox(rsLanguage.Fields("Msg3").Value)

        End If

        Return

    End Sub
    ''' <summary>
    ''' Writes the edit controls back to the current rsWines and rsWineText rows. When the wine name
    ''' is empty, nothing is written at all.
    ''' </summary>
    Private Sub UpdateWine()
        'Update the winestuff
        If Len(Text1.Text) = 0 Then Exit Sub
        ' Set after the empty-name check. A conversion that fails below skips only its own
        ' assignment, so that field keeps its previous value.
        On Error Resume Next
        With rsWines
            .Fields("WineCountry").Value = Trim(cboCountry_1.Text)
            .Fields("WineRegion").Value = Trim(cboRegion_1.Text)
            If Len(txtWineRegion.Text) = 0 Then
                .Fields("WineRegionID").Value = 0
            Else : .Fields("WineRegionID").Value = CLng(txtWineRegion.Text)
            End If
            .Fields("WineType").Value = Trim(cboType_1.Text)
            .Fields("WineBrand").Value = Trim(cboBrand_1.Text)
            .Fields("WineName").Value = Trim(Text1.Text)
            .Fields("WineryName").Value = Trim(Text4.Text)
            If Len(txtWineyardID.Text) = 0 Then
                .Fields("WineryNameID").Value = 0
            Else : .Fields("WineryNameID").Value = CLng(txtWineyardID.Text)
            End If
            If Len(Text1_1.Text) Then
                ' Empty boxes store 0, but non-empty text that CDbl cannot read is handled
                ' differently. For example, "abc" raises an error, that assignment is skipped, and
                ' the old percentage remains.
                .Fields("PercentAlcohol").Value = CDbl(Text1_1.Text)
            Else : .Fields("PercentAlcohol").Value = 0
            End If
            If Len(Text1_2.Text) Then
                .Fields("PercentSugar").Value = CDbl(Text1_2.Text)
            Else : .Fields("PercentSugar").Value = 0
            End If
            If Len(Text1_3.Text) Then
                .Fields("PercentAcid").Value = CDbl(Text1_3.Text)
            Else : .Fields("PercentAcid").Value = 0
            End If
            .Update()
        End With
        'update the text-fields
        With rsWineText
            .Fields("WineLanguage").Value = cboLanguageText.Text
            .Fields("WineDescription").Value = txtWineText2.Text
            ' IsNumeric is checked before converting, so non-numeric text stores 0 here rather
            ' than leaving the old price.
            If IsNumeric(txtWineText0.Text) Then
                .Fields("WinePrice").Value = CDbl(txtWineText0.Text)
            Else : .Fields("WinePrice").Value = 0
            End If
            .Fields("WinePriceDim").Value = cboCurrency.Text
            If IsNumeric(txtWineText1.Text) Then
                .Fields("WinePriceQuant").Value = CDbl(txtWineText1.Text)
            Else : .Fields("WinePriceQuant").Value = 0
            End If
            .Fields("WinePriceQuantDim").Value = cboBottleDim.Text
            ' When the text is not a valid date, the revision date is left unchanged instead of
            ' being set to a default.
            If IsDate(txtPriceDate.Text) Then
                .Fields("WinePriceRevised").Value = CDate(txtPriceDate.Text)
            End If
            .Fields("WineBlend").Value = txtWineText3.Text
            If IsNumeric(txtSupplierID.Text) Then
                .Fields("WineSupplierID").Value = CLng(txtSupplierID.Text)
            Else : .Fields("WineSupplierID").Value = 0
            End If
            .Fields("WineSupplierName").Value = cboSupplier.Text
            .Fields("WineReviewBy").Value = txtWineText4.Text
            .Fields("WinePurchaseNumber").Value = txtWineText5.Text
            .Update()
        End With

        Return

    End Sub
    ''' <summary>
    ''' Requeries rsWines down to the single wine with counter lngWine and selects it in List1, which
    ''' loads its texts and picture. Any error is cleared, and the form is left as it stands.
    ''' </summary>
    Public Sub ShowWine(ByVal lngWine As Long)
        'find and show one specific wine
        Try
            If rsWines.State Then rsWines.Close()
            strSql = "SELECT * FROM Wine WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CStr(lngWine) & Chr(34) & ";"
            rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            LoadList1()
            List1.SelectedIndex = 0
        Catch
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' List2_1 holds the text counters in step with List2. Matching its index and reading its Text
    ''' gives the counter of the clicked row. The fields are reconnected only when ShowCurrentText
    ''' returns True.
    ''' </summary>
    Private Sub List2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.Click

        On Error Resume Next
        List2_1.SelectedIndex = List2.SelectedIndex
        If ShowCurrentText(CLng(List2_1.Text)) Then ConnectFieldsText()

        Return

    End Sub

    ''' <summary>
    ''' Fills frmEmail's body with label and value pairs, one per line, with blank lines between
    ''' groups. The subject is the wine name. The sender is taken from rsMyRec when it is not empty.
    ''' </summary>
    Private Sub cmdMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMail.Click

        With frmEmail
            .txtBody.Text = Label6.Text & "  " & cboLanguageText.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label7.Text & "  " & cboCountry_1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label8.Text & "  " & cboRegion_1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label9.Text & " " & cboBrand_1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label10.Text & "  " & cboType_1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label11.Text & " " & Text4.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label12.Text & " " & Text1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
            .txtBody.Text = .txtBody.Text & Label13.Text & " " & txtWineText0.Text & " " & cboCurrency.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label14.Text & " " & txtWineText1.Text & " " & cboBottleDim.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
            .txtBody.Text = .txtBody.Text & Label15.Text & " " & txtWineText2.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
            .txtBody.Text = .txtBody.Text & Label16.Text & " " & txtWineText3.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label20.Text & " " & txtWineText4.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
            .txtBody.Text = .txtBody.Text & Label17.Text & " " & Text1_1.Text & " " & Label23.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label18.Text & " " & Text1_2.Text & " " & Label24.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label19.Text & " " & Text1_3.Text & " " & Label25.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label21.Text & " " & cboSupplier.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Label22.Text & " " & Trim(txtWineText5.Text)
            .txtSubject.Text = Text1.Text
            If Not rsMyRec.Fields("E-MailAdress").Value = "" Then
                .txtFrom.Text = rsMyRec.Fields("E-MailAdress").Value
            End If
            ' A stored picture is attached by saving the displayed image to TempPicture.bmp in the
            ' application folder. btnPastePic_Click uses the same file name.
            If IsDBNull(rsWines.Fields("WineBottlePic").Value) Then
                .txtAttachment.Text = ""
            Else
                Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
                .txtAttachment.Text = My.Application.Info.DirectoryPath & "\TempPicture.bmp"
            End If
            .Show()
        End With

        Return

    End Sub

    Private Sub Text1_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Text1.LostFocus
        On Error Resume Next
        ' Proper case capitalises each word, so "chateau margaux" becomes "Chateau Margaux" before
        ' anything is stored.
        Text1.Text = StrConv(Text1.Text, VbStrConv.ProperCase)
        If boolNewLanguage Then
            If Len(Text1.Text) = 0 Then
                ' While a new wine is pending, focus stays on the box until a name is entered.
                Text1.Focus()
            Else
                ' The name and counter are added at the same index of the parallel lists.
                ' Selecting the new last entry then shows the wine.
                List1.Items.Add(Text1.Text)
                List1_1.Items.Add(CLng(rsWines.Fields("WineCounter").Value))
                boolNewLanguage = False
                List1.SelectedIndex = List1.Items.Count - 1
            End If
        End If

        Return

    End Sub

    Private Sub Text4_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.LostFocus
        On Error Resume Next

        ' A winery row is added only when both the winery and the region are filled in and
        ' FindWinery returns False. The new row takes its country and region from the edit
        ' controls and its region ID from lstRegion_1.
        If (Len(Text4.Text) <> 0) And (Len(cboRegion_1.Text) <> 0) Then
            If Not FindWinery() Then
                If rsWineyards.State Then rsWineyards.Close()
                strSql = "SELECT * FROM Wineyards"
                rsWineyards.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
                With rsWineyards
                    .AddNew()
                    .Fields("WineryCountry").Value = Trim(cboCountry_1.Text)
                    .Fields("WineRegion").Value = Trim(cboRegion_1.Text)
                    .Fields("WineRegionID").Value = CLng(lstRegion_1.SelectedItem)
                    .Fields("WineryName").Value = Trim(Text4.Text)
                    .Update()
                End With
            End If
        End If

        Return

    End Sub

    Private Sub cboCountry_0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCountry_0.SelectedIndexChanged
        On Error Resume Next
        ' The current edits are saved before the lists are cleared and rsWines is replaced by the
        ' new selection. Selecting region 0 then raises cboRegion_0_SelectedIndexChanged, which
        ' reloads List1.
        UpdateWine()
        cboRegion_0.Items.Clear()
        List1.Items.Clear()
        List1_1.Items.Clear()
        If SelectRegion() Then
            LoadRegion()
            cboRegion_0.SelectedIndex = 0
        End If

        Return

    End Sub

    Private Sub cboRegion_0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRegion_0.SelectedIndexChanged
        On Error Resume Next
        UpdateWine()
        List1.Items.Clear()
        List1_1.Items.Clear()
        ' The ID list is kept at the same index as the region combo, so lstRegion_0.SelectedItem
        ' is the ID of the shown region.
        lstRegion_0.SelectedIndex = cboRegion_0.SelectedIndex
        If SelectRegionWine() Then
            LoadList1()
        End If

        Return


    End Sub

    ''' <summary>
    ''' Stores a clipboard image in WineBottlePic and shows it. When the clipboard holds no image,
    ''' only a message is shown and nothing is stored. No error trap is set here.
    ''' </summary>
    Private Sub btnPastePic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPastePic.Click
        Dim bytBLOB As Byte()
        Dim ms As New IO.MemoryStream
        If Not My.Computer.Clipboard.GetImage() Is Nothing Then
            '  PasteImage
            Picture1.Image = My.Computer.Clipboard.GetImage()
            Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
            ' The image is reloaded from the saved file, so curPicture.RawFormat names that file's
            ' format when it is written to the memory stream.
            curPicture = New System.Drawing.Bitmap(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
            curPicture.Save(ms, curPicture.RawFormat)
            bytBLOB = ms.ToArray()
            With rsWines
                ' AppendChunk adds the encoded bytes to the field, and Update then saves the row.
                .Fields("WineBottlePic").AppendChunk(bytBLOB)

                .Update()
            End With

            StretchSourcePictureFromPicture(curPicture, Picture1)
        Else
            MsgBox("The Clipbord does not contain any valid image!")
        End If

        Return

    End Sub

    ''' <summary>
    ''' Passes the current wine's counter and the displayed picture to the print form before showing
    ''' it.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        On Error Resume Next
        With frmPrintWines
            .txtWineNumber.Text = CLng(rsWines.Fields("WineCounter").Value)
            .Picture1.Image = Picture1.Image
            .Show()
        End With


    End Sub
End Class
