' A form for maintaining cigar brands. It lists every row of the CigarBrand table, shows the
' chosen brand's name and note in two text boxes, and writes edits back through one shared
' recordset. List1 holds the brand names and List1_1 holds the matching RecordNo at the same
' index, so the two lists are always filled and appended together. Choosing a brand first saves
' the text boxes into the current record, then reopens the recordset on the chosen RecordNo.
' Closing the form saves pending edits and closes both recordsets.
Imports ADODB
Public Class frmCigarBrand
    Private strSql As String
    Private rsCigarBrand As Recordset
    Private rsLanguage As Recordset

    ''' <summary>
    ''' Looks for the language row whose Language equals mRecipe.m_FileExt and copies its captions
    ''' onto the form. If no row matches, the loop ends and MakeNewRecordset is called with
    ''' "English" and that extension.
    ''' </summary>
    Private Sub ReadText()

        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            'setup the Language From
            Do While Not .EOF
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Frame1.Text = .Fields("Frame1").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        'Error Create them
        mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)
    End Sub

    ''' <summary>
    ''' Reopens the shared recordset on all brands sorted by name and refills both lists in
    ''' parallel, so index i in List1 names the brand whose RecordNo sits at index i in List1_1. On
    ''' an empty table the BOF/EOF check leaves both lists empty.
    ''' </summary>
    Private Sub LoadList1()

        On Error Resume Next

        Me.List1.Items.Clear()
        Me.List1_1.Items.Clear()

        If Not rsCigarBrand.State = ADODB.ObjectStateEnum.adStateClosed Then
            rsCigarBrand.Close()
        End If

        ' No connection is passed here, so this relies on the connection the recordset was given
        ' in the Load handler.
        strSql = "SELECT * FROM CigarBrand ORDER BY CigarBrand"
        rsCigarBrand.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        rsCigarBrand.MoveFirst()

        With rsCigarBrand
            If Not .BOF And Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    List1.Items.Add(.Fields("CigarBrand").Value)
                    List1_1.Items.Add(CLng(.Fields("RecordNo").Value))

                    .MoveNext()
                Loop
            End If
        End With
    End Sub

    ''' <summary>
    ''' Deletes whatever row the shared recordset is on, which after a selection is the brand chosen
    ''' in List1. It then reloads the lists and selects the first entry.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Const style = vbQuestion + vbYesNo + vbDefaultButton2
        Const title = "DELETE RECORD"

        On Error Resume Next

        Dim intIndex As Integer = List1.SelectedIndex
        Dim response = MsgBox("Do you really want to delete this Cigar Brand ?", style, title)

        If response = vbYes Then
            List1.SelectedIndex = intIndex
            rsCigarBrand.Delete()
            LoadList1()
            Me.List1.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        With My.Forms.frmHelp
            .Label1.Text = "frmCigarBrand"
            .Show()

        End With
    End Sub

    ''' <summary>
    ''' Every activation reloads the list, and selecting index 0 raises SelectedIndexChanged, which
    ''' loads the first brand into the text boxes.
    ''' </summary>
    Private Sub frmCigarBrand_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        LoadList1()
        Me.List1.SelectedIndex = 0

    End Sub

    Private Sub frmCigarBrand_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        UpdateBrand()
        rsCigarBrand.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' If either recordset fails to open, the message is shown and the form closes instead of
    ''' staying open with unusable recordsets.
    ''' </summary>
    Private Sub frmCigarBrand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsCigarBrand = New Recordset

            rsCigarBrand.Open("CigarBrand", mRecipe.m_ConCigars, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsLanguage = New Recordset
            rsLanguage.Open("frmCigarBrand", mRecipe.m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            Call ReadText()


        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "")
            Err.Clear()
            Me.Close()
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Narrows the shared recordset to the row whose RecordNo matches the selected item of List1_1.
    ''' It returns False when anything throws, for example when no item is selected or no row
    ''' matches.
    ''' </summary>
    Private Function SelectBrand() As Boolean
        Try
            If Not rsCigarBrand.State = ADODB.ObjectStateEnum.adStateClosed Then : rsCigarBrand.Close()
            End If

            strSql = "SELECT * FROM CigarBrand WHERE CLng(RecordNo) ="
            strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)

            rsCigarBrand.Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            rsCigarBrand.MoveFirst()

            SelectBrand = True
        Catch

            Err.Clear()
            SelectBrand = False
        End Try
    End Function

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        ' Saves edits into the previously shown record before SelectBrand reopens the recordset on
        ' the new one.
        UpdateBrand()
        ClearFields()

        ' Keeps the RecordNo list on the same index so SelectBrand reads the id of the clicked
        ' name.
        List1_1.SelectedIndex = List1.SelectedIndex

        If SelectBrand() Then
            ShowBrand()
        End If
    End Sub

    Private Sub ShowBrand()

        On Error Resume Next


        With rsCigarBrand
            TextBox1.Text = .Fields("CigarBrand").Value
            ' Appending "" turns a Null note into an empty string before it reaches the text box.
            TextBox2.Text = .Fields("CigarBrandNote").Value & ""
        End With
    End Sub

    Private Sub UpdateBrand()
        On Error Resume Next

        ' An empty brand name counts as nothing to save, so a cleared form does not overwrite the
        ' current record.
        If Len(TextBox1.Text) = 0 Then Exit Sub

        With rsCigarBrand

            .Fields("CigarBrand").Value = TextBox1.Text
            .Fields("CigarBrandNote").Value = TextBox2.Text
            .Update()

        End With
    End Sub

    Private Sub ClearFields()
        TextBox1.Text = ""
        TextBox2.Text = ""

    End Sub

    ''' <summary>
    ''' Saves the current brand, adds a row named "???", and appends its name and RecordNo to both
    ''' lists so they stay aligned. The real name typed into TextBox1 is written on the next
    ''' selection change or when the form closes.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next

        UpdateBrand()
        ClearFields()

        If rsCigarBrand.State = ADODB.ObjectStateEnum.adStateClosed Then
            rsCigarBrand.Open("CigarBrand", , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        End If
        With rsCigarBrand
            .AddNew()
            .Fields("CigarBrand").Value = "???"
            .Update()
            .MoveLast()
        End With

        List1.Items.Add("???")
        List1_1.Items.Add(CLng(rsCigarBrand.Fields("RecordNo").Value))

        TextBox1.Text = "???"
        TextBox1.Focus()
    End Sub
End Class
