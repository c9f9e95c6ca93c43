' Keeps a list of drink groups in an ADODB recordset and lets the user view, edit, add and delete
' them. On load the form opens the DrinkGroup table and a language table, sets its captions from
' the language table, then fills List1 with group names sorted by name. The matching DrinkGroupNo
' values go into List1_1 at the same indexes. Choosing a name first saves the three text boxes to
' the current record, then reopens rsDrinkGroup on just that group's row and shows its fields. The
' shared m_NewRecord flag, set by btnNew, makes Text1's LostFocus insert a new row instead of
' editing one.
Imports ADODB

Public Class frmDrinkGroup
    Dim strSql As String 'SQL statement
    ''' <summary>
    ''' Holds either the whole table sorted by name or only the selected row, depending on which
    ''' query opened it last.
    ''' </summary>
    Dim rsDrinkGroup As Recordset 'local table
    Dim rsLanguage As Recordset 'language table

    Private Sub ReadText()
        ' If a column is missing from the language row, that caption stays unchanged and the loop
        ' goes on.
        On Error Resume Next

        'Read text in your language
        With rsLanguage
            'Look for your language
            .MoveFirst()
            Do Until .EOF
                ' The first row whose Language equals m_FileExt wins, and the sub returns after
                ' it.
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value

                    Frame1.Text = .Fields("Frame1").Value

                    .Update()

                    Exit Sub 'all done if this is your language
                End If

                .MoveNext() 'look at the next record
            Loop
        End With

        ' Reached only when no row matches m_FileExt, including when the language table is empty.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub

    Private Sub LoadList1()
        On Error Resume Next

        List1.Items.Clear()
        List1_1.Items.Clear()

        'Loop throu table until find
        With rsDrinkGroup

            ' BOF and EOF are both true only for an empty recordset, and then both lists stay
            ' cleared.
            If Not .BOF And Not .EOF Then
                .MoveFirst()
                Do Until .EOF
                    List1.Items.Add(.Fields("DrinkGroup").Value)
                    ' List1_1 must stay index-aligned with List1 so SelectGroup can find the
                    ' number behind the chosen name.
                    List1_1.Items.Add(CLng(.Fields("DrinkGroupNo").Value))
                    .MoveNext()
                Loop
            End If
        End With
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Msg As Object 'confirmation
        Msg = 292 'vbYesNo + vbQuestion + vbDefaultButton2 'constant

        On Error Resume Next

        Dim Response As Object 'confirmation
        Response = MsgBox(Prompt:="Do you really want to delete this Drink Group ?", Buttons:=Msg, Title:="DELETE RECORD") ' Get user response.

        If Response = vbYes Then
            'Delete record
            rsDrinkGroup.Delete(ADODB.AffectEnum.adAffectCurrent)
            ' Reopens the full sorted table and rebuilds both lists so the deleted name
            ' disappears.
            LoadAll()
        End If

    End Sub


    Private Sub LoadAll()
        Try

            If rsDrinkGroup.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinkGroup.Close()
            strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroup"
            rsDrinkGroup.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) 'open table
            ' On an empty table MoveFirst raises an error, so LoadList1 is skipped and the lists
            ' keep their old items.
            rsDrinkGroup.MoveFirst() 'to first record
            LoadList1()

        Catch
            Err.Clear()
            Exit Sub
        End Try
    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'Popular help...
        With frmHelp
            .Label1.Text = "frmDrinkGroup"
            .Show()
        End With
    End Sub

    Private Sub Me_Activate()

        On Error Resume Next
        ' Choosing index 0 fires List1_SelectedIndexChanged, which loads the first group into the
        ' text boxes; on an empty list the error is ignored.
        If SelectGroups() Then

            LoadList1()
            List1.SelectedIndex = 0

        End If

    End Sub


    Private Sub frmDrinkGroup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        'update table

        UpdateGroup()

        ' UpdateGroup runs before these closes so unsaved edits reach the current record.
        rsLanguage.Close() 'close language table
        rsDrinkGroup.Close()

    End Sub

    Private Sub UpdateGroup()

        On Error Resume Next

        'User must type a name for the group
        If Len(Text1.Text) = 0 Then
            ' An empty name means nothing is written, so edits in Text2 and Text3 are dropped too.
            Exit Sub
        End If

        'update current record
        With rsDrinkGroup
            ' Writes to whatever row is current; errors such as no current row are ignored.
            .Fields("DrinkGroup").Value = Text1.Text
            .Fields("DrinkGroupYourText").Value = Text2.Text
            .Fields("DrinkGroupDescription").Value = Text3.Text

            .Update()

        End With
    End Sub

    Private Sub frmDrinkGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            rsDrinkGroup = New Recordset 'initialize table
            ' Opened by table name without sorting; Me_Activate soon replaces it with the sorted
            ' query.
            rsDrinkGroup.Open("DrinkGroup", m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) 'open table


            rsLanguage = New Recordset 'initialize language table
            ' The language table is named after the form and has one row per language.
            rsLanguage.Open("frmDrinkGroup", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ReadText()

            Me_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "")
            Err.Clear()
            Me.Close()
            Exit Sub

        End Try
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        On Error Resume Next

        ' Runs while the previously chosen record is still current, so the edits shown belong to
        ' that record.
        UpdateGroup()
        'Display other data at another textbox...

        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""

        List1_1.SelectedIndex = List1.SelectedIndex

        ' After this, rsDrinkGroup holds only the chosen row, so later Update and Delete calls act
        ' on it.
        If SelectGroup() Then
            With rsDrinkGroup

                Text1.Text = .Fields("DrinkGroup").Value
                ' Appending "" turns a Null field into an empty string.
                Text2.Text = .Fields("DrinkGroupYourText").Value & ""
                Text3.Text = .Fields("DrinkGroupDescription").Value & ""

            End With
        End If
    End Sub

    Private Function SelectGroups() As Boolean
        Try

            If rsDrinkGroup.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinkGroup.Close()
            strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroup"
            rsDrinkGroup.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) 'open table
            ' Fails on an empty table, so the function returns False and Me_Activate skips filling
            ' the list.
            rsDrinkGroup.MoveFirst() 'to first record

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function


    Private Function SelectGroup() As Boolean

        Try

            If rsDrinkGroup.State <> ADODB.ObjectStateEnum.adStateClosed Then rsDrinkGroup.Close()
            strSql = "SELECT * FROM DrinkGroup WHERE CLng(DrinkGroupNo) ="
            ' For example, if the selected number is 7, the query ends with ="7". With no
            ' selection, CLng fails and the function returns False.
            strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
            rsDrinkGroup.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) 'open table
            rsDrinkGroup.MoveFirst() 'to first record

            Return True
        Catch
            Err.Clear()
            Return False
        End Try
    End Function


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        On Error Resume Next

        ' Saves pending edits before the boxes are cleared. After that, an empty Text1 makes later
        ' UpdateGroup calls do nothing.
        UpdateGroup()
        'New record will be stored on LostFocus and new number generated...
        Text1.Text = ""
        Text2.Text = ""
        Text3.Text = ""

        m_NewRecord = True

        Text1.Focus()

    End Sub

    Private Sub Text1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.LostFocus
        'Create new record in drink group table

        If m_NewRecord Then

            'User must type a group name
            If Len(Text1.Text) = 0 Then
                ' Focus stays in Text1 until a name is typed, and m_NewRecord stays True
                ' meanwhile.
                Beep()
                Text1.Focus()
                Exit Sub
            End If

            ' Reopens the full table if an earlier open left it closed, so AddNew has a recordset
            ' to work on.
            If rsDrinkGroup.State = ADODB.ObjectStateEnum.adStateClosed Then
                strSql = "SELECT * FROM DrinkGroup ORDER BY DrinkGroup"
                rsDrinkGroup.Open(strSql, m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) 'open table
                rsDrinkGroup.MoveFirst() 'to first record

            End If

            'save current drink group name
            With rsDrinkGroup
                'new record
                .AddNew()
                .Fields("DrinkGroup").Value = Text1.Text
                .Update()
                ' The number added to List1_1 is read from the row that MoveLast reaches.
                .MoveLast() 'move to new record

                'Add to drink Group list
                List1.Items.Add(Text1.Text)
                List1_1.Items.Add(CLng(.Fields("DrinkGroupNo").Value))

                ' Choosing the new last entry fires List1_SelectedIndexChanged, which reloads this
                ' group by its number into the text boxes.
                List1.SelectedIndex = List1.Items.Count - 1

            End With

            ' Cleared after the insert so later focus changes edit the record instead of adding
            ' another.
            m_NewRecord = False

            Text2.Focus()

        Else
            'Do nothing
        End If
    End Sub
End Class
