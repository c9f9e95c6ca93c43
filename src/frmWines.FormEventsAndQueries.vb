' Runs a wine catalogue form. Load opens ADODB recordsets on the main, language and wine
' connections. The first activation fills the lookup lists, the wine count and the wine list, then
' restores the saved screen language. Closing saves the current wine through UpdateWine and then
' closes the recordsets. ConnectFieldsText copies the current rsWineText row into the controls,
' and the Disconnect routines blank them again. The Select routines reopen rsWines, rsWineRegion
' or rsWineSupplier with a filtered query built in the shared strSql, and some of them fall back
' to an unfiltered query when that fails.
Partial Public Class frmWines
    Inherits System.Windows.Forms.Form


#Region "FORM TOOLS"
    Private Sub frmWines_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        On Error Resume Next

        ' boolFirst is set True only in frmWines_Load and cleared at the end of this handler, so
        ' the setup below runs once per form instance even though Activated fires each time the
        ' form regains focus.
        If boolFirst = False Then Exit Sub

        Call LoadCountry()
        Call LoadBrand()
        Call LoadSupplier()
        Call LoadRegion()
        Call LoadType()

        With rsWines
            ' The cursor is moved through to the last row before RecordCount is read. The same
            ' count goes to the cmdLanguage button and the status bar.
            .MoveFirst()
            .MoveLast()
            cmdLanguage.Text = .RecordCount
            MDIRecipe.StatusLabel1.Text = "Number of Wines: " & .RecordCount
        End With

        Call LoadList1()
        ' This assumes LoadList1 added at least one item. On an empty list the assignment raises,
        ' and On Error Resume Next skips it.
        List1.SelectedIndex = 0

        Call ReadText()

        ' Both dirty flags are cleared only after the list selection and ReadText have run, so any
        ' flag set while the form was being filled is dropped rather than treated as a user edit.
        boolTextDirty = False
        boolWineDirty = False
        boolFirst = False

        ' An empty LanguageScreen value in MyRec falls back to showing all languages.
        If Not (rsMyRec.Fields("LanguageScreen").Value = "") Then
            cboLanguage.Text = rsMyRec.Fields("LanguageScreen").Value
        Else
            cboLanguage.Text = "ALL"
        End If

        ' Only the wine menu stays visible while this form is active.
        MDIRecipe.RecipeMenu.Visible = False
        MDIRecipe.WineMenu.Visible = True
        MDIRecipe.DrinksMenu.Visible = False
        MDIRecipe.CigarMenu.Visible = False

    End Sub
    Private Sub frmWines_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        ' UpdateWine runs while the recordsets are still open. Under On Error Resume Next, a
        ' failed save does not stop the form from closing.
        Call UpdateWine()

        MDIRecipe.WineMenu.Visible = False
        MDIRecipe.StatusLabel1.Text = ""

        ' Each Close stands on its own under Resume Next, so a recordset that was never opened
        ' (for example, after Load failed partway) does not stop the rest from closing.
        rsWines.Close()
        rsWineText.Close()
        rsCountry.Close()
        rsWineBrand.Close()
        rsWineRegion.Close()
        rsWineType.Close()
        rsWineSupplier.Close()
        rsLanguage.Close()
        rsMyRec.Close()

        rsWineyards.Close()
        rsSupplier.Close()

    End Sub
    Private Sub frmWines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' If any Open in this block fails, the Catch shows the message and closes the form.
            ' Recordsets opened before the failure are closed in FormClosing.
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWines", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWines = New ADODB.Recordset
            rsWines.Open("Wine", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWineText = New ADODB.Recordset
            rsWineText.Open("WineText", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWineRegion = New ADODB.Recordset
            rsWineRegion.Open("WineRegion", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWineyards = New ADODB.Recordset
            rsWineyards.Open("Wineyards", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWineSupplier = New ADODB.Recordset
            rsWineSupplier.Open("WineSupplier", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWineBrand = New ADODB.Recordset
            rsWineBrand.Open("WineBrand", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsWineType = New ADODB.Recordset
            rsWineType.Open("WineType", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsSupplier = New ADODB.Recordset
            rsSupplier.Open("Supplier", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            m_iWhichForm = 52
            ' This arms the one-time setup in frmWines_Activated.
            boolFirst = True

            Me.WindowState = FormWindowState.Maximized

            MDIRecipe.WineMenu.Enabled = True
            ' Mono activates a maximized MDI child before its Load: that activation runs here.
            If MdiParent IsNot Nothing AndAlso MdiParent.ActiveMdiChild Is Me Then frmWines_Activated(Me, EventArgs.Empty)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()

        End Try

    End Sub
    Private Sub cmdLanguage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLanguage.Click

        frmWineStatistic.Show()

    End Sub


#End Region

#Region "DATA TOOLS"

#Region "CONNECTORS - DISCONNECTORS"

    Private Sub ConnectFieldsText()

        On Error Resume Next

        With rsWineText
            ' Appending "" turns Null field values into empty text instead of raising.
            cboLanguageText.Text = .Fields("WineLanguage").Value & ""
            txtWineText2.Text = .Fields("WineDescription").Value & ""
            ' Two decimals with thousands separators, e.g. 1234.5 becomes "1,234.50".
            txtWineText0.Text = Format(.Fields("WinePrice").Value, "###,##0.00")
            cboCurrency.Text = .Fields("WinePriceDim").Value & ""
            txtWineText1.Text = .Fields("WinePriceQuant").Value & ""
            cboBottleDim.Text = .Fields("WinePriceQuantDim").Value & ""
            ' A Null or non-date value leaves the date box empty instead of being formatted.
            If IsDate(.Fields("WinePriceRevised").Value) = True Then
                txtPriceDate.Text = Format(.Fields("WinePriceRevised").Value, m_strDateFormat)
            Else
                txtPriceDate.Text = ""
            End If
            txtWineText3.Text = .Fields("WineBlend").Value & ""

            txtSupplierID.Text = .Fields("WineSupplierID").Value & ""
            cboSupplier.Text = .Fields("WineSupplierName").Value & ""

            txtWineText5.Text = .Fields("WinePurchaseNumber").Value & ""
            txtWineText4.Text = .Fields("WineReviewBy").Value & ""
        End With

    End Sub
    ''' <summary>
    ''' Blanks the same controls that ConnectFieldsText fills.
    ''' </summary>
    Private Sub DisconnectFieldsText()

        On Error Resume Next

        cboLanguageText.Text = ""
        txtWineText2.Text = ""
        txtWineText0.Text = ""
        cboCurrency.Text = ""
        txtWineText1.Text = ""
        cboBottleDim.Text = ""
        txtPriceDate.Text = ""
        txtWineText3.Text = ""
        txtSupplierID.Text = ""
        cboSupplier.Text = ""
        txtWineText4.Text = ""
        txtWineText5.Text = ""

    End Sub

#End Region

    Private Sub DisconnectFieldsWine()

        On Error Resume Next

        ' Blanks the wine detail controls.
        cboCountry_1.Text = ""
        cboRegion_1.Text = ""
        cboType_1.Text = ""
        cboBrand_1.Text = ""
        Text1.Text = ""
        Text4.Text = ""
        Text1_1.Text = ""
        Text1_2.Text = ""
        Text1_3.Text = ""

    End Sub
    ''' <summary>
    ''' Both lists are filled in the same loop, so index i of cboSupplier names the supplier whose
    ''' LineCounter sits at index i of lstSupplier. The lists reflect whatever rsWineSupplier
    ''' currently holds, which may be filtered by SelectSupplier.
    ''' </summary>
    Private Sub LoadSupplier()

        On Error Resume Next

        cboSupplier.Items.Clear()
        lstSupplier.Items.Clear()

        With rsWineSupplier
            .MoveFirst()
            While Not .EOF
                cboSupplier.Items.Add(.Fields("SupplierName").Value)
                lstSupplier.Items.Add(CLng(.Fields("LineCounter").Value))
                .MoveNext()
            End While
        End With

    End Sub

#Region "SEARCH TOOLS"

    Private Sub SelectAll()

        On Error Resume Next

        ' Errors here are ignored. The recordset is then closed and reopened with all wines sorted
        ' by name.
        rsWines.MoveFirst()

        If rsWines.State Then rsWines.Close()

        strSql = "SELECT * FROM Wine ORDER BY WineName;"
        ' With no connection argument, Open reuses the recordset's existing ActiveConnection,
        ' which is the wine connection set in Load. The other Select routines rely on the same
        ' behaviour.
        rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWines.MoveFirst()

    End Sub
    Private Function SelectBrand() As Boolean

        Try

            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE WineBrand ="
            ' Double quotes in the brand are doubled so the value stays one quoted literal, e.g.
            ' a"b becomes "a""b".
            strSql = strSql & Chr(34) & Replace(cboBrand_0.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            ' MoveFirst raises on an empty result, so a brand with no wines returns False through
            ' the Catch and leaves rsWines open but empty.
            rsWines.MoveFirst()
            Return True

        Catch e As Exception
            Err.Clear()
            Return False

        End Try

    End Function
    Private Function SelectRegion() As Boolean

        Try

            If rsWineRegion.State Then rsWineRegion.Close()

            ' Narrows the regions to those of the country chosen in cboCountry_0.
            strSql = "SELECT * FROM WineRegion WHERE WineCountry ="
            strSql = strSql & Chr(34) & Replace(cboCountry_0.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineRegion"
            rsWineRegion.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegion.MoveFirst()
            Return True

        Catch e As Exception
            Err.Clear()
            ' On any failure the full region list is loaded instead and False is returned, so
            ' callers still get a usable recordset.
            If rsWineRegion.State Then rsWineRegion.Close()
            strSql = "SELECT * FROM WineRegion ORDER BY WineRegion"
            rsWineRegion.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            Return False

        End Try
    End Function
    Private Function SelectRegionWine() As Boolean

        Try

            If rsWines.State Then rsWines.Close()

            strSql = "SELECT * FROM Wine WHERE CLng(WineRegionID) ="
            ' The filter value is the selected region item, trimmed and quote-escaped the same way
            ' as the brand filter.
            strSql = strSql & Chr(34) & Replace(Trim(lstRegion_0.SelectedItem), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsWines.MoveFirst()
            Return True

        Catch e As Exception
            Err.Clear()
            Return False

        End Try

    End Function
    Private Function SelectOneRegion() As Boolean

        Try

            If rsWineRegion.State Then rsWineRegion.Close()

            strSql = "SELECT * FROM WineRegion WHERE CLng(LineCounter) ="
            ' Looks up a single region by the LineCounter chosen in lstRegion_1.
            strSql = strSql & Chr(34) & Replace(Trim(lstRegion_1.SelectedItem), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql & " ORDER BY WineName"
            rsWineRegion.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsWineRegion.MoveFirst()
            Return True

        Catch e As Exception
            Err.Clear()
            Return False

        End Try

    End Function
    Private Function SelectSupplier() As Boolean

        On Error Resume Next
        ' The second On Error replaces the first, so every error up to Exit Function jumps to
        ' ErrorHandler.
        On Error GoTo ErrorHandler

        If rsWineSupplier.State Then rsWineSupplier.Close()

        strSql = "SELECT * FROM WineSupplier WHERE CLng(LineCounter) ="
        ' CLng raises on empty or non-numeric text, e.g. "" or "abc", which sends control to
        ' ErrorHandler.
        strSql = strSql & Chr(34) & CLng(Me.txtSupplierID.Text) & Chr(34) & ";"
        rsWineSupplier.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWineSupplier.MoveFirst()
        SelectSupplier = True

        Exit Function

ErrorHandler:
        Err.Clear()

        On Error Resume Next

        ' The fallback reopens all suppliers, rebuilds both supplier lists from them, and returns
        ' False.
        If rsWineSupplier.State Then rsWineSupplier.Close()

        strSql = "SELECT * FROM WineSupplier"
        rsWineSupplier.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

        rsWineSupplier.MoveFirst()

        Call LoadSupplier()

        SelectSupplier = False

    End Function
    ''' <summary>
    ''' This routine is public and reads its filter from frmPrintWines.txtWineNumber. If that box is
    ''' empty it exits early, returns the default False, and leaves rsWines as it was.
    ''' </summary>
    Function SelectWine() As Boolean

        On Error GoTo lblError

        ' On an empty rsWines this raises and jumps to lblError, which reloads all wines.
        rsWines.MoveFirst()
        If Len(frmPrintWines.txtWineNumber.Text) = 0 Then Exit Function

        If rsWines.State Then rsWines.Close()

        strSql = "SELECT * FROM Wine WHERE CLng(WineCounter) ="
        strSql = strSql & Chr(34) & CLng(frmPrintWines.txtWineNumber.Text) & Chr(34) & ";"
        rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWines.MoveFirst()
        SelectWine = True

        Exit Function

lblError:

        Err.Clear()

        ' The fallback reloads every wine without an ORDER BY and returns False.
        On Error Resume Next

        If rsWines.State Then rsWines.Close()
        strSql = "SELECT * FROM Wine;"
        rsWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        SelectWine = False

    End Function

#End Region

#End Region

End Class
