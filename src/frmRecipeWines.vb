''' <summary>
''' Lets the user link wines to the recipe named in txtRecipeName/txtRecipeID and unlink them. Load
''' opens one recordset per table, and Activated fills the wine-type combo and the list of the
''' recipe's wines. Picking a type runs a query on rsWine that fills List1 with the matching wines.
''' Each visible list (List1, List2) has a hidden twin (List1_1, List2_1) that holds the WineCounter
''' at the same index, so the two must be filled and selected in step. Transfer writes a RecipeWines
''' row, while Delete or a double-click removes one and reloads List2 from rsRecipeWines.
''' </summary>
Public Class frmRecipeWines
    Dim strSql As String
    Dim rsWine As ADODB.Recordset
    Dim rsRecipeWines As ADODB.Recordset
    Dim rsWineText As ADODB.Recordset
    Dim rsWineType As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset
    ''' <summary>
    ''' Holds language and ID joined by "|", for example language "en" and ID "17" give "en|17"; it
    ''' stays empty until the first Activated, so the first activation always loads.
    ''' </summary>
    Dim strRecipeShown As String 'language and ID of the recipe whose wines are listed

    Private Sub LoadCombo()

        ' With errors passed over, an empty or closed rsWineType just leaves the combo empty.
        On Error Resume Next

        cboType.Items.Clear()

        With rsWineType
            .MoveFirst()

            Do While Not .EOF
                cboType.Items.Add(.Fields("WineType").Value)
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub LoadList1()

        On Error Resume Next

        List1.Items.Clear()
        List1_1.Items.Clear()

        Text1.Text = ""

        With rsWine
            .MoveFirst()

            Do While Not .EOF
                List1.Items.Add(.Fields("WineName").Value)
                ' The counter goes in at the same index as the name, so List1_1.SelectedItem is
                ' the counter of the wine picked in List1.
                List1_1.Items.Add(CLng(.Fields("WineCounter").Value))
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub LoadList2()

        On Error Resume Next

        List2.Items.Clear()
        List2_1.Items.Clear()

        With rsRecipeWines
            .MoveFirst()

            ' Reads the whole of rsRecipeWines, so the lists show whatever that recordset holds:
            ' the recipe's rows after SelectWines succeeds, or the full table after it fails.
            Do While Not .EOF
                List2.Items.Add(.Fields("WineName").Value)
                List2_1.Items.Add(.Fields("WineCounter").Value)
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub frmRecipeWines_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        On Error Resume Next

        ' The lists are loaded again only for another recipe, so a message box or a switch of
        ' windows keeps the user's choices.
        If strRecipeShown = txtRecipeLanguage.Text & "|" & txtRecipeID.Text Then Exit Sub
        strRecipeShown = txtRecipeLanguage.Text & "|" & txtRecipeID.Text

        Call LoadCombo()
        ' Setting the index raises cboType_SelectedIndexChanged, which queries the wines of the
        ' first type and fills List1.
        cboType.SelectedIndex = 0

        If SelectWines() Then
            Call LoadList2()
            ' Selecting the first row raises List2_SelectedIndexChanged, which fills Text2 with
            ' that wine's text.
            List2.SelectedIndex = 0
        End If

        Call ReadText()
        ' ReadText sets the caption, so the recipe name is added after it.
        Me.Text = Me.Text & " " & txtRecipeName.Text

    End Sub

    ''' <summary>
    ''' Fetches every WineText row of the wine picked in List2 and leaves the cursor on the row
    ''' whose language equals the recipe language, returning False when no row matches.
    ''' </summary>
    Private Function SelectTextRecipe() As Boolean

        Try

            If Not rsWineText.State = 0 Then rsWineText.Close()

            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            ' For counter 42 the query ends in ="42", with the number put between double quotes.
            strSql = strSql & Chr(34) & CLng(List2_1.SelectedItem) & Chr(34)

            rsWineText.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With rsWineText
                .MoveFirst()

                Do While Not .EOF
                    ' Only the first row of that language counts; later rows of the same language
                    ' are never reached.
                    If Trim(.Fields("WineLanguage").Value) = Trim(txtRecipeLanguage.Text) Then Exit Do
                    .MoveNext()
                Loop

            End With

            Return Not rsWineText.EOF

        Catch
            MsgBox(Err.Description)
            Err.Clear()
            Return False
        End Try

    End Function

    Private Function SelectTextWine() As Boolean

        Try

            If Not rsWineText.State = 0 Then rsWineText.Close()

            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(rsWine.Fields("WineCounter").Value) & Chr(34)
            strSql = strSql & " And CStr(WineLanguage) ="
            strSql = strSql & " ?"

            Dim cmdText As New ADODB.Command
            cmdText.ActiveConnection = rsWineText.ActiveConnection
            cmdText.CommandText = strSql
            cmdText.Parameters.Append(cmdText.CreateParameter("WineLanguage", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, frmRecipe.cboLanguage.Text))

            rsWineText.Open(cmdText, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With rsWineText
                .MoveFirst()
            End With

            Return True

        Catch
            Err.Clear()
            Return False
        End Try

    End Function
    Private Function SelectTextWineList() As Boolean

        Try

            If Not rsWineText.State = 0 Then rsWineText.Close()

            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(List2_1.SelectedItem) & Chr(34)
            strSql = strSql & " And WineLanguage ="
            strSql = strSql & " ?"

            Dim cmdText As New ADODB.Command
            cmdText.ActiveConnection = rsWineText.ActiveConnection
            cmdText.CommandText = strSql
            cmdText.Parameters.Append(cmdText.CreateParameter("WineLanguage", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, txtRecipeLanguage.Text))

            rsWineText.Open(cmdText, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With rsWineText
                .MoveFirst()
            End With

            Return True

        Catch
            Err.Clear()
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Works like SelectTextRecipe but takes the counter from List1_1, and on any error puts a
    ''' fixed text in Text1 instead of showing a message.
    ''' </summary>
    Private Function SelectWine() As Boolean

        Try

            If Not rsWineText.State = 0 Then rsWineText.Close()

            strSql = "SELECT * FROM WineText WHERE CLng(WineCounter) ="
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)

            With rsWineText
                .Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                .MoveFirst()

                Do While Not .EOF
                    If Trim(.Fields("WineLanguage").Value) = Trim(txtRecipeLanguage.Text) Then Exit Do
                    .MoveNext()
                Loop

            End With

            Return Not rsWineText.EOF

        Catch
            Err.Clear()
            Text1.Text = "No Description found !"
            Return False
        End Try

    End Function

    ''' <summary>
    ''' On success rsRecipeWines holds only this recipe's rows and the result is True.
    ''' </summary>
    Private Function SelectWines() As Boolean
        Try
            If Not rsRecipeWines.State = 0 Then rsRecipeWines.Close()

            strSql = "SELECT * FROM RecipeWines WHERE CLng(RecipeCounter) ="
            strSql = strSql & Chr(34) & CLng(txtRecipeID.Text) & Chr(34)

            rsRecipeWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With rsRecipeWines
                .MoveFirst()
            End With
            Return True
        Catch
            ' Any failure, such as a non-numeric txtRecipeID making CLng throw, gives False and
            ' reopens the whole RecipeWines table, so callers still have an open recordset to walk
            ' or add to.
            SelectWines = False
            Err.Clear()

            If Not rsRecipeWines.State = 0 Then rsRecipeWines.Close()
            strSql = "SELECT * FROM RecipeWines"

            rsRecipeWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With rsRecipeWines
                .MoveFirst()
            End With
        End Try
    End Function

    Private Function SelectWineList() As Boolean
        Try

            If Not rsRecipeWines.State = 0 Then rsRecipeWines.Close()

            strSql = "SELECT * FROM RecipeWines WHERE CLng(RecipeCounter) ="
            strSql = strSql & Chr(34) & CLng(List1_1.Items(List1_1.SelectedIndex)) & Chr(34)

            rsRecipeWines.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            With rsRecipeWines
                .MoveFirst()
            End With

        Catch
            SelectWineList = False
            Err.Clear()
        End Try

    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim Button, Msg, iReply, Title
        ' 4 asks for Yes/No buttons, 32 adds the question icon and 256 makes No the default
        ' button.
        Button = 4 + 32 + 256    ' Define buttons.

        On Error Resume Next

        Title = "DELETE WINE"    ' Define title.

        Msg = "Do you really want to delete this Recipe Wine ?"   ' Define message.

        iReply = MsgBox(Msg, Button, Title)

        ' 6 is the value MsgBox returns for Yes.
        If iReply = 6 Then
            ' This removes the recipe's row of the wine chosen in List2, then List2 is rebuilt
            ' from that recordset.
            SelectWines()
            ' Only the first row whose name matches is removed, so a wine linked twice keeps its
            ' other row; if none matches the cursor is at EOF and the Delete error is passed over.
            Do Until rsRecipeWines.EOF OrElse Trim(rsRecipeWines.Fields("WineName").Value) = Trim(List2.SelectedItem)
                rsRecipeWines.MoveNext()
            Loop
            rsRecipeWines.Delete(ADODB.AffectEnum.adAffectCurrent)
            LoadList2()
        End If

    End Sub

    Private Sub btnNewWine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewWine.Click
        Me.Width = Me.Width + 360
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click

        ' With nothing picked in List1 there is no counter to write, so nothing happens.
        If List1.SelectedIndex < 0 Then Exit Sub
        List2.Items.Add(Trim(List1.Items(List1.SelectedIndex)))
        ' Both List2 lists get the new item so their indexes stay in step; nothing checks whether
        ' the wine is already listed.
        List2_1.Items.Add(List1_1.SelectedItem)
        Text2.Text = Text1.Text
        btnNewWine.Enabled = False

        ' After Activated the recordset is already open on this recipe's rows, so the new row is
        ' added through it; it is opened on the whole table only when closed.
        If rsRecipeWines.State = 0 Then rsRecipeWines.Open("RecipeWines", , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With rsRecipeWines
            .AddNew()
            .Fields("RecipeCounter").Value = CLng(txtRecipeID.Text)
            .Fields("RecipeName").Value = txtRecipeName.Text
            .Fields("WineCounter").Value = CLng(List1_1.SelectedItem)
            .Fields("WineName").Value = Trim(List1.SelectedItem)
            .Update()
        End With

    End Sub

    Private Sub frmRecipeWines_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Each Close is tried even when an earlier one fails or a recordset was never opened.
        On Error Resume Next

        rsRecipeWines.Close()
        rsWineType.Close()
        rsWine.Close()
        rsWineText.Close()
        rsLanguage.Close()

    End Sub

    Private Sub frmRecipeWines_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            rsRecipeWines = New ADODB.Recordset
            ' Recipe rows come from m_ConRecipe, wine data from m_ConWine and captions from
            ' m_ConLanguage; the later queries reuse each recordset's connection, so these must be
            ' opened first.
            rsRecipeWines.Open("RecipeWines", m_ConRecipe, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsWine = New ADODB.Recordset
            rsWine.Open("Wine", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsWineText = New ADODB.Recordset
            rsWineText.Open("WineText", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsWineType = New ADODB.Recordset
            rsWineType.Open("WineType", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset
            ' The captions table carries the form's own name and has one row per language.
            rsLanguage.Open("frmRecipeWines", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Call ReadText()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            ' Any failure to open a table shows the message and closes the form.
            Me.Close()

        End Try

    End Sub

    Private Sub List2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List2.DoubleClick

        On Error Resume Next

        ' Does the same as Delete but without asking first.
        SelectWines()
        Do Until rsRecipeWines.EOF OrElse Trim(rsRecipeWines.Fields("WineName").Value) = Trim(List2.SelectedItem)
            rsRecipeWines.MoveNext()
        Loop
        rsRecipeWines.Delete(ADODB.AffectEnum.adAffectCurrent)
        LoadList2()

    End Sub

    Private Sub ReadText()

        On Error Resume Next
        With rsLanguage
            .MoveFirst()

            Do While Not .EOF
                ' On a match the sub leaves with rsLanguage still on that row, which is where
                ' List2_SelectedIndexChanged later reads Msg1 and Msg2.
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    btnNewWine.Text = .Fields("btnNew").Value
                    btnDelete.Text = .Fields("btnDelete").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        List1.Items.Clear()
        List1_1.Items.Clear()

        On Error Resume Next

        ' The recordset is closed here but keeps its ActiveConnection, which the command below
        ' reuses.
        If Not rsWine.State = 0 Then rsWine.Close()

        strSql = "SELECT * FROM Wine WHERE Trim(WineType) ="
        strSql = strSql & " ?"
        strSql = strSql & " ORDER BY WineName"

        Dim cmdWine As New ADODB.Command
        cmdWine.ActiveConnection = rsWine.ActiveConnection
        cmdWine.CommandText = strSql
        ' The trimmed type from the combo goes in as a parameter, and both sides of the comparison
        ' are trimmed.
        cmdWine.Parameters.Append(cmdWine.CreateParameter("WineType", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(cboType.Text)))

        rsWine.Open(cmdWine, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        With rsWine
            .MoveFirst()
        End With

        ' LoadList1 also clears Text1, so an old description does not stay with a new type.
        Call LoadList1()

    End Sub


    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        ' SelectWine reads List1_1.SelectedItem, so the hidden list must be moved to the same
        ' index first.
        List1_1.SelectedIndex = List1.SelectedIndex

        Try

            If SelectWine() Then
                If Not IsDBNull(rsWineText.Fields("WineDescription").Value) Then
                    Text1.Text = rsWineText.Fields("WineDescription").Value
                Else
                    ' (1) means a row in the recipe language exists but its description is null;
                    ' (2) means no such row was found or the query failed.
                    Text1.Text = "Sorry, no Wine description found ! (1)"
                End If
            Else
                Text1.Text = "Sorry, no Wine description found ! (2)"
            End If

        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try

    End Sub

    Private Sub List2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged

        ' SelectTextRecipe reads List2_1.SelectedItem, so the index is synced before it runs.
        List2_1.SelectedIndex = List2.SelectedIndex

        If SelectTextRecipe() Then
            Text2.Text = rsWineText.Fields("WineDescription").Value
            ' Msg1 and Msg2 come from the caption row ReadText left current, and Format with an
            ' empty pattern only turns each value into text.
            Text2.Text = Text2.Text & vbCrLf & vbCrLf & _
                  rsLanguage.Fields("Msg1").Value & " " & Format(rsWineText.Fields("WinePrice").Value, "") & _
                  " " & Format(rsWineText.Fields("WinePriceDim").Value, "") & _
            " (" & rsWineText.Fields("WinePriceRevised").Value & " )" & vbCrLf & _
                  rsLanguage.Fields("Msg2").Value & " " & _
            Format(rsWineText.Fields("WinePurchaseNumber").Value, "")
        Else
            Text2.Text = "Sorry, no Wine description found !"
        End If

    End Sub

End Class
