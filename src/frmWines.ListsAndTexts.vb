' Fills the wine form's combos, paired lists and captions from ADODB recordsets, and reopens those
' recordsets with filtered SQL built in the shared strSql. Control runs in two steps: a Select or
' Find function closes a recordset, reopens it on a query and moves to its first row, then a Load
' or Connect routine reads from wherever that recordset now stands. The order matters, because
' every loader reads rsWines, rsWineText, rsCountry and the rest as the last query left them.
' Several lists come in pairs, with a visible text in one list and a counter key at the same index
' in its twin.
Imports ADODB
Partial Public Class frmWines
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Copies the current rsWines row into the edit controls, so rsWines must be on a record, as
    ''' SelectCurrentWine leaves it. Text fields append "" so a Null becomes an empty string, while
    ''' the region ID, winery ID and counter are assigned as they are.
    ''' </summary>
    Private Sub ConnectFieldsWine()
        With rsWines
            cboCountry_1.Text = .Fields("WineCountry").Value & ""
            cboRegion_1.Text = .Fields("WineRegion").Value & ""
            Me.txtWineRegion.Text = .Fields("WineRegionID").Value
            Me.txtWineyardID.Text = .Fields("WineryNameID").Value
            cboType_1.Text = .Fields("WineType").Value & ""
            cboBrand_1.Text = .Fields("WineBrand").Value & ""
            Me.Text1.Text = .Fields("WineName").Value & ""
            Me.Text4.Text = .Fields("WineryName").Value & ""
            Me.Text1_1.Text = .Fields("PercentAlcohol").Value & ""
            Me.Text1_2.Text = .Fields("PercentSugar").Value & ""
            Me.Text1_3.Text = .Fields("PercentAcid").Value & ""
            txtWineCounter.Text = .Fields("WineCounter").Value
        End With
    End Sub
    ''' <summary>
    ''' Looks for the winery whose trimmed country, region and name match the two combos and Text4.
    ''' Each value goes inside double quotes with inner quotes doubled, so Ch"x becomes "Ch""x". An
    ''' empty result makes MoveFirst throw, so no match and a failed query both return False.
    ''' </summary>
    Private Function FindWinery() As Boolean
        Try
            If rsWineyards.State <> ObjectStateEnum.adStateClosed Then rsWineyards.Close()
            strSql = "SELECT * FROM Wineyards WHERE Trim(WineryCountry) ="
            strSql = strSql & Chr(34) & Replace(Trim(Me.cboCountry_1.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & "AND Trim(WineRegion) ="
            strSql = strSql & Chr(34) & Replace(Trim(Me.cboRegion_1.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & "AND Trim(WineryName) ="
            strSql = strSql & Chr(34) & Replace(Trim(Me.Text4.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";"
            rsWineyards.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWineyards.MoveFirst()
            Return True
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds List2 with each text's language and List2_1 with its TextCounter at the same index,
    ''' so the index chosen in List2 finds the key for ShowCurrentText. An empty rsWineText leaves
    ''' both lists cleared.
    ''' </summary>
    Private Sub LoadList2()
        On Error Resume Next
        List2.Items.Clear()
        List2_1.Items.Clear()
        With rsWineText
            If .EOF And .BOF Then Exit Sub
            .MoveFirst()
            Do Until rsWineText.EOF
                List2.Items.Add(.Fields("WineLanguage").Value)
                List2_1.Items.Add(.Fields("TextCounter").Value)
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Finds the rsLanguage row whose Language equals m_FileExt, copies its captions into the
    ''' labels, frames and language buttons, then calls Update.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do Until .EOF()
                If .Fields("Language").Value = m_FileExt Then
                    Me.Label1.Text = .Fields("Label1").Value
                    Me.Label2.Text = .Fields("Label2").Value
                    Me.Label3.Text = .Fields("Label3").Value
                    Me.Label4.Text = .Fields("Label4").Value
                    Me.Label5.Text = .Fields("Label5").Value
                    Me.Label6.Text = .Fields("Label6").Value
                    Me.Label7.Text = .Fields("Label7").Value
                    Me.Label8.Text = .Fields("Label8").Value
                    Me.Label9.Text = .Fields("Label9").Value
                    Me.Label10.Text = .Fields("Label10").Value
                    Me.Label11.Text = .Fields("Label11").Value
                    Me.Label12.Text = .Fields("Label12").Value
                    Me.Label13.Text = .Fields("Label13").Value
                    Me.Label14.Text = .Fields("Label14").Value
                    Me.Label15.Text = .Fields("Label15").Value
                    Me.Label16.Text = .Fields("Label16").Value
                    Me.Label17.Text = .Fields("Label17").Value
                    Me.Label18.Text = .Fields("Label18").Value
                    Me.Label19.Text = .Fields("Label19").Value
                    Me.Label20.Text = .Fields("Label20").Value
                    Me.Label21.Text = .Fields("Label21").Value
                    Me.Label22.Text = .Fields("Label22").Value
                    Me.Label23.Text = .Fields("Label23").Value
                    Me.Label24.Text = .Fields("Label24").Value
                    Me.Label25.Text = .Fields("Label25").Value
                    Me.Frame1.Text = .Fields("Frame2").Value
                    Me.Frame2.Text = .Fields("Frame3").Value
                    Me.Frame3.Text = .Fields("Frame3").Value
                    Me.btnDeleteLanguage.Text = .Fields("btnDeleteLanguage").Value
                    Me.btnNewLanguage.Text = .Fields("btnNewLanguage").Value

                    ' Leaving here keeps a matched language from reaching the MakeNewRecordset
                    ' call below.
                    .Update()
                    Exit Sub
                Else

                    .MoveNext()
                End If
            Loop
        End With
        ' Reached only when the loop runs to EOF with no match, which includes an empty
        ' rsLanguage, where EOF is true at once.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    ''' <summary>
    ''' Both brand combos get the same entries in recordset order. Because of Resume Next, the four
    ''' fixed bottle units are added even when rsWineBrand is empty or fails.
    ''' </summary>
    Private Sub LoadBrand()
        On Error Resume Next
        Me.cboBrand_0.Items.Clear()
        Me.cboBrand_1.Items.Clear()
        With rsWineBrand
            .MoveFirst()
            Do Until .EOF()
                cboBrand_0.Items.Add(.Fields("WineBrand").Value)
                cboBrand_1.Items.Add(.Fields("WineBrand").Value)
                .MoveNext()
            Loop
        End With
        Me.cboBottleDim.Items.Clear()
        cboBottleDim.Items.Add("cl")
        cboBottleDim.Items.Add("l")
        cboBottleDim.Items.Add("ml")
        cboBottleDim.Items.Add("dl")
    End Sub
    ''' <summary>
    ''' Opens rsCountry twice: first sorted by Country for the country and currency combos, then
    ''' sorted by CountryLanguage for the language combos. The method ends with rsCountry left open
    ''' on the language query.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next
        Me.cboCountry_0.Items.Clear()
        Me.cboCountry_1.Items.Clear()
        Me.cboCurrency.Items.Clear()

        'VALUTA----------
        If rsCountry.State <> ObjectStateEnum.adStateClosed Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)


        With rsCountry
            .MoveFirst()
            Do Until .EOF()
                cboCountry_0.Items.Add(.Fields("Country").Value)
                cboCountry_1.Items.Add(.Fields("Country").Value)
                ' Empty and "N/A" currencies are skipped. Repeats are not removed, so two
                ' countries sharing a currency list it twice.
                If Not .Fields("Currency").Value = "" And .Fields("Currency").Value <> "N/A" Then
                    cboCurrency.Items.Add(.Fields("Currency").Value)
                End If
                .MoveNext()
            Loop
        End With
        '------------------
        'LANGUAGE--------
        Me.cboLanguage.Items.Clear()
        Me.cboLanguageText.Items.Clear()
        If rsCountry.State <> ObjectStateEnum.adStateClosed Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

        ' Holds the last language added. The query sorts by language, so comparing with the
        ' previous row alone drops every repeat: Norwegian, Norwegian, Swedish yields Norwegian,
        ' Swedish.
        Dim Old_Language As String = ""

        With rsCountry
            .MoveFirst()
            Do Until .EOF()
                If Not .Fields("CountryLanguage").Value = "" Then
                    If Old_Language <> .Fields("CountryLanguage").Value Then
                        cboLanguage.Items.Add(.Fields("CountryLanguage").Value)
                        Me.cboLanguageText.Items.Add(.Fields("CountryLanguage").Value)
                        Old_Language = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With
        ' "ALL" goes only into cboLanguage, after the sorted languages. cboLanguageText receives
        ' real languages only.
        cboLanguage.Items.Add("ALL")
    End Sub
    ''' <summary>
    ''' List1 gets the wine names and List1_1 the WineCounter as Long at the same index, which
    ''' SelectCurrentWine reads back. With an empty rsWines the method exits before the status
    ''' label, so the old count stays shown.
    ''' </summary>
    Public Sub LoadList1()
        On Error Resume Next
        List1.Items.Clear()
        List1_1.Items.Clear()
        With rsWines
            If .BOF And .EOF Then Exit Sub
            .MoveFirst()
            Do Until rsWines.EOF
                List1.Items.Add(.Fields("WineName").Value)
                List1_1.Items.Add(CLng(.Fields("WineCounter").Value))
                .MoveNext()
            Loop
            MDIRecipe.StatusLabel1.Text = "Number of Wines: " & rsWines.RecordCount
        End With
    End Sub
    ''' <summary>
    ''' Each region combo is paired with a list that holds that region's LineCounter at the same
    ''' index.
    ''' </summary>
    Private Sub LoadRegion()
        On Error Resume Next
        Me.cboRegion_0.Items.Clear()
        Me.lstRegion_0.Items.Clear()
        Me.cboRegion_1.Items.Clear()
        Me.lstRegion_1.Items.Clear()
        With rsWineRegion
            .MoveFirst()
            Do Until .EOF()
                cboRegion_0.Items.Add(.Fields("WineRegion").Value)
                lstRegion_0.Items.Add(CLng(.Fields("LineCounter").Value))
                cboRegion_1.Items.Add(.Fields("WineRegion").Value)
                lstRegion_1.Items.Add(CLng(.Fields("LineCounter").Value))
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Both type combos receive the same entries from rsWineType, in recordset order.
    ''' </summary>
    Private Sub LoadType()
        On Error Resume Next
        Me.cboType_0.Items.Clear()
        Me.cboType_1.Items.Clear()
        With rsWineType
            .MoveFirst()
            Do Until .EOF()
                cboType_0.Items.Add(.Fields("WineType").Value)
                cboType_1.Items.Add(.Fields("WineType").Value)
                .MoveNext()
            Loop
        End With
    End Sub

    '--SELECT-

    Private Function SelectCountry() As Boolean
        ' Reopens rsWines on the wines whose trimmed country equals cboCountry_0, sorted by name.
        ' If nothing matches, MoveFirst throws and the catch reopens every wine and returns False,
        ' so rsWines ends open either way.
        Try
            If rsWines.State <> ObjectStateEnum.adStateClosed Then rsWines.Close()
            strSql = "SELECT * FROM Wine WHERE Trim(WineCountry) ="
            strSql = strSql & Chr(34) & Replace(Trim(cboCountry_0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            Return True
        Catch ex As Exception
            Err.Clear()
            If rsWines.State <> ObjectStateEnum.adStateClosed Then rsWines.Close()
            strSql = "SELECT * FROM Wine;"
            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reopens rsWineText on the current wine's texts. It returns True when one text's trimmed
    ''' language equals cboLanguageText, leaving the recordset on that row, and otherwise returns
    ''' False at EOF. On an error it reopens all texts and returns False.
    ''' </summary>
    Private Function SelectWineCountry() As Boolean
        'SELECT LANGUAGE
        rsWineText.MoveFirst()
        Try
            If rsWineText.State <> ObjectStateEnum.adStateClosed Then rsWineText.Close()
            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(rsWines.Fields("WineCounter").Value) & Chr(34)
            With rsWineText
                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()
                Do Until .EOF
                    If Trim(.Fields("WineLanguage").Value) = Trim(Me.cboLanguageText.Text) Then
                        Return True
                    End If

                    .MoveNext()

                Loop
            End With
            Return False
        Catch ex As Exception
            If rsWineText.State <> ObjectStateEnum.adStateClosed Then rsWineText.Close()
            strSql = "SELECT * FROM WineText;"
            rsWineText.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens the single text whose TextCounter equals ID, such as a value from List2_1. On failure
    ''' it shows a message and returns False, leaving rsWineText as the failed call left it.
    ''' </summary>
    Private Function ShowCurrentText(ByVal ID As Long) As Boolean
        Try
            If rsWineText.State <> ObjectStateEnum.adStateClosed Then rsWineText.Close()
            strSql = "SELECT * FROM WineText WHERE CLng(TextCounter) ="
            strSql = strSql & Chr(34) & ID & Chr(34)
            rsWineText.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWineText.MoveFirst()
            Return True
        Catch ex As Exception
            MsgBox("Feil")
            Err.Clear()

            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens the current wine's texts and returns True. If the wine has none, the catch opens the
    ''' whole table and adds a row for it, so this function returns True on both paths.
    ''' </summary>
    Private Function SelectWineText() As Boolean
        Try
            If rsWineText.State <> ObjectStateEnum.adStateClosed Then rsWineText.Close()
            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(rsWines.Fields("WineCounter").Value) & Chr(34)
            rsWineText.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWineText.MoveFirst()

            Return True
        Catch ex As Exception
            '--SITUATION 2: No WineCounter - Shall be created..
            Err.Clear()
            If rsWineText.State <> ObjectStateEnum.adStateClosed Then rsWineText.Close()
            strSql = "SELECT * FROM WineText"
            rsWineText.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            'skriv inn informasjonen
            With rsWineText
                .AddNew()
                ' A new text is keyed to the current wine and uses the language chosen in
                ' cboLanguageText.
                .Fields("WineCounter").Value = CLng(rsWines.Fields("WineCounter").Value)
                .Fields("WineLanguage").Value = Trim(Me.cboLanguageText.Text)
                .Fields("WinePriceDim").Value = rsMyRec.Fields("Currency").Value

                ' The default of 75 cl matches the controls set below, so the form shows what the
                ' new row holds. MoveLast ends the AddNew, which in ADO saves the pending row.
                .Fields("WinePriceQuant").Value = 75
                .Fields("WinePriceQuantDim").Value = "cl"
                .MoveLast()
            End With

            cboCurrency.Text = rsMyRec.Fields("Currency").Value
            txtWineText1.Text = 75
            cboBottleDim.Text = "cl"
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Reopens rsWines on the wine whose counter is selected in List1_1. With nothing selected,
    ''' CLng gives 0 and that counter is searched for. No row makes MoveFirst throw and return
    ''' False.
    ''' </summary>
    Public Function SelectCurrentWine() As Boolean
        Try
            If rsWines.State <> ObjectStateEnum.adStateClosed Then rsWines.Close()
            strSql = "SELECT * FROM Wine WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34) & ";"

            rsWines.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            Return True
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the picture to the clipboard only when the box holds an image.
    ''' </summary>
    Private Sub btnCopyPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPic.Click
        ' save the image in the Picturebox to the system clipboard
        If Me.Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Me.Picture1.Image)
    End Sub
    ''' <summary>
    ''' Clears the wine lists, then filters by cboCountry_0. When SelectCountry returns False the
    ''' lists stay empty, even though rsWines then holds all wines.
    ''' </summary>
    Private Sub cmdCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCountry.Click
        On Error Resume Next
        Me.List1.Items.Clear()
        Me.List1_1.Items.Clear()
        rsWines.MoveFirst()
        If SelectCountry() Then
            LoadList1()
            List1.SelectedIndex = 0
        End If
    End Sub

    '---------------------DELETE
    Private Sub btnDeleteLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLanguage.Click
        ' Deletes the current text after confirmation, then reloads the wine's texts. If that
        ' removed the wine's last text, SelectWineText adds a default one in its place before
        ' LoadList2 redraws.
        On Error Resume Next
        Dim I As Object
        Dim mStyle As Microsoft.VisualBasic.MsgBoxStyle
        Dim mTitle, mMsg As Object
        ' The message box style is kept as a number, and only a Yes answer is acted on.
        mStyle = 292
        On Error Resume Next
        I = mStyle
        mTitle = "Delete Wine Text"
        mMsg = "Do you really want to delete this Wine Text ?"
        Select Case MsgBox(mMsg, I, mTitle)
            Case MsgBoxResult.Yes
                With rsWineText
                    .Delete(AffectEnum.adAffectCurrent)
                    SelectWineText()
                    LoadList2()
                End With
        End Select
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        On Error Resume Next
        ' The current rsWines row is deleted with no confirmation, unlike the wine text delete.
        ' Its texts go first, while the row still gives their WineCounter.
        SelectWineText()
        ' Deletes from the current text to EOF. Normally that is all of the wine's texts. For a
        ' wine without texts, SelectWineText has just added a default row and left the recordset
        ' on it as the last row, so only that row is deleted.
        Do Until rsWineText.EOF
            rsWineText.Delete(AffectEnum.adAffectCurrent)
            rsWineText.MoveNext()
        Loop
        ' After the wine row goes, the list is rebuilt from the recordset SelectAll leaves and the
        ' first entry is selected.
        rsWines.Delete(AffectEnum.adAffectCurrent)
        SelectAll()
        LoadList1()
        List1.SelectedIndex = 0
    End Sub

    '---------------
End Class
