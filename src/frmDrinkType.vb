Public Class frmDrinkType

    Dim strSql As String
    Dim rsDrinkType As ADODB.Recordset 'Ceated on form load and stays open.
    Dim rsLanguage As ADODB.Recordset

    Private Sub ReadText()

        On Error Resume Next

        With rsLanguage
            .MoveFirst()

            'Loop until recordset is at EOF.
            Do While Not .EOF
                'Check if languages match.
                If .Fields("Language").Value = mRecipe.m_FileExt Then

                    ' A Null field makes CStr fail; On Error Resume Next then skips that line and
                    ' the designer text stays.
                    Me.Text = CStr(.Fields("Form").Value)
                    Label1.Text = CStr(.Fields("Label1").Value)
                    Label2.Text = CStr(.Fields("Label2").Value)
                    Frame1.Text = CStr(.Fields("Frame1").Value)

                    .Update()

                    'Found language so get out of here.
                    Exit Sub
                End If
                'Didn't find language so get next record.
                .MoveNext()
            Loop
        End With

        ' Reached only when no row matches m_FileExt, including an empty table.
        mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)

    End Sub

    Private Sub LoadList1()
        On Error Resume Next

        List1.Items.Clear()

        With rsDrinkType

            ' BOF and EOF together mean no rows, where MoveFirst would raise an error.
            If Not .BOF And Not .EOF Then
                .MoveFirst()

                Do While Not .EOF
                    List1.Items.Add(.Fields("DrinkType").Value)

                    .MoveNext()
                Loop

            End If

        End With

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        'Deletes selected Drink type.
        Dim style As Object = 256 + 32 + 4
        Dim ResB, TitD, MsgD As Object 'Message box variables.
        On Error Resume Next

        TitD = "DELETE RECORD"
        MsgD = "Do you really want to delete this Drink Type ?"

        Dim intIndex As Integer = List1.SelectedIndex
        ResB = MsgBox(MsgD, CInt(style), TitD)
        'Catch Yes button (6)
        If ResB = MsgBoxResult.Yes Then
            List1.SelectedIndex = intIndex

            rsDrinkType.Delete()

            'Load the recordset and the list box.
            LoadAll()

            List1.SelectedIndex = 0

        End If

    End Sub

    Private Sub LoadAll()
        Try
            ' Opening an already open recordset raises an error, so close it first.
            If rsDrinkType.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rsDrinkType.Close()
            End If

            strSql = "SELECT * FROM DrinkType"

            rsDrinkType.Open(strSql, mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsDrinkType.MoveFirst()

            LoadList1()

        Catch
            Err.Clear()

        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        'Creates a new Drink type.
        On Error Resume Next

        ' Save pending edits before AddNew moves off the current record.
        UpdateType()

        With rsDrinkType
            'Add a new record.
            .AddNew()

            'Input some info.
            .Fields("DrinkType").Value = "????"

            ' The placeholder row stays current and matches Text1, so the next UpdateType writes
            ' the typed name into this new record.
            .Update()

            'Move last record so it isn't duplicated.
            .MoveLast()
        End With

        'Empty contents.
        Text1.Text = "????"
        Text2.Text = ""

        Text1.Focus()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'Help for forms.
        With frmHelp
            .Label1.Text = "frmDrinkType"
            .Show()
        End With
    End Sub

    Private Sub frmDrinkType_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Load the list box. 
        On Error Resume Next

        ' The recordset may hold only the selected type: its edits are saved and the whole table
        ' read again.
        If Len(Text1.Text) Then UpdateType()
        LoadAll()
        ' On an empty list this raises an error, which is skipped.
        List1.SelectedIndex = 0

    End Sub

    Private Sub frmDrinkType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next
        UpdateType()

        rsLanguage.Close()
        rsDrinkType.Close()

    End Sub

    Private Sub frmDrinkType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            'Set recordset.
            rsDrinkType = New ADODB.Recordset

            'Open table.
            rsDrinkType.Open("DrinkType", mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset

            rsLanguage.Open("frmDrinkType", mRecipe.m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            'Change language.
            ReadText()
        Catch ex As Exception
            ' Any open failure closes the form.
            MsgBox(ex.Message, vbInformation, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        'Load type's details into textboxes (after saving any previous changes).
        On Error Resume Next

        ' An empty name skips the save, so a blank Text1 is never written over the current record.
        If Len(Text1.Text) Then
            'Save any changes to the selected record.
            UpdateType()
        End If

        'Blank out the textboxes.
        Text1.Text = ""
        ' Blanking first means a failed lookup leaves Text1 empty, which stops the next selection
        ' change from saving into a record that was never loaded.
        Text2.Text = ""

        'Looks for Drink Type selected
        If SelectType() Then
            With rsDrinkType
                Text1.Text = .Fields("DrinkType").Value
                ' Appending "" turns a Null comment into an empty string.
                Text2.Text = .Fields("DrinkTypeComment").Value & ""
            End With
        End If

    End Sub

    ''' <summary>
    ''' Writes into whichever row is current and has no handler; callers catch the errors.
    ''' </summary>
    Private Sub UpdateType()

        'Saves any changes to the selected type in the list box.
        With rsDrinkType
            .Fields("DrinkType").Value = Text1.Text
            .Fields("DrinkTypeComment").Value = Text2.Text

            .Update()
        End With

    End Sub

    Private Function SelectType() As Boolean
        'This looks for the Drink Type selected in the list box.
        Try
            ' After this the recordset holds only the selected type's rows, until LoadAll reopens
            ' the whole table.
            If rsDrinkType.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rsDrinkType.Close()
            End If

            strSql = "SELECT * FROM DrinkType WHERE CStr(DrinkType) ="
            ' Embedded double quotes are doubled so a name cannot end the literal early, e.g. Say
            ' "Hi" becomes "Say ""Hi""".
            strSql += Chr(34) & Replace(CStr(List1.SelectedItem), Chr(34), Chr(34) & Chr(34)) & Chr(34)

            rsDrinkType.Open(strSql, mRecipe.m_ConDrinks, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsDrinkType.MoveFirst()

            Return True

        Catch
            Err.Clear()
            Return False 'Exit function

        End Try

    End Function

End Class
