''' <summary>
''' Edits the CigarRatings table through two parallel list boxes: List1 shows each RatingNo and
''' List1_1 holds the matching RatingID at the same index. Selecting an entry first saves the text
''' boxes into the current record, then reopens the recordset filtered to the chosen RatingID and
''' fills the boxes from it. Adding a rating and closing the form also save pending edits first.
''' Captions come from the rsLanguage row matching m_FileExt. The list is filled once, on the first
''' Activated event after Load sets boolFirst.
''' </summary>
Public Class frmRatings
    Private strSql As String
    Private boolFirst As Boolean
    ''' <summary>
    ''' LoadList1 and SelectRating reopen this recordset with different queries, so UpdateRatings
    ''' writes to whichever record the last of them left current.
    ''' </summary>
    Private rsCigarRatings As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset


    Private Sub LoadList1()
        On Error Resume Next

        ' A nonzero State means the recordset is open, and it is closed here so it can be opened
        ' again.
        If rsCigarRatings.State Then rsCigarRatings.Close()
        strSql = "SELECT * FROM CigarRatings ORDER BY RatingNo"
        rsCigarRatings.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsCigarRatings.MoveFirst()

        List1.Items.Clear()
        List1_1.Items.Clear()

        With rsCigarRatings
            .MoveFirst()
            ' Both lists are filled from the same row in the same pass, so index i in List1 and
            ' List1_1 describe one rating, which SelectRating relies on.
            Do
                If .EOF Then Exit Do
                List1.Items.Add(.Fields.Item("RatingNo").Value)
                List1_1.Items.Add(CLng(.Fields.Item("RatingID").Value))
                .MoveNext()
            Loop
        End With

    End Sub

    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do
                If .EOF Then Exit Do
                ' A matching row exits the Sub, so the call after the loop runs only when no row
                ' matched m_FileExt.
                If .Fields.Item("Language").Value = m_FileExt Then
                    Me.Text = .Fields.Item("Form").Value
                    Me.Label1.Text = .Fields.Item("Label1").Value
                    Me.Label2.Text = .Fields.Item("Label2").Value
                    Me.Label3.Text = .Fields.Item("Label3").Value
                    Me.Frame1.Text = .Fields.Item("Frame1").Value
                    .Update()
                    Exit Sub
                Else
                    .MoveNext()
                End If
            Loop
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub frmRatings_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        ' Only Load sets boolFirst to True, so later activations do not reload the list. Setting
        ' SelectedIndex to 0 raises SelectedIndexChanged, which fills the text boxes.
        If boolFirst = False Then Exit Sub
        LoadList1()
        Me.List1.SelectedIndex = 0
        boolFirst = False

    End Sub

    Private Sub frmRatings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        UpdateRatings()
        rsCigarRatings.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmRatings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsCigarRatings = New ADODB.Recordset
            rsCigarRatings.Open("CigarRatings", m_ConCigars, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmRatings", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Call ReadText()
            boolFirst = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub UpdateRatings()
        ' A blank RatingNo skips the save, so any edit to TextBox2 is dropped as well.
        If Len(TextBox1.Text) = 0 Then Exit Sub  'Check for blank #
        With rsCigarRatings
            .Fields.Item("RatingNo").Value = TextBox1.Text
            .Fields.Item("RatingText").Value = TextBox2.Text
            .Update()
        End With
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        On Error Resume Next

        ' The save has to come before the boxes are cleared and before SelectRating reopens the
        ' recordset; otherwise the edits are lost.
        Call UpdateRatings()
        '======= erase data
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        '======= fill data
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectRating() = True Then
            With rsCigarRatings
                TextBox1.Text = .Fields.Item("RatingNo").Value
                ' Appending an empty string turns a Null RatingText into "".
                TextBox2.Text = .Fields.Item("RatingText").Value & ""
            End With
        End If

    End Sub

    Private Function SelectRating() As Boolean
        Try
            If rsCigarRatings.State Then rsCigarRatings.Close()
            strSql = "SELECT * FROM CigarRatings WHERE CLng(RatingID) ="
            ' For a RatingID of 7, the query ends with WHERE CLng(RatingID) ="7". If any step
            ' raises an error, the function returns False.
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            rsCigarRatings.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCigarRatings.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmRatings"
            .Show()
        End With
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error Resume Next

        Dim Style, Msg, response, myString
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Msg = "DELETE RECORD"
        myString = "Do you really want to delete this Cigar Rating ?"
        response = MsgBox(myString, Style, Msg)
        If response = MsgBoxResult.Yes Then
            ' The recordset is positioned on the selected rating so that Delete removes that row.
            ' The reload and the reset to index 0 then refresh the boxes.
            If SelectRating() = True Then
                With rsCigarRatings
                    .Delete()
                    Call LoadList1()
                    List1.SelectedIndex = 0
                End With
            End If
        End If


    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next

        Call UpdateRatings()
        With rsCigarRatings
            .AddNew()
            .Fields.Item("RatingNo").Value = "???"
            .Update()
            ' The RatingID of the last row is added to List1_1 beside the "???" entry, so the two
            ' lists stay paired.
            .MoveLast()
        End With
        List1.Items.Add("???")
        List1_1.Items.Add(CLng(rsCigarRatings.Fields.Item("RatingID").Value))
        TextBox1.Text = "???"
        TextBox2.Text = ""
        TextBox1.Focus()

    End Sub


End Class
