' A Windows form for keeping supplier records in the WineSupplier table, using ADODB recordsets
' opened at load on connections held elsewhere. Two lists are kept in parallel: List1 shows
' supplier names and List1_1 holds each row's LineCounter at the same index, so a selection in
' List1 maps to a key through List1_1. On each selection change, the textboxes are first written
' back to the row rsWineSupplier points at. The recordset is then reopened on the newly selected
' key and its fields are copied into the textboxes. Captions come from a per-language table, and
' all three recordsets are closed when the form closes.
Option Strict Off
Option Explicit On

Public Class frmWineSupplier
    Dim boolNewRecord As Boolean
    Dim boolFirst As Boolean
    Dim strSql As String
    Dim rsWineSupplier As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Scans the language rows for the one whose Language equals m_FileExt, applies its captions
    ''' and leaves; On Error Resume Next means a missing column only skips that one caption.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    Label4.Text = .Fields("Label4").Value
                    Label5.Text = .Fields("Label5").Value
                    Label6.Text = .Fields("Label6").Value
                    Label7.Text = .Fields("Label7").Value
                    Label8.Text = .Fields("Label8").Value
                    Label9.Text = .Fields("Label9").Value
                    btnNew.Text = .Fields("btnNew").Value
                    btnDelete.Text = .Fields("btnDelete").Value
                    TabPage1.Text = .Fields("Tab10").Value
                    TabPage2.Text = .Fields("Tab11").Value
                    Frame4.Text = .Fields("Frame4").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop

        End With
        ' Reached only when no row matched m_FileExt, or when the scan failed before a match.
        Call MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from the whole table sorted by SupplierName, so index i in List1 and
    ''' List1_1 always refers to the same row; an empty table leaves both lists empty.
    ''' </summary>
    Private Sub LoadList1()
        On Error Resume Next
        List1.Items.Clear()
        List1_1.Items.Clear()
        If rsWineSupplier.State <> 0 Then rsWineSupplier.Close()
        strSql = "SELECT * FROM WineSupplier ORDER BY SupplierName"
        ' No connection is passed, so this relies on the ActiveConnection the recordset kept from
        ' its first open in frmWineSupplier_Load.
        Call rsWineSupplier.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWineSupplier.MoveFirst()
        With rsWineSupplier
            If Not .BOF And Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    List1.Items.Add(.Fields("SupplierName").Value)
                    List1_1.Items.Add(CLng(.Fields("LineCounter").Value))
                    .MoveNext()
                Loop
            End If
        End With
    End Sub

    Private Sub btnConnectInternet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectInternet.Click
        Using objProcess As New System.Diagnostics.Process()
            ' An empty address starts nothing, though the Process object is still disposed by the
            ' Using block.
            If Len(TextBox7.Text) = 0 Then Exit Sub
            objProcess.StartInfo.FileName = TextBox7.Text
            objProcess.Start()
        End Using
    End Sub

    Private Sub btnConnectMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectMail.Click
        On Error Resume Next
        ' With no address, focus returns to the email box instead of opening frmEmail.
        If Len(TextBox5.Text) <> 0 Then
            With frmEmail
                .txtSendTo.Text = Trim(TextBox5.Text)
                .Show()
            End With
        Else
            TextBox5.Focus()
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim iMsg, iMsg1, Msg, Style, Response

        Const MB_YESNO = 4
        Const MB_DEFBUTTON2 = &H100
        Const MB_ICONQUESTION = &H20
        ' The style bits combine Yes/No buttons, the second button as default and a question icon:
        ' 4 Or 256 Or 32 = 292.
        Style = MB_YESNO Or MB_DEFBUTTON2 Or MB_ICONQUESTION

        On Error Resume Next
        Msg = "DELETE RECORD"

        iMsg = "Do you really want to delete this Record ?"
        Dim intIndex As Integer = List1.SelectedIndex
        iMsg1 = MsgBox(iMsg, Style, Msg)
        ' MsgBox returns 6 when Yes is pressed.
        If iMsg1 = 6 Then  'Yes
            ' Deletes whichever row rsWineSupplier is positioned on, which after a selection is
            ' the single row ShowFields opened for that key.
            List1.SelectedIndex = intIndex

            ' Delete the Record
            rsWineSupplier.Delete(ADODB.AffectEnum.adAffectCurrent)

            'Remove from list
            List1_1.Items.RemoveAt(List1_1.SelectedIndex)
            List1.Items.RemoveAt(List1.SelectedIndex)

        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        frmHelp.Label1.Text = "frmWineSupplier"
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the list is rebuilt each time.
    ''' Clearing the list resets SelectedIndex to -1, so setting it to 0 raises
    ''' List1_SelectedIndexChanged and loads the first supplier.
    ''' </summary>
    Private Sub frmWineSupplier_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        LoadList1()
        List1.SelectedIndex = 0
    End Sub

    Private Sub frmWineSupplier_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Close Database
        On Error Resume Next
        ' Saves the textboxes into the current row before the recordsets are closed.
        UpdateFields()
        rsWineSupplier.Close()
        rsLanguage.Close()
        rsMyRec.Close()
    End Sub

    Private Sub frmWineSupplier_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any failure opening the three recordsets shows the message and closes the form.
        Try

            rsWineSupplier = New ADODB.Recordset
            rsWineSupplier.Open("WineSupplier", m_ConWine, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWineSupplier", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            Call ReadText()

        Catch ex As Exception
            Dim sTmp As String
            sTmp = ex.Message
            MsgBox(sTmp, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' The current edits are saved first, because AddNew moves the recordset to a new row.
        UpdateFields()
        ClearFields()

        With rsWineSupplier
            ' Adds a placeholder row named "????" and saves it, then reads back its LineCounter so
            ' the two lists stay parallel.
            .AddNew()
            .Fields("SupplierName").Value = "????"
            .Update()
            .MoveLast()
        End With

        List1.Items.Add("????")
        List1_1.Items.Add(CLng(rsWineSupplier.Fields("LineCounter").Value))
        TextBox1.Text = "????"
        TextBox1.Focus()

    End Sub

    Private Sub ClearFields()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""

    End Sub

    ''' <summary>
    ''' Builds the query for the selected key and loads that row's fields; for a key of 17 the
    ''' condition reads CLng(LineCounter) ="17". Nothing is returned.
    ''' </summary>
    Private Function ShowFields()
        On Error Resume Next
        If rsWineSupplier.State <> 0 Then rsWineSupplier.Close()
        strSql = "SELECT * FROM WineSupplier WHERE CLng(LineCounter) ="
        strSql = strSql & """" & CLng(List1_1.SelectedItem) & """"
        strSql = strSql & " ORDER BY SupplierName;"

        rsWineSupplier.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
        rsWineSupplier.MoveFirst()
        With rsWineSupplier
            ' Appending "" turns a null field into an empty string before it reaches the textbox.
            TextBox1.Text = .Fields("SupplierName").Value & ""
            TextBox2.Text = .Fields("SupplierAddress").Value & ""
            TextBox3.Text = .Fields("SupplierPhone").Value & ""
            TextBox4.Text = .Fields("SupplierFax").Value & ""
            TextBox5.Text = .Fields("SupplierEmail").Value & ""
            TextBox6.Text = .Fields("SupplierComments").Value & ""
            TextBox7.Text = .Fields("SupplierInternet").Value & ""
            TextBox8.Text = .Fields("WineSearch1").Value & ""
            TextBox9.Text = .Fields("WineSearch2").Value & ""
        End With
    End Function

    ''' <summary>
    ''' Writes every textbox into the current row; errors are ignored, so nothing is saved when no
    ''' row is current.
    ''' </summary>
    Private Sub UpdateFields()
        On Error Resume Next

        With rsWineSupplier
            .Fields("SupplierName").Value = TextBox1.Text
            .Fields("SupplierAddress").Value = TextBox2.Text
            .Fields("SupplierPhone").Value = TextBox3.Text
            .Fields("SupplierFax").Value = TextBox4.Text
            .Fields("SupplierEmail").Value = TextBox5.Text
            .Fields("SupplierComments").Value = TextBox6.Text
            .Fields("SupplierInternet").Value = TextBox7.Text
            .Fields("WineSearch1").Value = TextBox8.Text
            .Fields("WineSearch2").Value = TextBox9.Text
            .Update()
        End With
    End Sub
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' The order matters: the old row must be saved before ShowFields reopens the recordset on
        ' the new key, otherwise the previous supplier's text would be written into the newly
        ' selected row.
        UpdateFields()
        ClearFields()
        List1_1.SelectedIndex = List1.SelectedIndex
        ShowFields()
    End Sub

End Class
