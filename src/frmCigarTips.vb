''' <summary>
''' A form for editing cigar tips and tip categories, each kept per language, through ADO recordsets
''' on m_ConCigars, with country languages and a MyRec row from m_ConMain and the screen captions
''' from m_ConLanguage. Load opens the five recordsets, ReadText sets the captions and Me_Activate
''' fills the language combos, the category lists and the tip list. Each visible list has a hidden
''' twin (List1_1, List2_1, lstCategory0, lstCategory1) that holds the record or category number at
''' the same index, and the selection handlers copy the index across before they query. rsCigarTips
''' and rsCigarTipsCategory are reopened again and again, either as a full or filtered set or as one
''' selected row. UpdateTip and UpdateCategory write the text boxes into whatever row is current, so
''' every handler saves before it reopens a recordset.
''' </summary>
Public Class frmCigarTips

    Private boolNewRecord As Boolean
    ''' <summary>
    ''' Shared by every query builder and overwritten each time.
    ''' </summary>
    Private strSql As String
    Private boolFirst As Boolean

    ''' <summary>
    ''' Opened on the whole table at load, then reopened filtered by CategoryNo (LoadList1) or as
    ''' the single row of one RecordNo (SelectTip); UpdateTip and Delete act on its current row.
    ''' </summary>
    Private rsCigarTips As ADODB.Recordset
    ''' <summary>
    ''' Holds the whole table sorted by CategoryText after SelectAllCategory, or just the selected
    ''' row after SelectCategory.
    ''' </summary>
    Private rsCigarTipsCategory As ADODB.Recordset
    Private rsCountry As ADODB.Recordset
    Private rsMyRec As ADODB.Recordset
    ''' <summary>
    ''' ReadText leaves this on the row for the current language, and btnMail reads its captions
    ''' from that row.
    ''' </summary>
    Private rsLanguage As ADODB.Recordset

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmCigarTips"
            .Show()
        End With
    End Sub

    Private Sub btnDeleteCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCategory.Click
        ' MsgBox style 4 gives Yes/No buttons, 32 a question icon and 256 makes the second button
        ' the default; the result 6 means Yes.
        Dim intResp As Integer = 256 + 32 + 4
        Dim strTitle As String
        Dim strMessage As String
        On Error Resume Next
        strTitle = "DELETE THIS RECORD"
        strMessage = "Do you really want to delete this Cigar Category ?"
        intResp = MsgBox(strMessage, intResp, strTitle)
        If intResp = 6 Then
            ' After a List2 selection this is the single row opened by SelectCategory.
            rsCigarTipsCategory.Delete()
            ' The table is reopened in full so the rebuilt list shows every remaining category.
            SelectAllCategory()
            LoadCigarTipsCategory()
        End If
    End Sub
    Private Sub SelectAllCategory()
        Try
            ' State 0 means closed, and ADO will not open a recordset that is already open.
            If rsCigarTipsCategory.State <> 0 Then rsCigarTipsCategory.Close()
            strSql = "SELECT * FROM CigarTipsCategory ORDER BY CategoryText"
            ' Cursor type 3 is static and lock type 2 is pessimistic, so rows can be edited and
            ' saved with Update.
            rsCigarTipsCategory.Open(strSql, m_ConCigars, 3, 2)
            ' On an empty table MoveFirst raises an error, which is shown in the message box.
            rsCigarTipsCategory.MoveFirst()
        Catch
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' The same fill as LoadCigarTipsCategory, but the first error stops the loop and the function
    ''' returns False, leaving the lists partly filled.
    ''' </summary>
    Private Function LoadList2() As Boolean
        List2.Items.Clear()
        List2_1.Items.Clear()
        Try
            With rsCigarTipsCategory
                .MoveFirst()
                Do While Not .EOF
                    ' Both sides are trimmed, so a language stored with padding still matches the
                    ' combo text.
                    If Trim(.Fields("Language").Value) = Trim(cboLanguage2.Text) Then
                        List2.Items.Add(.Fields("CategoryText").Value)
                        ' List2_SelectedIndexChanged relies on this entry sitting at the same
                        ' index as its List2 text.
                        List2_1.Items.Add(CLng(.Fields("RecordNumber").Value))
                    End If
                    .MoveNext()
                Loop
            End With
            LoadList2 = True
        Catch
            Err.Clear()
            LoadList2 = False
        End Try
    End Function
    Private Sub LoadCigarTipsCategory()
        ' Unlike LoadList2, errors neither stop the fill nor get reported.
        On Error Resume Next
        List2.Items.Clear()
        List2_1.Items.Clear()
        With rsCigarTipsCategory
            .MoveFirst()
            Do While Not .EOF
                If LTrim(Trim(.Fields("Language").Value)) = LTrim(Trim(cboLanguage2.Text)) Then
                    List2.Items.Add(.Fields("CategoryText").Value)
                    List2_1.Items.Add(CLng(.Fields("RecordNumber").Value))
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub btnNewCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCategory.Click
        On Error Resume Next
        ' The pending category edit is saved first, because the reopen below would drop it.
        UpdateCategory()
        SelectAllCategory()
        With rsCigarTipsCategory
            .AddNew()
            .Fields("Language").Value = Trim(cboLanguage2.Text)
            ' The placeholder text is not empty, so UpdateCategory will write later edits to this
            ' row.
            .Fields("CategoryText").Value = "???"
            ' The row is stored before RecordNumber is read, so CategoryNo takes the value of the
            ' stored row.
            .Update()
            ' The tips of the category are filed under its CategoryNo.
            .Fields("CategoryNo").Value = .Fields("RecordNumber").Value
            .Update()
        End With
        LoadCigarTipsCategory()
        ' The list loop left the recordset at EOF; this puts it on the last row, which is where
        ' the next UpdateCategory writes.
        rsCigarTipsCategory.MoveLast()
        TextBox4.Text = "???"
        TextBox4.Focus()
    End Sub
    ''' <summary>
    ''' Adds to List1 and List1_1, without clearing them, each tip whose CategoryNo equals that of
    ''' the current category row; returns False on any error.
    ''' </summary>
    Private Function SelectTipCountry() As Boolean
        Try
            With rsCigarTips
                .MoveFirst()
                Do While Not .EOF
                    If Trim(.Fields("Language").Value = Trim(cboLanguage0.Text)) Then
                        ' Empty numbers are passed over before CLng, which would raise an error on
                        ' an empty string.
                        If Not .Fields("CategoryNo").Value = "" Then
                            If CLng(.Fields("CategoryNo").Value) = CLng(rsCigarTipsCategory.Fields("CategoryNo").Value) Then
                                List1.Items.Add(.Fields("TipsName").Value)
                                List1_1.Items.Add(CLng(.Fields("RecordNo").Value))
                            End If
                        End If
                    End If
                    .MoveNext()
                Loop
            End With
            SelectTipCountry = True
        Catch
            Err.Clear()
            SelectTipCountry = False
        End Try
    End Function
    Private Sub ShowCategory()
        With rsCigarTipsCategory
            ' Appending "" turns a null field into an empty string before it is assigned.
            TextBox4.Text = .Fields("CategoryText").Value & ""
            TextBox5.Text = .Fields("CategoryDes").Value & ""
        End With
    End Sub
    Private Function SelectCategory() As Boolean
        Try
            If rsCigarTipsCategory.State <> 0 Then rsCigarTipsCategory.Close()
            strSql = "SELECT * FROM CigarTipsCategory WHERE CLng(RecordNumber) ="
            ' The number is wrapped in double quotes, so a selected 12 gives WHERE
            ' CLng(RecordNumber) ="12"; with nothing selected CLng gives 0, no row is found and
            ' MoveFirst fails.
            strSql = strSql & Chr(34) & CLng(List2_1.SelectedItem) & Chr(34)
            rsCigarTipsCategory.Open(strSql, m_ConCigars, 3, 2)
            rsCigarTipsCategory.MoveFirst()
            SelectCategory = True
        Catch
            Err.Clear()
            SelectCategory = False
            ' Blanking TextBox4 makes the next UpdateCategory skip, so nothing is written over a
            ' row that was not selected.
            TextBox4.Text = ""
            TextBox5.Text = ""
        End Try
    End Function
    Private Sub LoadCategory()
        On Error Resume Next
        cboCategory0.Items.Clear()
        lstCategory0.Items.Clear()
        cboCategory1.Items.Clear()
        lstCategory1.Items.Clear()
        With rsCigarTipsCategory
            .MoveFirst()
            ' The four category lists are filled in step. lstCategory0 and lstCategory1 hold
            ' CategoryNo, each at the same index as the visible combo entry.
            Do While Not .EOF
                ' Filtered by cboLanguage0, the tip side's language, whereas List2 follows
                ' cboLanguage2.
                If LTrim(Trim(.Fields("Language").Value)) = LTrim(Trim(cboLanguage0.Text)) Then
                    cboCategory0.Items.Add(.Fields("CategoryText").Value)
                    lstCategory0.Items.Add(CLng(.Fields("CategoryNo").Value))
                    cboCategory1.Items.Add(.Fields("CategoryText").Value)
                    lstCategory1.Items.Add(CLng(.Fields("CategoryNo").Value))
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                ' A row is picked when its Language equals m_FileExt.
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Frame2.Text = .Fields("Frame2").Value
                    Frame3.Text = .Fields("Frame3").Value
                    Frame4.Text = .Fields("Frame4").Value
                    Frame6.Text = .Fields("Frame6").Value
                    TabPage1.Text = .Fields("TabPage1").Value
                    TabPage2.Text = .Fields("TabPage2").Value
                    ' Leaving here keeps rsLanguage on the matching row.
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when the loop found no row for m_FileExt.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub
    Private Function LoadList1() As Boolean
        Try
            List1.Items.Clear()
            List1_1.Items.Clear()
            If Not rsCigarTips.State = 0 Then rsCigarTips.Close()
            strSql = "SELECT * FROM CigarTips WHERE CLng(CategoryNo) ="
            ' For example, a selected CategoryNo of 5 gives WHERE CLng(CategoryNo) ="5".
            strSql = strSql & Chr(34) & CLng(lstCategory0.SelectedItem) & Chr(34)
            rsCigarTips.Open(strSql, m_ConCigars, 3, 2)
            ' An empty result makes MoveFirst fail, so the function returns False with both lists
            ' cleared.
            rsCigarTips.MoveFirst()
            With rsCigarTips
                Do While Not .EOF
                    ' Compared without trimming, unlike the category loaders.
                    If .Fields("Language").Value = cboLanguage0.Text Then
                        List1.Items.Add(.Fields("TipsName").Value)
                        List1_1.Items.Add(CLng(.Fields("RecordNo").Value))
                    End If
                    .MoveNext()
                Loop
            End With
            LoadList1 = True
        Catch
            Err.Clear()
            LoadList1 = False
        End Try
    End Function
    Sub LoadCountry()
        Dim strTempEurope As String
        On Error Resume Next
        cboLanguage0.Items.Clear()
        cboLanguage1.Items.Clear()
        cboLanguage2.Items.Clear()

        If rsCountry.State <> 0 Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage;"
        rsCountry.Open(strSql, , 3, 2)
        '***********************************************************
        '***  DETERMINE IF THERE ARE ANY COUNTRIES IN LOCATION
        '***********************************************************
        strTempEurope = ""
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                If Not .Fields("CountryLanguage").Value = "" Then
                    ' Only repeats next to each other are dropped, and the ORDER BY puts equal
                    ' languages together: English, English, French gives two entries.
                    If strTempEurope <> .Fields("CountryLanguage").Value Then
                        cboLanguage0.Items.Add(.Fields("CountryLanguage").Value)
                        cboLanguage1.Items.Add(.Fields("CountryLanguage").Value)
                        cboLanguage2.Items.Add(.Fields("CountryLanguage").Value)
                        strTempEurope = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop
        End With
        ' Setting the text to the stored screen language lets cboLanguage0's change handler load
        ' the categories.
        cboLanguage0.Text = rsMyRec.Fields("LanguageScreen").Value
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim intResp As Integer = 256 + 32 + 4
        Dim strTitle As String
        Dim strMessage As String
        On Error Resume Next
        strTitle = "DELETE RECORD"
        strMessage = "Do you really want to delete this Cigar Tip ?"
        intResp = MsgBox(strMessage, intResp, strTitle)
        If intResp = 6 Then
            ' After a List1 selection this is the single tip row from SelectTip; LoadList1 then
            ' reopens the category set without it.
            rsCigarTips.Delete()
            LoadList1()
            List1.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMail.Click
        With frmEmail
            ' Each line of the mail pairs a caption from the current rsLanguage row with a field
            ' value.
            .txtBody.Text = rsLanguage.Fields("Label3").Value & " " & TextBox1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & rsLanguage.Fields("Label1").Value & " " & cboLanguage1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & rsLanguage.Fields("Label4").Value & " " & TextBox2.Text
            .txtBody.Text = .txtBody.Text & vbCrLf & rsLanguage.Fields("Label5").Value
            .txtBody.Text = .txtBody.Text & vbCrLf & TextBox3.Text
            .Show()
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next
        ' Saves the shown tip before AddNew moves off its row.
        UpdateTip()
        With rsCigarTips
            .AddNew()
            .Fields("Language").Value = Trim(cboLanguage0.Text)
            ' The new tip goes into the category shown (lstCategory0 holds its CategoryNo).
            .Fields("CategoryNo").Value = CLng(lstCategory0.SelectedItem)
            ' The category text is stored with the tip next to its CategoryNo.
            .Fields("CategoryText").Value = cboCategory0.Text
            .Fields("TipsName").Value = "???"
            .Update()
        End With
        ' LoadList1 reopens rsCigarTips filtered by the selected category, which lists the new row.
        LoadList1()
        ' Puts the reopened set on its last row, so ShowTip fills the boxes from it and later
        ' UpdateTip calls write there.
        rsCigarTips.MoveLast()
        ShowTip()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' LoadCountry comes first so the language combos have their values; SelectAllCategory must run
    ''' before LoadList2 so the loop walks the whole category table.
    ''' </summary>
    Private Sub Me_Activate()
        On Error Resume Next
        LoadCountry()
        SelectAllCategory()
        LoadList2()
        LoadList1()
        List1.SelectedIndex = 0
    End Sub

    Private Sub frmCigarTips_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Pending tip and category edits are written before the recordsets are closed.
        UpdateTip()
        UpdateCategory()
        rsCigarTips.Close()
        rsCigarTipsCategory.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' Any failure to open a recordset shows the message and closes the form.
    ''' </summary>
    Private Sub frmCigarTips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsCigarTips = New ADODB.Recordset
            rsCigarTips.Open("CigarTips", m_ConCigars, 3, 2)

            rsCigarTipsCategory = New ADODB.Recordset
            rsCigarTipsCategory.Open("CigarTipsCategory", m_ConCigars, 3, 2)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, 3, 2)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, 3, 2)

            rsLanguage = New ADODB.Recordset
            ' This table, named after the form, holds one row of captions per language.
            rsLanguage.Open("frmCigarTips", m_ConLanguage, 3, 2)

            ReadText()
            Me_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub cboLanguage0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLanguage0.SelectedIndexChanged
        On Error Resume Next
        SelectAllCategory()
        LoadCategory()
        ' Selecting the first category triggers cboCategory0's handler, which loads the tips; with
        ' no categories the error is ignored.
        cboCategory0.SelectedIndex = 0
    End Sub

    Private Sub cboCategory0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory0.SelectedIndexChanged
        ' Keeps the hidden CategoryNo list on the same index before LoadList1 reads its
        ' SelectedItem.
        lstCategory0.SelectedIndex = cboCategory0.SelectedIndex
        LoadList1()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' The save must come before SelectTip reopens rsCigarTips; clearing afterwards means a
        ' failed SelectTip leaves TextBox1 empty, so the next UpdateTip skips.
        UpdateTip()
        ClearFields()
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectTip() Then ShowTip()
    End Sub
    Private Function SelectTip() As Boolean
        Try
            If rsCigarTips.State <> 0 Then rsCigarTips.Close()
            strSql = "SELECT * FROM CigarTips WHERE CLng(RecordNo) ="
            ' For example, RecordNo 42 gives WHERE CLng(RecordNo) ="42".
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            rsCigarTips.Open(strSql, m_ConCigars, 3, 2)
            rsCigarTips.MoveFirst()
            SelectTip = True
        Catch
            Err.Clear()
            SelectTip = False
        End Try
    End Function
    Private Sub ShowTip()
        On Error Resume Next
        With rsCigarTips
            cboLanguage1.Text = .Fields("Language").Value & ""
            cboCategory1.Text = .Fields("CategoryText").Value & ""
            ' txtCatNo holds the number UpdateTip writes back as CategoryNo.
            txtCatNo.Text = CLng(.Fields("CategoryNo").Value)
            TextBox1.Text = .Fields("TipsName").Value & ""
            TextBox2.Text = .Fields("TipSource").Value & ""
            TextBox3.Text = .Fields("TipsText").Value & ""
        End With
    End Sub
    Private Sub UpdateTip()
        On Error Resume Next
        ' An empty tip name means no tip is loaded, so nothing is written.
        If Len(TextBox1.Text) = 0 Then Exit Sub
        With rsCigarTips
            ' Writes into the current row of rsCigarTips, so callers run this before any reopen.
            .Fields("Language").Value = cboLanguage1.Text
            .Fields("CategoryText").Value = cboCategory1.Text
            .Fields("CategoryNo").Value = txtCatNo.Text
            .Fields("TipsName").Value = TextBox1.Text
            .Fields("TipSource").Value = TextBox2.Text
            .Fields("TipsText").Value = TextBox3.Text
            .Update()
        End With
    End Sub
    Private Sub ClearFields()
        cboLanguage1.Text = ""
        cboCategory1.Text = ""
        txtCatNo.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub

    Private Sub cboLanguage2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLanguage2.SelectedIndexChanged
        On Error Resume Next
        UpdateCategory()
        List2.Items.Clear()
        List2_1.Items.Clear()
        SelectAllCategory()
        LoadList2()
        ' Selecting the first entry triggers List2's handler, which shows that category.
        List2.SelectedIndex = 0
    End Sub
    Private Sub UpdateCategory()
        On Error Resume Next
        ' Only the text and the description are written; Language and CategoryNo stay as they are.
        If Len(TextBox4.Text) = 0 Then Exit Sub
        With rsCigarTipsCategory
            .Fields("CategoryText").Value = TextBox4.Text
            .Fields("CategoryDes").Value = TextBox5.Text
            .Update()
        End With
    End Sub

    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged
        On Error Resume Next
        UpdateCategory()
        TextBox4.Text = ""
        TextBox5.Text = ""
        List2_1.SelectedIndex = List2.SelectedIndex
        ' If no row is found, SelectCategory blanks the boxes and ShowCategory's errors are
        ' ignored here.
        SelectCategory()
        ShowCategory()
    End Sub

    Private Sub cboCategory1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory1.SelectedIndexChanged
        lstCategory1.SelectedIndex = cboCategory1.SelectedIndex
        ' lstCategory1 holds CategoryNo, and that number goes into txtCatNo. UpdateTip stores
        ' txtCatNo as the tip's CategoryNo.
        txtCatNo.Text = CLng(lstCategory1.SelectedItem)
    End Sub

End Class
