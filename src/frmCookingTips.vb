' A form for browsing, editing, adding and deleting cooking tips and tip categories through ADO
' recordsets, with its captions read from a language table. Load opens every recordset and applies
' the captions. The first Activated fills the category lists. Choosing a category requeries
' rsCookTips and refills lstTips, and choosing a tip requeries a single row and copies it into the
' edit controls. UpdateFields writes edits back before any selection change, new tip or close.
' Each visible list is paired with a partner list (lstTips/lstTips_1, lstCategory/lstCategory_1,
' lstCategory2/lstCategory2_1) that holds the numeric key at the same index, so syncing
' SelectedIndex selects the key.
Option Strict Off
Option Explicit On

Imports ADODB
Class frmCookingTips
    Inherits System.Windows.Forms.Form

    Dim bNewRecord As Boolean
    Dim strSql As String
    ''' <summary>
    ''' Set True in Load and cleared at the end of the first Activated. The selection handlers exit
    ''' while it is True, so filling the lists at startup does not trigger requeries or saves.
    ''' </summary>
    Dim boolFirst As Boolean

    ''' <summary>
    ''' Holds either a category's tips (SelectTipCategory) or the single selected tip (SelectTip).
    ''' Edits and deletes act on its current row.
    ''' </summary>
    Dim rsCookTips As Recordset
    Dim rsCookTipsCategory As Recordset
    ''' <summary>
    ''' Drives the category editing lists. After SelectTipCategory2 it holds only the selected
    ''' category, so UpdateCategory2 and btnCatDelete act on that row.
    ''' </summary>
    Dim rsCookTipsCategory2 As Recordset
    Dim rsCountry As Recordset
    Dim rsMyRec As Recordset
    ''' <summary>
    ''' Positioned by ReadText on the row for the current language. btnPrint later reads captions
    ''' from that row.
    ''' </summary>
    Dim rsLanguage As Recordset

    '===========================================================================================
    Public Function prepStringForstrSql(ByVal sValue As String) As String
        Dim strRet As String
        strRet = Replace(sValue, "'", "''")
        strRet = "'" & strRet & "'"
        prepStringForstrSql = strRet
    End Function
    ''' <summary>
    ''' Fills both category combos with CategoryText and both key lists with CategoryNo in the same
    ''' CategoryText order, so index n in a combo maps to the key at index n. Any error, such as
    ''' MoveFirst on an empty table, is shown in a message box.
    ''' </summary>
    Private Sub LoadCategory()
        Try
            With Me
                .cboCategory.Items.Clear()
                .cboCategory_1.Items.Clear()
                .lstCategory.Items.Clear()
                If rsCookTipsCategory.State Then rsCookTipsCategory.Close()
                strSql = "SELECT * FROM CookTipsCategory ORDER BY CategoryText"
                rsCookTipsCategory.Open(strSql, m_ConRecipe, 3, 2)
                rsCookTipsCategory.MoveFirst()
                With rsCookTipsCategory
                    .MoveFirst()
                    Do While Not .EOF
                        cboCategory.Items.Add(.Fields("CategoryText").Value)
                        cboCategory_1.Items.Add(.Fields("CategoryText").Value)
                        ' Keys are stored as Long so SelectedItem can be turned back into a number
                        ' when building queries.
                        lstCategory.Items.Add(CLng(.Fields("CategoryNo").Value))
                        lstCategory_1.Items.Add(CLng(.Fields("CategoryNo").Value))
                        .MoveNext()
                    Loop
                End With
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the editing pair (names and keys) from the whole category table and leaves
    ''' rsCookTipsCategory2 at EOF. It has no handler, so errors go to the caller.
    ''' </summary>
    Private Function LoadCategory2() As Boolean
        '-------------- Loads the Tips Category list box --------------------------
        With Me
            .lstCategory2.Items.Clear()
            .lstCategory2_1.Items.Clear()
            If rsCookTipsCategory2.State Then rsCookTipsCategory2.Close()
            strSql = "SELECT * FROM CookTipsCategory ORDER BY CategoryText"
            rsCookTipsCategory2.Open(strSql, m_ConRecipe, 3, 2)
            rsCookTipsCategory2.MoveFirst()
            With rsCookTipsCategory2
                .MoveFirst()
                Do While Not .EOF
                    lstCategory2.Items.Add(.Fields("CategoryText").Value)
                    lstCategory2_1.Items.Add(CLng(.Fields("CategoryNo").Value))
                    .MoveNext()
                Loop
            End With
        End With
        Return True
    End Function
    ''' <summary>
    ''' Copies the current rsCookTips row into the edit controls. Concatenating vbNullString makes
    ''' each value a string, and Resume Next skips any field that fails.
    ''' </summary>
    Private Sub ConnectFields()
        On Error Resume Next
        With rsCookTips
            Text1.Text = .Fields("TipsName").Value & vbNullString
            Text2.Text = .Fields("TipSource").Value & vbNullString
            txtCategory.Text = .Fields("CategoryNo").Value & vbNullString
            cboCategory_1.Text = .Fields("CategoryText").Value & vbNullString
            RichText1.Text = .Fields("TipsText").Value & vbNullString
        End With
    End Sub
    ''' <summary>
    ''' Writes the edit controls into the current rsCookTips row and saves it. It does nothing when
    ''' Text1 is empty, which is the state ClearFields leaves, so blank controls are never written
    ''' over a tip.
    ''' </summary>
    Private Sub UpdateFields()
        On Error Resume Next
        Select Case Len(Text1.Text)
            Case 0
                Exit Sub
            Case Else
                With rsCookTips
                    .Fields("TipsName").Value = Text1.Text
                    .Fields("TipSource").Value = Text2.Text
                    .Fields("CategoryNo").Value = txtCategory.Text
                    .Fields("CategoryText").Value = cboCategory_1.Text
                    .Fields("TipsText").Value = RichText1.Text
                    .Update()
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Reopens rsCookTips on every tip when "ALL" is chosen, otherwise on the tips whose CategoryNo
    ''' equals the key selected in lstCategory. For key 4 the query ends in CLng(CategoryNo) ="4"
    ''' ORDER BY TipsName. Returns False if opening throws.
    ''' </summary>
    Private Function SelectTipCategory() As Boolean
        Try
            With rsCookTips
                If .State Then .Close()
                ' "ALL" is appended to cboCategory after the real categories and has no key in
                ' lstCategory, so it needs its own branch.
                If cboCategory.Text = "ALL" Then
                    strSql = "SELECT * FROM CookTips ORDER BY TipsName"
                    .Open(strSql, m_ConRecipe, 3, 2)
                    If Not .EOF Then .MoveFirst()
                Else
                    strSql = "SELECT * FROM CookTips Where CLng(CategoryNo) ="
                    strSql = strSql & Chr(34) & CLng(lstCategory.SelectedItem) & Chr(34)
                    strSql = strSql & " ORDER BY TipsName"
                    .Open(strSql, m_ConRecipe, 3, 2)
                    If Not .EOF Then .MoveFirst()
                End If
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reopens rsCookTipsCategory2 on the one category whose key is selected in lstCategory2_1 and
    ''' shows its text for editing. The recordset stays on that row for later update or delete.
    ''' </summary>
    Private Function SelectTipCategory2() As Boolean
        'Indicate the selected ListBox item as the current Category
        Try
            With rsCookTipsCategory2
                If .State Then .Close()
                strSql = "SELECT * FROM CookTipsCategory Where CLng(CategoryNo) ="
                strSql = strSql & Chr(34) & CLng(lstCategory2_1.SelectedItem) & Chr(34)
                .Open(strSql, m_ConRecipe, 3, 2)
                .MoveFirst()
                txtCategoryDes.Text = .Fields("CategoryText").Value
            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Callers run this only when txtCategoryDes is not empty. It writes into whatever row
    ''' rsCookTipsCategory2 is currently on.
    ''' </summary>
    Private Sub UpdateCategory2()
        'Updates the current selected Category item
        On Error Resume Next
        With rsCookTipsCategory2
            .Fields("CategoryText").Value = txtCategoryDes.Text
            .Update()
        End With
    End Sub
    ''' <summary>
    ''' Finds the first rsLanguage row whose Language equals m_FileExt. For each caption column, an
    ''' empty value is seeded from the control's current text, and a filled value replaces the
    ''' control's text. Columns map by name, except that Tab10 and Tab11 map to TabPage1 and
    ''' TabPage2.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While .EOF = False
                If .Fields("Language").Value = m_FileExt Then
                    If .Fields("Form").Value = "" Then
                        .Fields("Form").Value = Me.Text
                    Else
                        Me.Text = .Fields("Form").Value
                    End If
                    If .Fields("Label1").Value = "" Then
                        .Fields("Label1").Value = Label1.Text
                    Else
                        Label1.Text = .Fields("Label1").Value
                    End If
                    If .Fields("Label2").Value = "" Then
                        .Fields("Label2").Value = Label2.Text
                    Else
                        Label2.Text = .Fields("Label2").Value
                    End If
                    If .Fields("Label3").Value = "" Then
                        .Fields("Label3").Value = Label3.Text
                    Else
                        Label3.Text = .Fields("Label3").Value
                    End If
                    If .Fields("Label4").Value = "" Then
                        .Fields("Label4").Value = Label4.Text
                    Else
                        Label4.Text = .Fields("Label4").Value
                    End If
                    If .Fields("Label5").Value = "" Then
                        .Fields("Label5").Value = Label5.Text
                    Else
                        Label5.Text = .Fields("Label5").Value
                    End If
                    If .Fields("Label6").Value = "" Then
                        .Fields("Label6").Value = Label6.Text
                    Else
                        Label6.Text = .Fields("Label6").Value
                    End If
                    If .Fields("Label7").Value = "" Then
                        .Fields("Label7").Value = Label7.Text
                    Else
                        Label7.Text = .Fields("Label7").Value
                    End If
                    'Tabs
                    If .Fields("Tab10").Value = "" Then
                        .Fields("Tab10").Value = TabPage1.Text
                    Else
                        TabPage1.Text = .Fields("Tab10").Value
                    End If
                    If .Fields("Tab11").Value = "" Then
                        .Fields("Tab11").Value = TabPage2.Text
                    Else
                        TabPage2.Text = .Fields("Tab11").Value
                    End If
                    ' Saves any seeded captions. The sub then exits without moving, so rsLanguage
                    ' stays on the matched row.
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds lstTips (names) and lstTips_1 (CookNo) in the order of the current rsCookTips rows.
    ''' On an empty set the failing MoveFirst is skipped and the loop ends at once.
    ''' </summary>
    Private Sub LoadlstTips()
        On Error Resume Next
        With Me
            .lstTips.Items.Clear()
            .lstTips_1.Items.Clear()
            With rsCookTips
                .MoveFirst()
                Do While .EOF = False
                    lstTips.Items.Add(.Fields("TipsName").Value)
                    lstTips_1.Items.Add(CLng(.Fields("CookNo").Value))
                    .MoveNext()
                Loop
            End With
        End With
    End Sub
    ''' <summary>
    ''' DefaultButton2 makes No the default answer. The delete applies to rsCookTips' current row,
    ''' the tip last loaded by SelectTip. Requerying the category and selecting index 0 then raises
    ''' lstTips_SelectedIndexChanged, which loads the first remaining tip.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        Dim Style As Object = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        Dim Msg, Response As Object
        Dim Title As Object = "DELETE RECORD"

        On Error Resume Next
        Msg = "Do you really want to delete this Cooking Tip ?"
        Response = MsgBox(Msg, Style, Title)
        If Response = MsgBoxResult.Yes AndAlso Me.lstTips.SelectedIndex >= 0 Then
            With rsCookTips
                .Delete()
                If SelectTipCategory() Then
                    LoadlstTips()
                    Me.lstTips.SelectedIndex = 0
                End If
            End With
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        ' Tells the help form which form opened it.
        frmHelp.Label1.Text = "frmCookingTips"
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Builds the mail from the current captions and controls: the name line, the source line,
    ''' blank lines, the tip-text caption, and then the tip text. The tip name becomes the subject.
    ''' </summary>
    Private Sub btnMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMail.Click
        'Send Mail ICON clicked
        Try
            With frmEmail
                .txtBody.Text = Label3.Text & " " & Text1.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & Label4.Text & " " & Text2.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & vbCrLf
                .txtBody.Text = .txtBody.Text & vbCrLf & Label6.Text
                .txtBody.Text = .txtBody.Text & vbCrLf & RichText1.Text
                .txtSubject.Text = Text1.Text
                .Show()
            End With
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Send Mail")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current tip before clearing. Only the m_NewRecord flag is set here. The row itself
    ''' is added in Text1_LostFocus once a name has been typed.
    ''' </summary>
    Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
        On Error Resume Next
        UpdateFields()
        ClearFields()
        m_NewRecord = True
        Text1.Focus()
    End Sub
    Private Sub frmCookingTips_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        ' Only the first activation fills the lists. Later activations leave them as they are.
        If boolFirst = False Then Exit Sub
        Me.lstTips.Items.Clear()
        Me.cboCategory.Items.Clear()
        LoadCategory()
        ' Added after LoadCategory, so "ALL" is the last combo item and has no partner key.
        Me.cboCategory.Items.Add("ALL")
        LoadCategory2()
        boolFirst = False
    End Sub
    ''' <summary>
    ''' Saves the tip and closes each recordset. Resume Next lets the remaining closes run if one
    ''' fails.
    ''' </summary>
    Private Sub frmCookingTips_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        UpdateFields()
        rsCookTips.Close()
        rsCookTipsCategory.Close()
        rsCookTipsCategory2.Close()
        rsCountry.Close()
        rsMyRec.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' Saves pending category text and tip edits while the form's controls still hold them.
    ''' </summary>
    Private Sub frmCookingTips_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If Len(txtCategoryDes.Text) <> 0 Then UpdateCategory2()
        Me.UpdateFields()
    End Sub

    ''' <summary>
    ''' Opens whole tables by name: tips and categories on m_ConRecipe, Country and MyRec on
    ''' m_ConMain, and the table named frmCookingTips on m_ConLanguage. Any failure shows the
    ''' message and closes the form.
    ''' </summary>
    Private Sub frmCookingTips_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '...............Note:  Load and Connect tips of ListHolder
        Try
            rsCookTips = New ADODB.Recordset
            rsCookTips.Open("CookTips", m_ConRecipe, 3, 2)
            rsCookTipsCategory = New ADODB.Recordset
            rsCookTipsCategory.Open("CookTipsCategory", m_ConRecipe, 3, 2)
            rsCookTipsCategory2 = New ADODB.Recordset
            rsCookTipsCategory2.Open("CookTipsCategory", m_ConRecipe, 3, 2)

            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, 3, 2)
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, 3, 2)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmCookingTips", m_ConLanguage, 3, 2)

            boolFirst = True
            Call ReadText()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reopens rsCookTips on the single tip whose CookNo is selected in lstTips_1, replacing the
    ''' category result set. Returns False if the open or MoveFirst throws, for example when nothing
    ''' matches.
    ''' </summary>
    Private Function SelectTip() As Boolean
        Try
            If rsCookTips.State Then rsCookTips.Close()
            strSql = "SELECT * FROM CookTips Where CLng(CookNo) ="
            strSql = strSql & Chr(34) & CLng(lstTips_1.SelectedItem) & Chr(34)
            rsCookTips.Open(strSql, m_ConRecipe, 3, 2)
            rsCookTips.MoveFirst()
            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function

    Private Sub cboCategory_1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCategory_1.SelectedIndexChanged
        ' Keeps the key list in step with the combo. txtCategory then holds the chosen CategoryNo,
        ' which UpdateFields writes with the category text.
        Me.lstCategory_1.SelectedIndex = cboCategory_1.SelectedIndex
        txtCategory.Text = lstCategory_1.SelectedItem
    End Sub
    Private Sub cboCategory_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        If boolFirst Then Exit Sub
        On Error Resume Next
        ' Saves the current tip before rsCookTips is reopened for the new category.
        UpdateFields()
        Me.lstCategory.SelectedIndex = cboCategory.SelectedIndex
        If SelectTipCategory() Then
            LoadlstTips()
            ' Selecting the first tip raises lstTips_SelectedIndexChanged, which loads that tip
            ' into the controls.
            Me.lstTips.SelectedIndex = 0
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        ' The MyRec UseWord field chooses between automating Word and showing plain text in the
        ' print preview form.
        If rsMyRec.Fields("UseWord").Value Then
            'Word does not work correctly on some computers, so the user can opt to not use it
            m_wdApp = CreateObject("word.application")
            With m_wdApp
                ' Word stays visible with the new document. Only the reference is released at the
                ' end, so the user can print or save it from Word.
                .Application.Visible = True
                .Documents.Add()
                .ActiveWindow.ActivePane.View.SeekView = Microsoft.Office.Interop.Word.WdSeekView.wdSeekMainDocument
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label3.Text & " " & Text1.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label4.Text & " " & Text2.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=Label6.Text)
                .ActiveWindow.Selection.TypeParagraph()
                .Selection.TypeText(Text:=RichText1.Text)
            End With
            m_wdApp = Nothing
        Else
            'Writes the tip as plain text to Print Preview
            With frmPrintPreview
                ' Takes captions from rsLanguage rather than the labels. This relies on ReadText
                ' having left the recordset on the matched language row.
                .txtDocument.Text = rsLanguage.Fields("Label3").Value & " " & Text1.Text & vbCrLf
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label4").Value & " " & Text2.Text & vbCrLf & vbCrLf
                .txtDocument.Text = .txtDocument.Text & rsLanguage.Fields("Label6").Value & vbCrLf
                .txtDocument.Text = .txtDocument.Text & RichText1.Text
                .Show()
            End With
        End If
    End Sub
    Private Sub lstCategory2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstCategory2.SelectedIndexChanged
        If boolFirst Then Exit Sub
        ' Saves the edited text of the category being left before rsCookTipsCategory2 is reopened
        ' on the new one.
        If Len(txtCategoryDes.Text) Then UpdateCategory2()
        Me.lstCategory2_1.SelectedIndex = Me.lstCategory2.SelectedIndex
        SelectTipCategory2()
    End Sub
    ''' <summary>
    ''' Saves any pending category text, then adds a placeholder "??" row. MoveLast reads back its
    ''' CategoryNo for the key list. The new row stays current, so the name the user types is saved
    ''' by the next UpdateCategory2 call.
    ''' </summary>
    Private Sub btnNewCat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewCat.Click
        If Len(txtCategoryDes.Text) <> 0 Then UpdateCategory2()
        With rsCookTipsCategory2
            .AddNew()
            .Fields("CategoryText").Value = "??"
            .Update()
            .MoveLast()
            Me.lstCategory2.Items.Add("??")
            Me.lstCategory2_1.Items.Add(.Fields("CategoryNo").Value)
            txtCategoryDes.Text = "??"
        End With
    End Sub
    ''' <summary>
    ''' Deletes the category rsCookTipsCategory2 is on, which is the one SelectTipCategory2 opened.
    ''' It then rebuilds the lists and selects the first entry, which raises
    ''' lstCategory2_SelectedIndexChanged.
    ''' </summary>
    Private Sub btnCatDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCatDelete.Click
        Dim Style As Object = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        Dim Msg, Response As Object
        Dim Title As Object = "DELETE RECORD"

        On Error Resume Next
        Msg = "Do you really want to delete this Cooking Category ?"
        Response = MsgBox(Msg, Style, Title)
        If Response = MsgBoxResult.Yes Then
            With rsCookTipsCategory2
                .Delete()
                If LoadCategory2() Then
                    Me.lstCategory2.SelectedIndex = 0
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' The order matters. UpdateFields must save the old tip while it is still rsCookTips' current
    ''' row, before SelectTip reopens the recordset on the new key.
    ''' </summary>
    Private Sub lstTips_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstTips.SelectedIndexChanged
        On Error Resume Next
        UpdateFields()
        ClearFields()
        lstTips_1.SelectedIndex = lstTips.SelectedIndex
        If SelectTip() Then ConnectFields()
    End Sub
    ''' <summary>
    ''' Leaving Text1 empty makes a following UpdateFields a no-op.
    ''' </summary>
    Private Sub ClearFields()
        Text1.Text = ""
        Text2.Text = ""
        cboCategory_1.Text = ""
        txtCategory.Text = ""
        RichText1.Text = ""
    End Sub
    ''' <summary>
    ''' Acts only after btnNew. An empty name beeps and returns focus to Text1 until a name is
    ''' entered.
    ''' </summary>
    Private Sub Text1_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.LostFocus
        If m_NewRecord = True Then

            If Len(Text1.Text) = 0 Then
                Beep()
                Text1.Focus()
                Exit Sub
            End If
            ' rsCookTips may have been closed by a failed requery, so the whole table is reopened
            ' before adding.
            If rsCookTips.State = 0 Then rsCookTips.Open("CookTips", m_ConRecipe, 3, 2)
            With rsCookTips
                .AddNew()
                .Fields("TipsName").Value = Trim(Text1.Text)
                .Fields("CategoryText").Value = cboCategory.Text
                ' The new tip takes the category selected in cboCategory, through the key at the
                ' same index in lstCategory.
                .Fields("CategoryNo").Value = CLng(lstCategory.SelectedItem)
                .Update()
                ' MoveLast reads back the new row so its CookNo can be added to the key list.
                .MoveLast()
                Me.lstTips.Items.Add(.Fields("TipsName").Value)
                Me.lstTips_1.Items.Add(.Fields("CookNo").Value)
                ' Selecting the new entry raises lstTips_SelectedIndexChanged, which reloads the
                ' row. The assignments below then fill the category and a default source of "N/A",
                ' which the next UpdateFields saves.
                Me.lstTips.SelectedIndex = Me.lstTips.Items.Count - 1
                Me.cboCategory_1.Text = Me.cboCategory.Text
                Me.txtCategory.Text = CLng(lstCategory.SelectedItem)
                Me.Text2.Text = "N/A"
                m_NewRecord = False
            End With

        End If
    End Sub

End Class
