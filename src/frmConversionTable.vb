''' <summary>
''' Toolbar Calculate. Converts the amount typed into txtAmount from the unit chosen in cboUnit
''' into every other unit of the same kind: weights, volumes or oven temperatures.
''' </summary>
Public Class frmConversionTable
    Dim rsLanguage As ADODB.Recordset

    ' One entry per unit: its name, its kind (0 weight, 1 volume, 2 oven temperature) and, for
    ' weights and volumes, its size in grams or millilitres. Spoons are the metric 5 and 15 ml.
    Dim sUnit() As String = {"g", "kg", "oz", "lb", "ml", "cl", "dl", "l", "tsp (5 ml)", "tbsp (15 ml)", "fl oz (US)", "cup (US)", "pint (US)", "quart (US)", "gallon (US)", ChrW(176) & "C", ChrW(176) & "F", "Gas mark"}
    Dim iKind() As Integer = {0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 2, 2, 2}
    Dim dSize() As Double = {1, 1000, 28.349523125, 453.59237, 1, 10, 100, 1000, 5, 15, 29.5735295625, 236.5882365, 473.176473, 946.352946, 3785.411784, 0, 0, 0}

    Private Sub ReadText()
        ' A missing column or null caption skips only that control.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        MakeNewRecordset(rsLanguage, "English", m_FileExt)
    End Sub

    ' Oven temperatures are converted through degrees Fahrenheit. Gas marks follow the usual
    ' table: 1/4 = 225, 1/2 = 250, 1 = 275, then 25 degrees F per mark.
    Private Function ToFahrenheit(ByVal i As Integer, ByVal dValue As Double) As Double
        Select Case i
            Case 15
                Return dValue * 9 / 5 + 32
            Case 16
                Return dValue
            Case Else
                If dValue <= 0.5 Then Return 200 + 100 * dValue
                If dValue < 1 Then Return 225 + 50 * dValue
                Return 250 + 25 * dValue
        End Select
    End Function

    Private Function FromFahrenheit(ByVal i As Integer, ByVal dValue As Double) As Double
        Select Case i
            Case 15
                Return (dValue - 32) * 5 / 9
            Case 16
                Return dValue
            Case Else
                If dValue <= 250 Then Return (dValue - 200) / 100
                If dValue < 275 Then Return (dValue - 225) / 50
                Return (dValue - 250) / 25
        End Select
    End Function

    Private Sub ShowConversion()
        Dim n As Integer
        Dim i As Integer
        Dim dBase As Double
        Dim dValue As Double

        List1.Items.Clear()
        n = cboUnit.SelectedIndex
        If n < 0 Or Not IsNumeric(txtAmount.Text) Then Exit Sub

        If iKind(n) = 2 Then
            dBase = ToFahrenheit(n, CDbl(txtAmount.Text))
        Else
            dBase = CDbl(txtAmount.Text) * dSize(n)
        End If

        For i = 0 To sUnit.Length - 1
            If i <> n And iKind(i) = iKind(n) Then
                If iKind(i) = 2 Then
                    dValue = FromFahrenheit(i, dBase)
                Else
                    dValue = dBase / dSize(i)
                End If
                ' Gas marks run from 1/4 to 10 only.
                If Not (i = 17 And (dValue < 0.25 Or dValue > 10)) Then
                    List1.Items.Add(Format(dValue, "0.##") & " " & sUnit(i))
                End If
            End If
        Next
    End Sub

    Private Sub frmConversionTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboUnit.Items.AddRange(sUnit)
        cboUnit.SelectedIndex = 0
        Try
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmConversionTable", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ReadText()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    Private Sub frmConversionTable_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsLanguage.Close()
    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        ShowConversion()
    End Sub

    Private Sub cboUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnit.SelectedIndexChanged
        ShowConversion()
    End Sub
End Class
