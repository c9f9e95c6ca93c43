' A Windows Forms editor for chef records in the Chef table, with the chef list filtered by
' language and the form captions read from a per-form text table. Load opens four recordsets and
' sets boolFirst; the first Activated fills the language combos, loads the list and clears
' boolFirst, which until then keeps the selection handlers idle. rsChef is shared by every method:
' LoadlstChef reopens it over the whole table, SelectChef narrows it to one row, and UpdateChef,
' delete and picture loading write to its current row. lstChef and lstChef_1 are parallel lists of
' names and LineCounter keys. Before another chef is shown or the form closes, UpdateChef writes
' the edited fields back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Windows.Forms

Public Class frmChef
    Private strSql As String
    ''' <summary>
    ''' True from Load until the first Activated has finished; while set, the list and combo
    ''' selection handlers return at once, so filling the controls does not save or reload anything.
    ''' </summary>
    Private boolFirst As Boolean
    ''' <summary>
    ''' Set by btnNew and cleared in Text1_LostFocus once a name has been typed and added to the
    ''' lists.
    ''' </summary>
    Private boolNewRecord As Boolean

    ''' <summary>
    ''' Decode buffers reused by ShowChef each time a chef with a stored picture is shown.
    ''' </summary>
    Private curPicture As Bitmap

    Private abBytes() As Byte
    Private memStream As System.IO.MemoryStream

    Dim rsChef As ADODB.Recordset
    Dim rsCountry As ADODB.Recordset
    Dim rsMyRec As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Reopens rsChef over all chefs by name and keeps, client side, those whose trimmed Language
    ''' equals the trimmed cboLanguage1 text. Returns True when at least one matched. rsChef is left
    ''' at EOF, so writes only reach a row again after SelectChef or btnNew.
    ''' </summary>
    Private Function LoadlstChef() As Boolean
        lstChef.Items.Clear()
        lstChef_1.Items.Clear()

        ' All Chefs for chosen Language
        With rsChef
            If .State Then .Close()
            .Open("SELECT * FROM Chef ORDER BY ChefName", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Not .EOF Then .MoveFirst()
            Do While Not .EOF
                If Trim(.Fields("Language").Value) = Trim(cboLanguage1.Text) Then
                    lstChef.Items.Add(.Fields("ChefName").Value)
                    ' The key goes in lstChef_1 at the same index as the name, so SelectChef can
                    ' look it up from the name's position.
                    lstChef_1.Items.Add(CLng(.Fields("LineCounter").Value))
                End If
                .MoveNext()
            Loop
        End With
        LoadlstChef = lstChef.Items.Count > 0
    End Function

    ''' <summary>
    ''' Finds the rsLanguage row whose Language equals m_FileExt and copies its captions. rs refers
    ''' to the same recordset, so rsLanguage's cursor stays on the matched row (or EOF), and
    ''' btnPrint and btnMail later read Label3 to Label5 from it. Errors are ignored, so a missing
    ''' field skips only that caption.
    ''' </summary>
    Private Sub ReadText()
        Dim rs As ADODB.Recordset
        '-- Get Language for Form

        On Error Resume Next
        rs = rsLanguage
        rs.MoveFirst()
        Do While Not rs.EOF
            If rs.Fields("Language").Value = m_FileExt Then
                Me.Text = rs.Fields("Form").Value
                Label1.Text = rs.Fields("label1").Value
                Label2.Text = rs.Fields("label2").Value
                Label3.Text = rs.Fields("label3").Value
                Label4.Text = rs.Fields("label4").Value
                Label5.Text = rs.Fields("label5").Value
                Frame1.Text = rs.Fields("Frame1").Value
                TabPage1.Text = rs.Fields("Tab10").Value
                TabPage2.Text = rs.Fields("Tab11").Value
                Exit Do
            End If
            rs.MoveNext()
        Loop
        rs = Nothing
        ' An empty form title means no row matched, so MakeNewRecordset is called with "English"
        ' and m_FileExt.
        If Me.Text = "" Then MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub frmChef_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        ' Only the first activation after Load does the setup below.
        If Not boolFirst Then Exit Sub
        LoadCountry()

        ' The filter text must be set before LoadlstChef, which compares each chef's Language with
        ' it.
        cboLanguage1.Text = rsMyRec.Fields("LanguageScreen").Value
        LoadlstChef()
        boolFirst = False

    End Sub

    ''' <summary>
    ''' Runs after FormClosing has already called UpdateChef; errors are ignored so closing goes on
    ''' even if a recordset never opened.
    ''' </summary>
    Private Sub frmChef_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        UpdateChef()

        rsChef.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmChef_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UpdateChef()
    End Sub

    Private Sub frmChef_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            rsChef = New ADODB.Recordset
            rsChef.Open("Chef", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset
            ' The captions come from the "frmChef" table on the language connection, not the main
            ' one.
            rsLanguage.Open("frmChef", m_ConLanguage, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ReadText()

            boolFirst = True
        Catch ex As Exception
            ' Any open failure closes the form; boolFirst then stays False.
            MsgBox(ex.Message, vbInformation, "")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills both language combos with the distinct, non-empty languages other than "N/A".
    ''' Duplicates are skipped by comparing with the previous value only, which works because of the
    ''' ORDER BY: Danish, Danish, English adds Danish once, then English.
    ''' </summary>
    Public Sub LoadCountry()
        Dim sCA As String

        On Error Resume Next
        cboLanguage1.Items.Clear()
        cboLanguage2.Items.Clear()

        If rsCountry.State Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        ' No connection is passed, so the open uses the connection rsCountry already has from
        ' Load.
        rsCountry.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rsCountry.MoveFirst()
        sCA = ""

        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                If Not .Fields("CountryLanguage").Value = "" Then
                    If Not sCA = .Fields("CountryLanguage").Value Then
                        If Not .Fields("CountryLanguage").Value = "N/A" Then
                            cboLanguage1.Items.Add(.Fields("CountryLanguage").Value)
                            cboLanguage2.Items.Add(.Fields("CountryLanguage").Value)
                            sCA = .Fields("CountryLanguage").Value
                        End If
                    End If
                End If
                .MoveNext()
            Loop
        End With
    End Sub

    Private Sub ShowPicture()
    End Sub

    ''' <summary>
    ''' Shows the chosen file in Picture1 and stores its raw bytes, read through a binary ADODB
    ''' stream, in ChefPicture of rsChef's current row.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOpen.Click
        Try
            'Viser et billede i CMD1's billedsboks
            With CMD1
                .FileName = ""
                'DIALOGFELTETS TITLE-LISTE
                .Title = "Load Picture from disk"
                .Filter = "Pictures (*.bmp; *.pcx;*.jpg;*.gif)|*.bmp;*.pcx;*.jpg;*.gif"
                .FilterIndex = 1                        'FILFILTER
                .ShowDialog()     'AKTIVERER CMD1 DIALOGFELT
                ' FileName is emptied before the dialog, so it stays empty when the dialog is
                ' cancelled.
                If Len(.FileName) Then
                    Me.Picture1.Image = System.Drawing.Image.FromFile(.FileName)

                    m_myStm = New ADODB.Stream
                    m_myStm.Type = ADODB.StreamTypeEnum.adTypeBinary
                    m_myStm.Open()
                    m_myStm.LoadFromFile(.FileName)
                    With rsChef
                        .Fields("ChefPicture").Value = m_myStm.Read()
                        .Update()
                    End With
                    m_myStm.Close()
                End If
            End With
        Catch
            VB.Beep()
            MsgBox(Err.Description, vbCritical, " Read File")
        End Try
    End Sub

    Private Sub lstChef_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChef.SelectedIndexChanged
        If boolFirst Then Exit Sub

        ' Saves the previous chef while rsChef still sits on its row, before SelectChef reopens
        ' the recordset.
        UpdateChef()
        ClearFields()

        ' Aligns the key list with the name list so its SelectedItem gives the LineCounter.
        lstChef_1.SelectedIndex = lstChef.SelectedIndex

        If SelectChef() Then
            ShowChef()
        End If

    End Sub

    Private Sub ClearFields()
        cboLanguage2.Text = ""
        Text1.Text = ""
        Text2.Text = ""
        Picture1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Reopens rsChef with only the row whose LineCounter equals the selected key; key 42 gives the
    ''' clause CLng(LineCounter) ="42". Returns False when there is no selection or the open or
    ''' MoveFirst fails, leaving rsChef possibly closed.
    ''' </summary>
    Private Function SelectChef() As Boolean
        Try
            If rsChef.State Then rsChef.Close()
            strSql = "SELECT * FROM Chef WHERE CLng(LineCounter) ="
            strSql = strSql & Chr(34) & CStr(CLng(lstChef_1.SelectedItem)) & Chr(34)
            rsChef.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsChef.MoveFirst()
            SelectChef = True
        Catch
            SelectChef = False
        End Try

    End Function

    ''' <summary>
    ''' The &amp; "" turns a Null field into an empty string. A stored picture is decoded from its
    ''' bytes; the copy button is enabled only while one is shown. Decoding errors are swallowed,
    ''' leaving the box as ClearFields left it.
    ''' </summary>
    Private Sub ShowChef()
        With rsChef
            cboLanguage2.Text = .Fields("Language").Value & ""
            Text1.Text = .Fields("ChefName").Value & ""
            Text2.Text = .Fields("ChefNote").Value & ""

            Try
                If Not IsDBNull(rsChef.Fields("ChefPicture").Value) Then
                    abBytes = CType(rsChef.Fields("ChefPicture").Value, Byte())
                    memStream = New System.IO.MemoryStream(abBytes)
                    ' The new Bitmap holds its own copy of the image decoded from the stream.
                    curPicture = New Bitmap(Image.FromStream(memStream))
                    Me.Picture1.Image = curPicture
                    StretchSourcePictureFromPicture(curPicture, Me.Picture1)
                    btnCopy.Enabled = True
                Else
                    Me.Picture1.Image = Nothing
                    btnCopy.Enabled = False
                End If
            Catch
                Err.Clear()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes the controls to rsChef's current row. Nothing is written while Text1 is empty, so a
    ''' new record left without a name keeps only its Language. Errors are ignored, e.g. when rsChef
    ''' is at EOF after LoadlstChef.
    ''' </summary>
    Private Sub UpdateChef()
        On Error Resume Next
        If Len(Text1.Text) = 0 Then Exit Sub
        With rsChef
            .Fields("Language").Value = cboLanguage2.Text
            .Fields("ChefName").Value = Text1.Text
            .Fields("ChefNote").Value = Text2.Text & ""
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' Only the picture box changes; in this form ChefPicture is written only by btnOpen.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPaste.Click
        If Not My.Computer.Clipboard.GetImage() Is Nothing Then
            Me.Picture1.Image = My.Computer.Clipboard.GetImage
            btnCopy.Enabled = True
        Else
            MsgBox("Clipboard does not contain an image")
            btnCopy.Enabled = False
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCopy.Click
        If Me.Picture1.Image IsNot Nothing Then My.Computer.Clipboard.SetImage(Me.Picture1.Image)
    End Sub

    Private Sub cboLanguage1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLanguage1.SelectedIndexChanged
        If boolFirst Then Exit Sub
        ' Saves the current chef, then reloads the list for the new language; selecting index 0
        ' fires the list handler, which shows that chef.
        UpdateChef()
        If LoadlstChef() Then
            lstChef.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        With frmHelp
            .Label1.Text = "frmChef"
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' With UseWord set in MyRec, builds a Word document through late-bound automation: the Label4
    ''' caption and name, the Label5 caption and the note, then the picture when the row has one.
    ''' Otherwise the same text goes to frmPrintPreview.
    ''' </summary>
    Private Sub btnPrint_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        If rsMyRec.Fields("UseWord").Value Then
            m_wdApp = CreateObject("word.application")
            With m_wdApp
                .Application.Visible = True
                .Documents.Add()
                .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=rsLanguage.Fields("Label4").Value & " " & Text1.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=rsLanguage.Fields("Label5").Value)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Text2.Text)
                ' Paste Image from Picture1
                If Not rsChef.EOF AndAlso Not IsDBNull(rsChef.Fields("ChefPicture").Value) Then
                    .ActiveWindow.Selection.TypeParagraph()
                    ' The picture goes to Word through the clipboard, replacing whatever the
                    ' clipboard held.
                    Clipboard.Clear()
                    My.Computer.Clipboard.SetImage(Me.Picture1.Image)
                    .Selection.Paste()
                End If

            End With
            m_wdApp = Nothing


        Else
            With frmPrintPreview
                .txtDocument.Text = rsLanguage.Fields("Label4").Value & " " & Text1.Text & vbCrLf & vbCrLf
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label5").Value & vbCrLf
                .txtDocument.Text = .txtDocument.Text & Text2.Text
                .Show()
            End With
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        Dim vbAns As Object
        Dim strMsg As Object
        Dim strTitle As Object
        Dim vbStyle As Object

        ' Yes/No question with No as the default button.
        vbStyle = vbYesNo + vbQuestion + vbDefaultButton2
        On Error Resume Next                      ' Tildel fejl rutine
        strTitle = "DELETE RECORD"
        strMsg = "Do you really want to delete this Chef ?"

        vbAns = MsgBox(strMsg, vbStyle, strTitle)
        If vbAns = vbYes Then
            ' Deletes the row SelectChef positioned on, then reloads the list; selecting index 0
            ' shows the first remaining chef.
            rsChef.Delete()
            LoadlstChef()
            lstChef.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Appends a row holding only the filter language and leaves the name to be typed;
    ''' Text1_LostFocus then adds it to the lists.
    ''' </summary>
    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click

        ' Saves the chef on screen before the fields are cleared.
        UpdateChef()
        ClearFields()

        Try
            ' State 0 means closed, as after a failed SelectChef.
            If rsChef.State = 0 Then
                strSql = "SELECT * FROM Chef"
                rsChef.Open(strSql, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rsChef.MoveFirst()
            End If

            With rsChef
                .AddNew()
                .Fields("Language").Value = cboLanguage1.Text
                .Update()
                ' Moves to the last row, which later edits and Text1_LostFocus's LineCounter read
                ' use.
                .MoveLast()
            End With
            cboLanguage2.Text = cboLanguage1.Text
        Catch
            VB.Beep()
            MsgBox(Err.Description, vbExclamation, "New Record")
            Err.Clear()
        End Try

        ' Set even when adding the row failed.
        boolNewRecord = True
        Text1.Focus()
    End Sub

    ''' <summary>
    ''' Fills frmEmail with the captions from rsLanguage's current row and the shown fields. A
    ''' picture is attached only when the row has a stored one; it is saved under a fixed name in
    ''' the application folder, overwriting any earlier file.
    ''' </summary>
    Private Sub btnMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMail.Click
        With frmEmail
            .txtBody.Text = rsLanguage.Fields("Label3").Value & "  " & cboLanguage2.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label4").Value & "  " & Text1.Text
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & rsLanguage.Fields("Label5").Value
            .txtBody.Text = .txtBody.Text & vbCrLf
            .txtBody.Text = .txtBody.Text & Text2.Text
            .txtSubject.Text = Text1.Text
            If Not rsMyRec.Fields("E-MailAdress").Value = "" Then .txtFrom.Text = rsMyRec.Fields("E-MailAdress").Value

            If rsChef.EOF OrElse IsDBNull(rsChef.Fields("ChefPicture").Value) Then
                .txtAttachment.Text = ""
            Else
                Me.Picture1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "TempPicture.bmp"))
                .txtAttachment.Text = My.Application.Info.DirectoryPath & "\TempPicture.bmp"
            End If

            .Show()
        End With
    End Sub

    ''' <summary>
    ''' For a new record an empty name beeps and keeps the focus in Text1. Otherwise the name and
    ''' rsChef's LineCounter are added to the lists and selected; that fires the list handler, which
    ''' saves the name through UpdateChef and reloads the row.
    ''' </summary>
    Private Sub Text1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.LostFocus
        If boolNewRecord = True Then
            If Len(Text1.Text) = 0 Then
                Beep()
                Text1.Focus()
            Else
                lstChef.Items.Add(Trim(Text1.Text))
                lstChef_1.Items.Add(rsChef.Fields("LineCounter").Value)
                lstChef.SelectedIndex = lstChef.Items.Count - 1
                boolNewRecord = False
            End If
        End If
    End Sub


End Class
