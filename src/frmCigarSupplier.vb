''' <summary>
''' Lets the user browse, edit, add and delete cigar suppliers, with captions translated from a
''' language table. Load opens the recordsets and applies captions, and Shown fills two paired
''' lists: List1 holds supplier names and List1_1 holds the LineCounter key at the same index. Each
''' selection first writes the text boxes back into the current row of rsCigarSupplier. It then
''' reopens that recordset filtered to the chosen key and shows its fields. Because the edits are
''' saved into whatever row is current, every save must happen before the recordset is reopened, and
''' closing the form saves once more.
''' </summary>
Public Class frmCigarSupplier
    Dim strSql As String

    ''' <summary>
    ''' Reopened repeatedly: as the whole table sorted by name in LoadList1, and as a single row in
    ''' SelectSupplier. Its current row is what UpdateSupplier and Delete act on.
    ''' </summary>
    Dim rsCigarSupplier As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        With frmHelp
            ' Passes this form's name to frmHelp through its Label1 before showing it.
            .Label1.Text = "frmCigarSupplier"
            .Show()
        End With
    End Sub
    Private Sub ReadText()
        ' Uses the first row whose Language equals m_FileExt, then returns. On Error Resume Next
        ' means a missing caption field is skipped and the rest are still set.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While .EOF = False
                If .Fields("Language").Value = mRecipe.m_FileExt Then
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
                    .Update()
                    Exit Sub
                Else
                    .MoveNext()
                End If
            Loop
        End With
        ' Reached only when no row matched the current language.
        mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)
    End Sub
    Private Sub LoadList1()
        On Error Resume Next
        ' Both lists are cleared and filled in the same loop, so item n of List1 always pairs with
        ' key n of List1_1.
        List1.Items.Clear()
        List1_1.Items.Clear()

        ' A nonzero State means the recordset is open, and it must be closed before it can be
        ' reopened with new SQL.
        If rsCigarSupplier.State Then rsCigarSupplier.Close()

        strSql = "SELECT * FROM CigarSupplier ORDER BY SupplierName"
        rsCigarSupplier.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsCigarSupplier.MoveFirst()

        With rsCigarSupplier
            ' BOF and EOF both true means an empty table, and the lists stay empty. The MoveFirst
            ' above fails in that case, and Resume Next ignores the error.
            If .BOF = False And .EOF = False Then
                .MoveFirst()
                Do While .EOF = False
                    List1.Items.Add(.Fields("SupplierName").Value)
                    List1_1.Items.Add(CLng(.Fields("LineCounter").Value))
                    .MoveNext()
                Loop
            End If
        End With
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim intAns, Message, Title

        On Error Resume Next

        Message = "Do you really want to delete this Cigar Supplier ?"    ' Define message.
        Title = "DELETE RECORD"    ' Define title.
        ' 292 is Yes/No buttons plus the question icon with the second button as default, so
        ' pressing Enter answers No.
        intAns = MsgBox(Message, 292, Title)
        If intAns = vbYes Then
            ' Removes the current row, which after a selection is the single filtered supplier.
            rsCigarSupplier.Delete(ADODB.AffectEnum.adAffectCurrent)
            LoadList1()
            ' Setting the index fires List1_SelectedIndexChanged, which loads the first supplier.
            ' On an empty list the error is ignored.
            List1.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns False on any error, for example no selection or no matching row, which makes
    ''' MoveFirst fail. The caller then skips ShowSupplier.
    ''' </summary>
    Private Function SelectSupplier() As Boolean
        Try
            If rsCigarSupplier.State Then rsCigarSupplier.Close()

            strSql = "SELECT * FROM CigarSupplier WHERE CLng(LineCounter) ="
            ' For key 12 the query ends with = "12", the key wrapped in double quotes by Chr(34).
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)

            rsCigarSupplier.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            rsCigarSupplier.MoveFirst()

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    Private Sub frmCigarSupplier_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        On Error Resume Next
        LoadList1()
        ' Fires the selection handler so the first supplier is displayed.
        List1.SelectedIndex = 0
    End Sub
    Private Sub frmCigarSupplier_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Saves pending edits before the recordsets are closed.
        UpdateSupplier()
        rsCigarSupplier.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub
    Private Sub frmCigarSupplier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsCigarSupplier = New ADODB.Recordset
            rsCigarSupplier.Open("CigarSupplier", mRecipe.m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", mRecipe.m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmCigarSupplier", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            ReadText()
        Catch ex As Exception
            ' A failure opening any recordset reports the message and closes the form.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
            Me.Close()
        End Try
    End Sub
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Must come first: the row from the previous selection is still current, and
        ' SelectSupplier replaces it.
        UpdateSupplier()
        ClearFields()

        ' Keeps the key list on the same index so SelectSupplier reads the matching LineCounter.
        List1_1.SelectedIndex = List1.SelectedIndex
        If SelectSupplier() = True Then ShowSupplier()
    End Sub
    Private Sub ShowSupplier()
        On Error Resume Next
        With rsCigarSupplier
            TextBox1.Text = .Fields("SupplierName").Value
            ' Appending "" turns a Null field into an empty string. SupplierName lacks this, so a
            ' Null name errors, is skipped, and leaves the box cleared.
            TextBox2.Text = .Fields("SupplierAddress").Value & ""
            TextBox3.Text = .Fields("SupplierPhone").Value & ""
            TextBox4.Text = .Fields("SupplierFax").Value & ""
            TextBox5.Text = .Fields("SupplierEmail").Value & ""
            TextBox6.Text = .Fields("SupplierInternet").Value & ""
            TextBox7.Text = .Fields("SupplierComments").Value & ""
        End With
    End Sub
    Private Sub UpdateSupplier()
        On Error Resume Next
        ' An empty name means nothing is saved, so blanking the name discards edits to the other
        ' fields too.
        If Len(TextBox1.Text) = 0 Then Exit Sub

        With rsCigarSupplier
            .Fields("SupplierName").Value = TextBox1.Text
            .Fields("SupplierAddress").Value = TextBox2.Text
            .Fields("SupplierPhone").Value = TextBox3.Text
            .Fields("SupplierFax").Value = TextBox4.Text
            .Fields("SupplierEmail").Value = TextBox5.Text
            .Fields("SupplierInternet").Value = TextBox6.Text
            .Fields("SupplierComments").Value = TextBox7.Text
            .Update()
        End With
    End Sub
    Private Sub ClearFields()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next
        UpdateSupplier()
        ClearFields()

        ' State 0 means the recordset is closed.
        If rsCigarSupplier.State = 0 Then
            rsCigarSupplier.Open("CigarSupplier", mRecipe.m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        End If
        With rsCigarSupplier
            .AddNew()
            .Fields("SupplierName").Value = "???"
            .Update()
            ' Moves to the last row and takes its LineCounter as the key of the row just added.
            .MoveLast()
        End With

        ' Appended at the end rather than reloaded, so the new entry stays out of name order until
        ' the next LoadList1. The new row remains current, so the typed name is saved into it.
        List1.Items.Add("???")
        List1_1.Items.Add(CLng(rsCigarSupplier.Fields("LineCounter").Value))
        TextBox1.Text = "???"
        TextBox1.Focus()
    End Sub
    Private Sub btnConnectMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectMail.Click
        Using myProcess As New System.Diagnostics.Process
            Try
                ' An empty address does nothing. Exit Sub inside Using still disposes the process.
                If Len(TextBox5.Text) = 0 Then Exit Sub

                ' The prefix is added only when absent, so "mailto:x" is not doubled.
                If TextBox5.Text.StartsWith("mailto:", StringComparison.OrdinalIgnoreCase) Then
                    myProcess.StartInfo.FileName = TextBox5.Text
                Else
                    myProcess.StartInfo.FileName = "mailto:" & TextBox5.Text
                End If
                myProcess.Start()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
                Err.Clear()
            End Try
        End Using
    End Sub
    Private Sub btnConnectURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectURL.Click
        Using myProcess As New System.Diagnostics.Process
            Try
                If Len(TextBox6.Text) = 0 Then Exit Sub

                ' The text is started as typed, with no prefix added. Any failure is shown as a
                ' message.
                myProcess.StartInfo.FileName = TextBox6.Text
                myProcess.Start()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
                Err.Clear()
            End Try
        End Using
    End Sub
End Class
