' Edits the rows of a Dimension table through ADO recordsets on m_ConRecipe, and takes the form's
' captions from a language recordset on m_ConLanguage. Load opens both recordsets. The first
' Activated fills two parallel lists, one with DimMeasurement text and one with RecordCounter
' keys, and then applies the captions. Selecting an entry first saves the textboxes to whatever
' row rsDimension is on, then reopens rsDimension on the selected key. New, Delete and closing all
' act on that current row.
Imports ADODB
Imports System

Public Class frmDimension
    Private strSql As String
    ''' <summary>
    ''' Set True in Load and cleared after the first Activated, so the lists and captions load only
    ''' once.
    ''' </summary>
    Private boolFirst As Boolean
    Private rsDimension As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset
 
    ''' <summary>
    ''' Copies the captions from the first row whose Language equals m_FileExt; if no row matches,
    ''' the loop ends and MakeNewRecordset is called with "English".
    ''' </summary>
    Private Sub ReadText()

        On Error Resume Next

        With rsLanguage
            .MoveFirst()
            Do While .EOF = False
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value

                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With

        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub

    ''' <summary>
    ''' Fills both lists in the same sorted order, so index i in List1 and List1_1 refers to the
    ''' same row. On an empty table MoveFirst raises, the function returns False and the lists stay
    ''' empty.
    ''' </summary>
    Private Function LoadDimension() As Boolean

        List1.Items.Clear()
        List1_1.Items.Clear()

        Try
            With rsDimension
                If .State <> ADODB.ObjectStateEnum.adStateClosed Then
                    .Close()
                End If
                strSql = "SELECT * FROM Dimension ORDER BY DimMeasurement"
                .Open(strSql, m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                .MoveFirst()

                Do While Not .EOF
                    ' Appending "" turns a Null field into an empty string.
                    List1.Items.Add(.Fields("DimMeasurement").Value & "")
                    List1_1.Items.Add(CLng(.Fields("RecordCounter").Value))
                    .MoveNext()
                Loop

            End With
            Return True
        Catch
            Err.Clear()
            Return False
        End Try

    End Function

    Private Sub frmDimension_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next

        If Not boolFirst Then Exit Sub
        LoadDimension()
        ReadText()
        boolFirst = False
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged

        ' Runs before ShowDimension reopens the recordset, so the edits go to the row that was
        ' shown before.
        UpdateDimension()
        txtDimension.Text = ""
        txtDescription.Text = ""

        ' Keeps the key list aligned so that ShowDimension reads the matching RecordCounter.
        List1_1.SelectedIndex = List1.SelectedIndex

        ShowDimension()
    End Sub
    Private Sub UpdateDimension()
        On Error Resume Next
        ' An empty measurement skips the save, which also discards any description edit.
        If Len(txtDimension.Text) = 0 Then Exit Sub

        With rsDimension
            .Fields("DimMeasurement").Value = txtDimension.Text
            .Fields("DimText").Value = txtDescription.Text
            .Update()
        End With

    End Sub
    Private Sub ShowDimension()

        With rsDimension

            If .State <> ADODB.ObjectStateEnum.adStateClosed Then
                .Close()
            End If
            ' The key is quoted, e.g. key 7 gives WHERE CLng(RecordCounter) ="7".
            strSql = "SELECT * FROM Dimension WHERE CLng(RecordCounter) ="
            strSql = strSql & Chr(34) & CLng(List1_1.SelectedItem) & Chr(34)
            .Open(strSql, m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            .MoveFirst()
            txtDimension.Text = .Fields("DimMeasurement").Value & ""
            txtDescription.Text = .Fields("DimText").Value & ""

        End With

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Saves pending edits before adding a placeholder "????" row.
        UpdateDimension()

        With rsDimension
            .AddNew()
            .Fields("DimMeasurement").Value = "????"
            .Update()
            ' The RecordCounter is read from the last row and appended to List1_1 alongside the
            ' "????" entry, keeping the lists aligned.
            .MoveLast()
            List1.Items.Add("????")
            List1_1.Items.Add(CLng(.Fields("RecordCounter").Value))

            txtDimension.Text = "????"
            txtDescription.Text = ""
            txtDimension.Focus()
        End With

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Message, Buttons, Title
        Dim Valeur
        ' 292 is Yes/No plus the question icon, with No as the default button; 6 is the Yes
        ' result.
        Buttons = 292
        On Error Resume Next

        Message = "Do you really want to delete this Recipe Type ?"
        Title = "DELETE RECORD"
        Valeur = MsgBox(Message, Buttons, Title)
        If Valeur = 6 Then
            ' Deletes the row rsDimension is on, then reloads both lists.
            rsDimension.Delete()
            LoadDimension()
        End If

    End Sub

    Private Sub frmDimension_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Saves the shown edits before both recordsets are closed.
        UpdateDimension()

        rsDimension.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmDimension_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsDimension = New ADODB.Recordset
            rsDimension.Open("Dimension", m_ConRecipe, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmDimension", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            boolFirst = True

        Catch ex As Exception
            ' If either recordset fails to open, the message is shown and the form closes.
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub
End Class
