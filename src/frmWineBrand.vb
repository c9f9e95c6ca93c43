''' <summary>
''' Edits a WineBrand table through a form with a name list (List1), a parallel list of BrandID
''' values (List1_1), text boxes for name and description, and New and Delete buttons. Loading opens
''' the brand table and a caption table and sets the captions. Each activation reloads the lists and
''' selects the first brand. Picking a brand first writes the text boxes back to the current record,
''' then reopens the shared recordset filtered to that brand's ID. UpdateBrand, Delete and closing
''' all act on whatever record that recordset holds.
''' </summary>
Public Class frmWineBrand
    ' Wine Brand Form v 4.00
    ' 7-Apr 2009 frmWinebrand v4.00

    Dim strSql As String
    Dim boolFirst As Boolean
    ''' <summary>
    ''' Shared by every method and reopened with different queries, so the last query that opened it
    ''' decides which record Update and Delete change.
    ''' </summary>
    Dim rsWineBrand As ADODB.Recordset
    ''' <summary>
    ''' Holds caption rows, one per language, from mRecipe.m_ConLanguage.
    ''' </summary>
    Dim rsLanguage As ADODB.Recordset

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmWineBrand"
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Fills both lists in the same order, so index i in List1 and index i in List1_1 describe the
    ''' same brand.
    ''' </summary>
    Sub LoadList1()
        On Error Resume Next
        List1.Items.Clear()
        List1_1.Items.Clear()
        If rsWineBrand.State Then
            rsWineBrand.Close()
        End If
        strSql = "SELECT * FROM WineBrand ORDER BY WineBrand"
        ' No connection is passed, so the recordset reuses the connection it got in
        ' frmWineBrand_Load.
        rsWineBrand.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWineBrand.MoveFirst()
        With rsWineBrand
            If Not .BOF And Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    List1.Items.Add(.Fields("WineBrand").Value)
                    List1_1.Items.Add(CLng(.Fields("BrandID").Value))
                    .MoveNext()
                Loop
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies caption columns from the row whose Language equals mRecipe.m_FileExt and stops at the
    ''' first match.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Frame1.Text = .Fields("Frame1").Value
                    Exit Sub
                Else
                    .MoveNext()
                End If
            Loop
        End With
        ' Reached when the loop finds no matching row.
        Call mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        On Error Resume Next
        ' Saving must come before SelectBrand reopens the recordset, or the edits to the
        ' previously shown brand would be lost.
        UpdateBrand()
        ClearBrand()
        ' Keeps both lists in step, so choosing the third name (index 2) makes SelectedItem the
        ' third BrandID.
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectBrand() Then
            With rsWineBrand
                txtBrand.Text = .Fields("WineBrand").Value
                ' Appending "" turns a null Description into an empty string.
                txtDescription.Text = .Fields("Description").Value & ""
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the filtered query opens and has a first row; any exception returns False
    ''' and leaves the text boxes cleared.
    ''' </summary>
    Private Function SelectBrand() As Boolean
        Try
            If rsWineBrand.State Then rsWineBrand.Close()
            strSql = "SELECT * FROM WineBrand WHERE CLng(BrandID) ="
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            rsWineBrand.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsWineBrand.MoveFirst()
            SelectBrand = True
        Catch
            Err.Clear()
            SelectBrand = False
        End Try
    End Function

    Private Sub frmWineBrand_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        Call LoadList1()
        ' Setting the index raises SelectedIndexChanged, which loads the first brand into the text
        ' boxes.
        List1.SelectedIndex = 0
    End Sub

    Private Sub frmWineBrand_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Pending edits are saved before the recordsets are closed.
        UpdateBrand()
        rsWineBrand.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmWineBrand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsWineBrand = New ADODB.Recordset
            ' Opening by table name sets the connection that later reopenings without a connection
            ' argument use.
            rsWineBrand.Open("WineBrand", mRecipe.m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWineBrand", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            Call ReadText()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next
        Dim intChoice, strMsg, strTitle
        Dim intIndex As Integer = List1.SelectedIndex
        strTitle = "DELETE RECORD"
        strMsg = "Do you really want to delete this Wine Brand ?"
        intChoice = MsgBox(strMsg, vbQuestion + vbYesNo + vbDefaultButton2, strTitle)
        If intChoice = vbYes Then
            ' Closing the message box reactivates the form and reselects the first brand, so the
            ' brand chosen before the question is selected again.
            List1.SelectedIndex = intIndex
            ' Deletes the record SelectBrand loaded for the reselected brand.
            rsWineBrand.Delete()
            Call LoadList1()
        End If
    End Sub

    Private Sub ClearBrand()
        txtBrand.Text = ""
        txtDescription.Text = ""
    End Sub

    Private Sub UpdateBrand()
        On Error Resume Next
        ' An empty name writes nothing, for example right after ClearBrand.
        If Len(txtBrand.Text) <> 0 Then
            With rsWineBrand
                .Fields("WineBrand").Value = txtBrand.Text
                .Fields("Description").Value = txtDescription.Text
                .Update()
            End With
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next
        UpdateBrand()
        ClearBrand()
        ' Read by txtBrand_LostFocus, which inserts the new brand when the name box is left.
        mRecipe.m_NewRecord = True
        txtBrand.Focus()
    End Sub

    Private Sub txtBrand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBrand.LostFocus
        If m_NewRecord Then
            ' Leaving the box empty beeps and returns focus, so the user stays in the box until a
            ' name is typed.
            If Len(txtBrand.Text) = 0 Then
                Beep()
                txtBrand.Focus()
                Exit Sub
            End If
            If rsWineBrand.State = 0 Then
                strSql = "SELECT * FROM WineBrand"
                rsWineBrand.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            End If
            With rsWineBrand
                .AddNew()
                .Fields("WineBrand").Value = Trim(txtBrand.Text)
                .Update()
                ' Moves to the last row to read the new row's BrandID.
                .MoveLast()
                mRecipe.m_NewRecord = False
                List1.Items.Add(Trim(txtBrand.Text))
                List1_1.Items.Add(.Fields("BrandID").Value)
                ' Selecting the appended entry raises SelectedIndexChanged, which loads the new
                ' brand into the text boxes.
                List1.SelectedIndex = List1.Items.Count - 1
            End With
        End If
    End Sub

End Class
