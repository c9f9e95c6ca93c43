' Lists the mail in the Outlook inbox so the user can read a message body and type a drink recipe
' from it into the Drinks table. Load opens six ADODB recordsets and sets boolFirst only if all of
' them open. The first Activated event then fills the country, language, group and type lists,
' applies translated captions, lists the mail and clears the flag. Four parallel list boxes hold
' each message's received time, inbox index, sender and subject, and picking a row in List1
' fetches that body. Insert adds a Drinks row, and FormClosing closes the recordsets and drops the
' Outlook references.
Option Strict Off
Option Explicit On

Imports adodb
Public Class frmInsertMailDrinks
   Dim boolOutlook As Boolean
   ''' <summary>
   ''' Guards the one-time setup in Activated; it stays False when Load fails.
   ''' </summary>
   Dim boolFirst As Boolean
   Dim strSql As String
   Dim iCount As Integer
   ''' <summary>
   ''' These field initializers run in declaration order when the form is built, and each one uses
   ''' the object created before it.
   ''' </summary>
   Dim oApp As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.Application()
   Dim oNS As Microsoft.Office.Interop.Outlook.NameSpace = oApp.GetNamespace("MAPI")
   Dim oInbox As Microsoft.Office.Interop.Outlook.MAPIFolder = oNS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderInbox)
   Dim oItems As Microsoft.Office.Interop.Outlook.Items = oInbox.Items
   ''' <summary>
   ''' Shared current message, reassigned by both CheckMail and the List1 selection handler.
   ''' </summary>
   Dim oMsg As Microsoft.Office.Interop.Outlook.MailItem
   Dim rsDrinks As adodb.Recordset
   Dim rsDrinkType As adodb.Recordset
   Dim rsDrinkGroup As adodb.Recordset
   Dim rsLanguage As adodb.Recordset
   Dim rsMyRec As adodb.Recordset
   Dim rsCountry As adodb.Recordset

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        With frmHelp
            .Label1.Text = "frmInsertMailDrinks"
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Outlook's Items collection is 1-based. Non-mail items are skipped, so list rows and inbox
    ''' positions can differ. For example, if item 2 is a meeting request, row 1 holds item 3.
    ''' </summary>
    Private Sub CheckMail()
        Dim I As Integer
        Dim iCount As Integer
        iCount = oItems.Count
        For I = 1 To iCount
            If Not TypeOf oItems.Item(I) Is Microsoft.Office.Interop.Outlook.MailItem Then
                Continue For
            End If
            oMsg = oItems.Item(I)
            List1.Items.Add(oMsg.ReceivedTime)
            ' Stores the inbox index itself, because List1's SelectedIndex is a row number that
            ' drifts from the Items index after any skipped item.
            List1_0.Items.Add(I)
            List1_1.Items.Add(oMsg.SenderName)
            ' A blank subject still adds a "???" placeholder so List1_2 keeps one entry per row,
            ' in step with the other three lists.
            If oMsg.Subject <> "" Then
                List1_2.Items.Add(oMsg.Subject)
            Else
                List1_2.Items.Add("???")
            End If
        Next I
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Copying the index works only because CheckMail adds to all four lists together.
        List1_1.SelectedIndex = List1.SelectedIndex
        List1_2.SelectedIndex = List1.SelectedIndex
        List1_0.SelectedIndex = List1.SelectedIndex

        Try
            ' The body is cleared first so a failed lookup does not leave the previous message's
            ' text showing.
            txtBody.Text = ""
            oMsg = oItems.Item(CInt(List1_0.SelectedItem))
            txtBody.Text = oMsg.Body
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub txtName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        ' For example, "dry martini" becomes "Dry Martini".
        txtName.Text = StrConv(txtName.Text, VbStrConv.ProperCase)
    End Sub

    Private Sub frmInsertMailDrinks_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Each loader below that fails is passed over, and the next one still runs.
        On Error Resume Next

        If Not boolFirst Then
            Exit Sub
        End If

        LoadCountry()
        LoadGroup()
        LoadDrinkType()
        ReadText()

        CheckMail()
        ' Cleared last so later activations, such as returning from the help window, skip the
        ' reload.
        boolFirst = False
    End Sub

    Private Sub frmInsertMailDrinks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Lets every close run even if a recordset is already closed or was never opened.
        On Error Resume Next

        rsDrinks.Close()
        rsDrinkType.Close()
        rsDrinkGroup.Close()
        rsMyRec.Close()
        rsCountry.Close()
        rsLanguage.Close()
        oApp = Nothing
        oNS = Nothing
        oItems = Nothing
        oMsg = Nothing
    End Sub

    Private Sub frmInsertMailDrinks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rsMyRec = New ADODB.Recordset
            rsMyRec.Open("MyRec", m_ConMain, _
               ADODB.CursorTypeEnum.adOpenDynamic, _
               ADODB.LockTypeEnum.adLockOptimistic)
            rsCountry = New ADODB.Recordset
            rsCountry.Open("Country", m_ConMain, _
               ADODB.CursorTypeEnum.adOpenDynamic, _
               ADODB.LockTypeEnum.adLockOptimistic)
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmInsertMailDrinks", m_ConLanguage, _
               ADODB.CursorTypeEnum.adOpenDynamic, _
               ADODB.LockTypeEnum.adLockOptimistic)
            rsDrinks = New ADODB.Recordset
            rsDrinks.Open("Drinks", m_ConDrinks, _
               ADODB.CursorTypeEnum.adOpenDynamic, _
               ADODB.LockTypeEnum.adLockOptimistic)

            rsDrinkGroup = New ADODB.Recordset
            rsDrinkGroup.Open("DrinkGroup", m_ConDrinks, _
               ADODB.CursorTypeEnum.adOpenDynamic, _
               ADODB.LockTypeEnum.adLockOptimistic)

            rsDrinkType = New ADODB.Recordset
            rsDrinkType.Open("DrinkType", m_ConDrinks, _
               ADODB.CursorTypeEnum.adOpenDynamic, _
               ADODB.LockTypeEnum.adLockOptimistic)
            '
            boolFirst = True
            '
        Catch
            ' Any open failure closes the form before boolFirst is set, so Activated does nothing.
            MsgBox(Err.Description, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub LoadGroup()

        On Error Resume Next

        cboGroup.Items.Clear()
        With rsDrinkGroup
            ' On an empty recordset MoveFirst raises an error, which is resumed past. EOF is then
            ' True, and the combo stays empty.
            .MoveFirst()
            ' Iterate through the recordset.
            Do While Not .EOF
                cboGroup.Items.Add(.Fields("DrinkGroup").Value)
                .MoveNext()
            Loop
        End With
    End Sub


    Private Sub LoadDrinkType()

        ' This routine has no handler of its own, so an error here returns to Activated's On Error
        ' Resume Next, which carries on with ReadText.
        cboType.Items.Clear()
        lstType.Items.Clear()
        With rsDrinkType
            .MoveFirst()
            ' Iterate through the recordset.
            Do While Not .EOF
                cboType.Items.Add(.Fields("DrinkType").Value)
                ' lstType holds each TypeID at the same position as its name in cboType.
                lstType.Items.Add(CLng(.Fields("TypeID").Value))
                .MoveNext()
            Loop
        End With
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        On Error Resume Next

        ' Keeps lstType's selection on the TypeID that matches the chosen type name.
        lstType.SelectedIndex = cboType.SelectedIndex
    End Sub

    Private Function SelectLanguage() As Boolean


        Try
            ' Open the recordset.
            If rsDrinks.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rsDrinks.Close()
            End If


            strSql = "SELECT * FROM Drinks WHERE Trim(DrinkLanguage) ="
            ' Embedded double quotes are doubled so the text stays inside one string literal. For
            ' example, ab"c becomes "ab""c".
            strSql = strSql & Chr(34) & Replace(Trim(cboLanguage.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            rsDrinks.Open(strSql, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Raises an error when no row matches, so a True result means at least one drink
            ' exists in that language.
            rsDrinks.MoveFirst()
            SelectLanguage = True

        Catch
            Err.Clear()
            SelectLanguage = False
        End Try
    End Function

    Sub LoadCountry()

        On Error Resume Next


        ' empty the combo box.
        cboLanguage.Items.Clear()
        cboCountry.Items.Clear()

        ' Open the recordset.
        If rsCountry.State <> adodb.ObjectStateEnum.adStateClosed Then
            rsCountry.Close()
        End If

        ' First pass, sorted by country, fills cboCountry.
        strSql = "SELECT * FROM Country ORDER BY Country"
        rsCountry.Open(strSql, , adodb.CursorTypeEnum.adOpenDynamic, adodb.LockTypeEnum.adLockOptimistic)
        rsCountry.MoveFirst()

        With rsCountry
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                .MoveNext()
            Loop
        End With
        ' Open the recordset.
        If rsCountry.State <> adodb.ObjectStateEnum.adStateClosed Then
            rsCountry.Close()
        End If
        ' Second pass is sorted by language so that equal languages sit next to each other.
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"
        rsCountry.Open(strSql, , adodb.CursorTypeEnum.adOpenDynamic, adodb.LockTypeEnum.adLockOptimistic)
        rsCountry.MoveFirst()

        cboLanguage.Items.Clear()
        Dim strLanguage As String = ""
        With rsCountry
            ' Iterate through the recordset.
            Do While Not .EOF
                If Not (.Fields("CountryLanguage").Value = "") Then
                    ' Comparing with the previous row lists each language once. For example,
                    ' English, English, French yields English, French. Blank languages are never
                    ' added.
                    If strLanguage <> .Fields("CountryLanguage").Value Then
                        cboLanguage.Items.Add(.Fields("CountryLanguage").Value)
                        strLanguage = .Fields("CountryLanguage").Value
                    End If
                End If
                .MoveNext()
            Loop

        End With
    End Sub

    Private Sub ReadText()

        On Error Resume Next

        With rsLanguage
            ' Looks for the row whose Language equals m_FileExt and applies its captions. Under
            ' Resume Next, a missing field leaves that caption unchanged.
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
                    Label10.Text = .Fields("Label10").Value
                    Label11.Text = .Fields("Label11").Value
                    Label12.Text = .Fields("Label12").Value
                    Label13.Text = .Fields("Label13").Value
                    Label14.Text = .Fields("Label14").Value

                    Frame2.Text = .Fields("Frame2").Value

                    btnInsert.Text = .Fields("btnInsert").Value

                    ' Only the first matching row is used.
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when no row matched the current language.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        ' Under Resume Next, a failed field assignment is skipped and leaves that field unset. For
        ' example, CInt fails on a blank or non-numeric serves value.
        On Error Resume Next

        With rsDrinks

            .AddNew()
            .Fields("DrinkLanguage").Value = cboLanguage.Text
            .Fields("DrinkCountry").Value = cboCountry.Text
            .Fields("DrinkType").Value = cboType.Text
            .Fields("DrinkGroup").Value = cboGroup.Text
            .Fields("DrinkName").Value = txtName.Text
            ' A blank or whitespace-only author is stored as "N/A".
            If Len(Trim(txtAuthor.Text)) <> 0 Then
                .Fields("DrinkAuthor").Value = txtAuthor.Text
            Else
                .Fields("DrinkAuthor").Value = "N/A"
            End If

            .Fields("DrinkRecipe").Value = txtIngredients.Text
            .Fields("DrinkInstruction").Value = txtInstruction.Text
            .Fields("DrinksServes").Value = CInt(txtServes.Text)
            ' DrinkNotes is assigned only when notes were typed.
            If Len(txtNote.Text) <> 0 Then
                .Fields("DrinkNotes").Value = txtNote.Text
            End If

            ' The date is stored as text formatted by m_strDateFormat, not as a date value.
            .Fields("DrinkDateInDatabase").Value = Format(Now, m_strDateFormat)

            ' Clears any earlier field error so the check below sees only Update's outcome.
            Err.Clear()
            .Update()
            If Err.Number <> 0 Then
                MsgBox(Err.Description)
                ' Discards the pending new row and keeps the typed text so the user can correct it
                ' and retry.
                .CancelUpdate()
                Exit Sub
            End If
        End With

        ' Inputs are cleared only after a successful save. The combo selections stay so the next
        ' drink can reuse them.
        txtName.Text = ""
        txtAuthor.Text = ""
        txtIngredients.Text = ""
        txtInstruction.Text = ""
        txtNote.Text = ""
        txtServes.Text = ""
    End Sub
End Class
