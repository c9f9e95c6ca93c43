''' <summary>
''' Shows how many drinks there are per group, per country and per language, each in its own grid,
''' with captions taken from a language table. The Load handler opens both recordsets once. Each
''' time the form is activated, ReadText runs first and leaves rsLanguage on the row for the current
''' language. Each LoadGrid method then reads its column headers from that row and reopens the
''' shared rsDrinks with its own sort order. It counts runs of equal values in one pass and finishes
''' with a Sum row.
''' </summary>
Public Class frmDrinksStatistic

    Private strGroup As String
    Private rsDrinks As ADODB.Recordset
    Private rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Scans rsLanguage for the row whose Language equals mRecipe.m_FileExt and applies its
    ''' captions. It exits with the cursor still on that row, which the LoadGrid methods read for
    ''' their headers, so it must run before them.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            While .EOF = False
                If .Fields("Language").Value = mRecipe.m_FileExt Then
                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("Label1").Value
                    Label2.Text = .Fields("Label2").Value
                    Label3.Text = .Fields("Label3").Value
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            End While
        End With

        ' Reached only when the scan hits EOF without finding a row for the current language.
        mRecipe.MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)


    End Sub

    ''' <summary>
    ''' Counts drinks per DrinkGroup by control break over the sorted recordset. For example, groups
    ''' A, A, B give rows "A 2", "B 1" and "Sum: 3".
    ''' </summary>
    Private Sub LoadGrid1()
        On Error Resume Next
        Dim intRow As Long = 0
        Dim blnFirst As Boolean
        Dim lSum As Long
        Dim iCount As Long
        Dim TBColumn1 As DataGridViewTextBoxColumn
        Dim TBColumn2 As DataGridViewTextBoxColumn

        Grid1.Columns.Clear()

        ' strGroup is a form field, so it is reset here to drop the last group left by the
        ' previous activation.
        strGroup = ""
        blnFirst = True

        ' The counting depends on this ordering; a group whose records were not adjacent would
        ' appear as several rows.
        SelectGroup()

        TBColumn1 = New DataGridViewTextBoxColumn
        TBColumn1.HeaderText = rsLanguage.Fields("Grid1Col1").Value
        Grid1.Columns.Add(TBColumn1)
        TBColumn2 = New DataGridViewTextBoxColumn
        TBColumn2.HeaderText = rsLanguage.Fields("Grid1Col2").Value
        Grid1.Columns.Add(TBColumn2)

        lSum = 0
        iCount = 0

        With rsDrinks
            .MoveFirst()
            While .EOF = False
                ' blnFirst only marks the first record, which opens the first group without
                ' emitting a row.
                If Not blnFirst Then
                    ' A new group value means the previous group is complete, so its row is
                    ' written and the count restarts at 1 for the current record.
                    If .Fields("DrinkGroup").Value <> strGroup Then
                        intRow = intRow + 1
                        intRow = Grid1.Rows.Add()
                        Grid1.Rows(intRow).Cells(0).Value = strGroup
                        Grid1.Rows(intRow).Cells(1).Value = iCount
                        iCount = 1
                        lSum = lSum + 1
                        strGroup = .Fields("DrinkGroup").Value
                    Else
                        iCount = iCount + 1
                        lSum = lSum + 1
                    End If
                Else
                    strGroup = .Fields("DrinkGroup").Value
                    iCount = 1
                    lSum = lSum + 1
                    blnFirst = False
                End If
                .MoveNext()
            End While
        End With

        ' The last group is still pending after the loop. If blnFirst is still True, no record was
        ' read, for example on an empty table where the MoveFirst error is skipped, and only "Sum:
        ' 0" is shown.
        If Not blnFirst Then
            intRow = Grid1.Rows.Add()
            Grid1.Rows(intRow).Cells(0).Value = strGroup
            Grid1.Rows(intRow).Cells(1).Value = iCount
        End If

        ' lSum is raised once per record visited, so it equals the total of all counts above it.
        intRow = intRow + 1
        intRow = Grid1.Rows.Add()
        Grid1.Rows(intRow).Cells(0).Value = "Sum:"
        Grid1.Rows(intRow).Cells(1).Value = lSum

        Grid1.Refresh()

    End Sub

    ''' <summary>
    ''' Same control-break count as LoadGrid1, but per DrinkCountry; the count column reuses the
    ''' Grid1Col2 header text.
    ''' </summary>
    Private Sub LoadGrid2()
        On Error Resume Next
        Dim intRow As Long = 0
        Dim blnFirst As Boolean
        Dim lSum As Long
        Dim iCount As Long
        Dim TBColumn1 As DataGridViewTextBoxColumn
        Dim TBColumn2 As DataGridViewTextBoxColumn

        Grid2.Columns.Clear()

        blnFirst = True

        SortDrinksCountry()

        TBColumn1 = New DataGridViewTextBoxColumn
        TBColumn1.HeaderText = rsLanguage.Fields("Grid2Col1").Value
        Grid2.Columns.Add(TBColumn1)
        TBColumn2 = New DataGridViewTextBoxColumn
        TBColumn2.HeaderText = rsLanguage.Fields("Grid1Col2").Value
        Grid2.Columns.Add(TBColumn2)

        lSum = 0
        iCount = 0
        Dim strValue As String

        strValue = ""

        With rsDrinks
            .MoveFirst()
            While .EOF = False
                If Not blnFirst Then
                    ' Both sides are trimmed, so values that differ only by surrounding spaces
                    ' fall into one row.
                    If Trim(.Fields("DrinkCountry").Value) <> Trim(strValue) Then
                        intRow = intRow + 1
                        intRow = Grid2.Rows.Add()
                        Grid2.Rows(intRow).Cells(0).Value = strValue
                        Grid2.Rows(intRow).Cells(1).Value = iCount
                        iCount = 1
                        lSum = lSum + 1
                        strValue = Trim(.Fields("DrinkCountry").Value)
                    Else
                        iCount = iCount + 1
                        lSum = lSum + 1
                    End If
                Else
                    strValue = .Fields("DrinkCountry").Value
                    iCount = 1
                    lSum = lSum + 1
                    blnFirst = False
                End If
                .MoveNext()
            End While
        End With

        If Not blnFirst Then
            intRow = Grid2.Rows.Add()
            Grid2.Rows(intRow).Cells(0).Value = strValue
            Grid2.Rows(intRow).Cells(1).Value = iCount
        End If

        intRow = intRow + 1
        intRow = Grid2.Rows.Add()
        Grid2.Rows(intRow).Cells(0).Value = "Sum:"
        Grid2.Rows(intRow).Cells(1).Value = lSum

        Grid2.Refresh()

    End Sub

    ''' <summary>
    ''' Same control-break count per DrinkLanguage, relying on SortDrinksLanguage for adjacency.
    ''' </summary>
    Private Sub LoadGrid3()
        On Error Resume Next
        Dim intRow As Long = 0
        Dim blnFirst As Boolean
        Dim lSum As Long
        Dim iCount As Long
        Dim TBColumn1 As DataGridViewTextBoxColumn
        Dim TBColumn2 As DataGridViewTextBoxColumn

        Grid3.Columns.Clear()

        blnFirst = True

        SortDrinksLanguage()

        TBColumn1 = New DataGridViewTextBoxColumn
        TBColumn1.HeaderText = rsLanguage.Fields("Grid3Col1").Value
        Grid3.Columns.Add(TBColumn1)
        TBColumn2 = New DataGridViewTextBoxColumn
        TBColumn2.HeaderText = rsLanguage.Fields("Grid1Col2").Value
        Grid3.Columns.Add(TBColumn2)

        lSum = 0
        iCount = 0
        Dim strValue As String

        strValue = ""

        With rsDrinks
            .MoveFirst()
            While .EOF = False
                If Not blnFirst Then
                    If Trim(.Fields("DrinkLanguage").Value) <> Trim(strValue) Then
                        intRow = intRow + 1
                        intRow = Grid3.Rows.Add()
                        Grid3.Rows(intRow).Cells(0).Value = strValue
                        Grid3.Rows(intRow).Cells(1).Value = iCount
                        iCount = 1
                        lSum = lSum + 1
                        strValue = Trim(.Fields("DrinkLanguage").Value)
                    Else
                        iCount = iCount + 1
                        lSum = lSum + 1
                    End If
                Else
                    strValue = .Fields("DrinkLanguage").Value
                    iCount = 1
                    lSum = lSum + 1
                    blnFirst = False
                End If
                .MoveNext()
            End While
        End With

        If Not blnFirst Then
            intRow = Grid3.Rows.Add()
            Grid3.Rows(intRow).Cells(0).Value = strValue
            Grid3.Rows(intRow).Cells(1).Value = iCount
        End If

        intRow = intRow + 1
        intRow = Grid3.Rows.Add()
        Grid3.Rows(intRow).Cells(0).Value = "Sum:"
        Grid3.Rows(intRow).Cells(1).Value = lSum

        Grid3.Refresh()

    End Sub

    ''' <summary>
    ''' Reopens rsDrinks ordered by DrinkGroup with a static cursor. It returns False if closing,
    ''' opening or MoveFirst throws, which includes an empty result.
    ''' </summary>
    Private Function SelectGroup() As Boolean

        Dim strSQL As String

        Try
            ' State is nonzero while open; Open on an already open recordset raises an error, so
            ' it is closed first.
            If rsDrinks.State Then rsDrinks.Close()
            strSQL = "SELECT * FROM Drinks ORDER BY DrinkGroup"
            ' No connection is passed, so the recordset reuses the ActiveConnection it received in
            ' the Load handler.
            rsDrinks.Open(strSQL, , ADODB.CursorTypeEnum.adOpenStatic)
            rsDrinks.MoveFirst()
            SelectGroup = True
        Catch
            Err.Clear()
            SelectGroup = False
        End Try

    End Function

    ''' <summary>
    ''' Reopens rsDrinks ordered by DrinkType, following the same close-then-open pattern.
    ''' </summary>
    Private Sub SortDrinks()

        Dim strSQL As String

        On Error Resume Next

        If rsDrinks.State Then rsDrinks.Close()
        strSQL = "SELECT * FROM Drinks ORDER BY DrinkType"
        rsDrinks.Open(strSQL)
        rsDrinks.MoveFirst()

    End Sub

    ''' <summary>
    ''' Supplies the DrinkCountry ordering LoadGrid2 needs. Errors are suppressed, so a failed query
    ''' or empty result leaves LoadGrid2 with nothing to count.
    ''' </summary>
    Private Sub SortDrinksCountry()

        On Error Resume Next

        Dim strSQL As String

        If rsDrinks.State Then rsDrinks.Close()
        strSQL = "SELECT * FROM Drinks ORDER BY DrinkCountry"
        rsDrinks.Open(strSQL)
        rsDrinks.MoveFirst()

    End Sub

    ''' <summary>
    ''' Supplies the DrinkLanguage ordering LoadGrid3 needs, with the same error handling as
    ''' SortDrinksCountry.
    ''' </summary>
    Private Sub SortDrinksLanguage()

        On Error Resume Next

        Dim strSQL As String

        If rsDrinks.State Then rsDrinks.Close()
        strSQL = "SELECT * FROM Drinks ORDER BY DrinkLanguage"
        rsDrinks.Open(strSQL)
        rsDrinks.MoveFirst()

    End Sub

    ''' <summary>
    ''' Activated fires whenever the form regains focus, so captions are reapplied and all three
    ''' grids are re-queried and rebuilt each time. Clearing the columns also removes the rows.
    ''' </summary>
    Private Sub frmDrinksStatistic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        ReadText()
        LoadGrid1()
        LoadGrid2()
        LoadGrid3()

    End Sub

    ''' <summary>
    ''' The table names act as sources, so rsLanguage holds every language's captions for this form.
    ''' Any failure opening either recordset is reported and closes the form.
    ''' </summary>
    Private Sub frmDrinksStatistic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsLanguage = New ADODB.Recordset

            rsLanguage.Open("frmDrinksStatistic", _
                            mRecipe.m_ConLanguage, _
                            ADODB.CursorTypeEnum.adOpenStatic, _
                            ADODB.LockTypeEnum.adLockUnspecified)

            rsDrinks = New ADODB.Recordset

            rsDrinks.Open("Drinks", _
                            mRecipe.m_ConDrinks, _
                            ADODB.CursorTypeEnum.adOpenStatic, _
                            ADODB.LockTypeEnum.adLockUnspecified)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Errors are ignored so that closing a recordset that is already closed, or was never opened
    ''' after a failed Load, does not throw.
    ''' </summary>
    Private Sub frmDrinksStatistic_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        rsDrinks.Close()
        rsLanguage.Close()
    End Sub
End Class
