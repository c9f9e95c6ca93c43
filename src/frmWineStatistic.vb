' Shows three statistics tables, each built by counting records per group: wines per WineType,
' wines per WineCountry and WineText rows per WineLanguage. Each loader first reopens its
' recordset sorted on the grouping column, then scans it once, writing a row whenever the value
' changes and a final "Sum:" row. Load opens the four recordsets and fills the captions from the
' language table. Activated rebuilds all three grids. FormClosed closes the recordsets.
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Public Class frmWineStatistic
    ''' <summary>
    ''' The WineType of the group LoadGrid1 is currently counting.
    ''' </summary>
    Dim strType As String
    ''' <summary>
    ''' Shared by LoadGrid1 and LoadGrid2, so each of them re-sorts it just before scanning.
    ''' </summary>
    Dim rsWine As ADODB.Recordset
    Dim rsWineType As ADODB.Recordset
    Dim rsWineText As ADODB.Recordset
    Dim rsLanguage As ADODB.Recordset

    ''' <summary>
    ''' Counts Wine rows per country into Grid2 with the same group-break scan as LoadGrid1.
    ''' </summary>
    Private Sub LoadGrid2()
        On Error Resume Next
        Dim i As Long = 0
        Dim blnFirst As Boolean
        Dim lngSum As Long = 0
        Dim strCountry As String = ""
        Dim lngQuantity As Long = 0

        blnFirst = True
        Grid2.Rows.Clear()
        SortWineCountry()
        With rsWine
            lngQuantity = 0
            strCountry = ""
            .MoveFirst()
            Do While Not .EOF
                If blnFirst = True Then
                    ' Appending "" turns a DBNull into an empty string, so null and blank
                    ' countries fall into one group. This first value is not trimmed, but the
                    ' comparison below trims both sides.
                    strCountry = .Fields("WineCountry").Value & ""
                    lngQuantity = 1
                    lngSum = lngSum + 1
                    blnFirst = False
                Else
                    ' A change of country closes the previous group. Equal values must be
                    ' adjacent, which the ORDER BY in SortWineCountry ensures.
                    If Not Trim(.Fields("WineCountry").Value & "") = Trim(strCountry) Then
                        i = i + 1
                        i = Grid2.Rows.Add
                        Grid2.Rows(i).Cells(0).Value = strCountry
                        Grid2.Rows(i).Cells(1).Value = lngQuantity
                        lngSum = lngSum + 1
                        lngQuantity = 1
                        strCountry = Trim(.Fields("WineCountry").Value & "")
                    Else
                        lngSum = lngSum + 1
                        lngQuantity = lngQuantity + 1
                    End If
                End If
                .MoveNext()
            Loop

        End With
        ' An empty recordset leaves blnFirst True, so no group row is written and only "Sum:" with
        ' 0 follows.
        If Not blnFirst Then
            i = Grid2.Rows.Add
            Grid2.Rows(i).Cells(0).Value = strCountry
            Grid2.Rows(i).Cells(1).Value = lngQuantity
        End If
        ' Rows.Add returns the new row's index, so this row lands last and holds the total of all
        ' records scanned.
        i = i + 1
        i = Grid2.Rows.Add
        Grid2.Rows(i).Cells(0).Value = "Sum:"
        Grid2.Rows(i).Cells(1).Value = lngSum
        Grid2.Refresh()
    End Sub

    ''' <summary>
    ''' Counts WineText rows per WineLanguage into Grid3 after SortWineLanguage has reopened
    ''' rsWineText in language order.
    ''' </summary>
    Private Sub LoadGrid3()
        On Error Resume Next
        Dim i As Long = 0
        Dim blnFirst As Boolean
        Dim lngSum As Long = 0
        Dim strLanguage As String = ""
        Dim lngQuantity As Long = 0

        blnFirst = True
        Grid3.Rows.Clear()
        SortWineLanguage()
        With rsWineText
            lngQuantity = 0
            strLanguage = ""
            .MoveFirst()
            Do While Not .EOF
                If blnFirst = True Then
                    strLanguage = .Fields("WineLanguage").Value & ""
                    lngQuantity = lngQuantity + 1
                    lngSum = lngSum + 1
                    blnFirst = False
                Else
                    If Not Trim(.Fields("WineLanguage").Value & "") = Trim(strLanguage) Then
                        i = i + 1
                        i = Grid3.Rows.Add
                        Grid3.Rows(i).Cells(0).Value = strLanguage
                        Grid3.Rows(i).Cells(1).Value = lngQuantity
                        lngQuantity = 1
                        lngSum = lngSum + 1
                        strLanguage = Trim(.Fields("WineLanguage").Value & "")
                    Else
                        lngQuantity = lngQuantity + 1
                        i = i + 1
                        lngSum = lngSum + 1
                    End If
                End If
                .MoveNext()
            Loop
        End With
        ' Writes the last open group, which the loop never flushes.
        If Not blnFirst Then
            i = Grid3.Rows.Add
            Grid3.Rows(i).Cells(0).Value = strLanguage
            Grid3.Rows(i).Cells(1).Value = lngQuantity
        End If
        i = i + 1
        i = Grid3.Rows.Add
        Grid3.Rows(i).Cells(0).Value = "Sum:"
        Grid3.Rows(i).Cells(1).Value = lngSum
        Grid3.Refresh()
    End Sub
    ''' <summary>
    ''' Fills the form caption, the three labels and all six column headers from the rsLanguage row
    ''' whose Language equals m_FileExt.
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
                    Column1.HeaderText = .Fields("Grid1Col1").Value
                    Column2.HeaderText = .Fields("Grid1Col2").Value
                    Column3.HeaderText = .Fields("Grid2Col1").Value
                    Column4.HeaderText = .Fields("Grid2Col2").Value
                    Column5.HeaderText = .Fields("Grid3Col1").Value
                    Column6.HeaderText = .Fields("Grid3Col2").Value
                    ' Update is called on the matched row before leaving, so the fallback below is
                    ' skipped.
                    .Update()
                    Return
                End If
                .MoveNext()
            Loop
        End With
        ' Reached when the scan finds no row for m_FileExt. "English" and the current language key
        ' are passed on.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub
    ''' <summary>
    ''' Counts Wine rows per WineType into Grid1. For example, sorted types Red, Red, White give
    ''' rows "Red" 2 and "White" 1, then "Sum:" 3. The second Red raises the count, and White writes
    ''' the Red row and starts a new count of 1.
    ''' </summary>
    Private Sub LoadGrid1()
        On Error Resume Next
        Dim i As Long = 0
        Dim blnFirst As Boolean

        strType = ""
        blnFirst = True
        Grid1.Rows.Clear()
        SortWine()
        With rsWine
            Dim intCount As Integer
            Dim lngSum As Long = 0
            .MoveFirst()
            Do While Not .EOF
                If blnFirst = True Then
                    ' The type is trimmed here and in the comparison, so values that differ only
                    ' by surrounding spaces count as one type.
                    strType = Trim(.Fields("WineType").Value & "")
                    intCount = 1
                    lngSum = lngSum + 1
                    blnFirst = False
                Else
                    If Trim(.Fields("WineType").Value & "") = strType Then
                        intCount = intCount + 1
                        lngSum = lngSum + 1
                    Else
                        i = i + 1
                        i = Grid1.Rows.Add
                        Grid1.Rows(i).Cells(0).Value = strType
                        Grid1.Rows(i).Cells(1).Value = intCount
                        intCount = 1
                        lngSum = lngSum + 1
                        strType = Trim(.Fields("WineType").Value & "")
                    End If
                End If
                .MoveNext()
            Loop
            ' Flushes the final group. On an empty table only the "Sum:" row with 0 is added.
            If Not blnFirst Then
                i = Grid1.Rows.Add
                Grid1.Rows(i).Cells(0).Value = strType
                Grid1.Rows(i).Cells(1).Value = intCount
            End If
            i = i + 1
            i = Grid1.Rows.Add
            Grid1.Rows(i).Cells(0).Value = "Sum:"
            Grid1.Rows(i).Cells(1).Value = lngSum
            Grid1.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Reopens rsWine ordered by WineType for LoadGrid1.
    ''' </summary>
    Private Sub SortWine()
        On Error Resume Next
        ' A nonzero State means the recordset is open. It must be closed before Open is called
        ' again. No connection is passed, so the Open reuses the one set in Load.
        If rsWine.State Then rsWine.Close()
        Dim strSQL As String
        strSQL = "SELECT * FROM Wine ORDER BY WineType"
        Me.rsWine.Open(strSQL, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsWine.MoveFirst()

    End Sub
    ''' <summary>
    ''' Reopens rsWine ordered by WineCountry for LoadGrid2.
    ''' </summary>
    Private Sub SortWineCountry()
        On Error Resume Next
        If rsWine.State Then rsWine.Close()
        Dim strSQL As String
        strSQL = "SELECT * FROM Wine ORDER BY WineCountry"
        Me.rsWine.Open(strSQL, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsWine.MoveFirst()

    End Sub
    ''' <summary>
    ''' Reopens rsWineText ordered by WineLanguage for LoadGrid3.
    ''' </summary>
    Private Sub SortWineLanguage()
        On Error Resume Next
        If rsWineText.State Then rsWineText.Close()
        Dim strSQL As String
        strSQL = "SELECT * FROM WineText ORDER BY WineLanguage"
        Me.rsWineText.Open(strSQL, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsWineText.MoveFirst()
    End Sub
    ''' <summary>
    ''' The grids are rebuilt on every activation, so counts follow data changed while the form was
    ''' in the background. Each loader does its own sort, so their order here does not matter.
    ''' </summary>
    Private Sub frmWineStatistic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        LoadGrid1()
        LoadGrid2()
        LoadGrid3()
    End Sub
    ''' <summary>
    ''' Resume Next lets the remaining recordsets close even if one is already closed or was never
    ''' created because Load failed.
    ''' </summary>
    Private Sub frmWineStatistic_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next
        rsWine.Close()
        rsWineType.Close()
        rsWineText.Close()
        rsLanguage.Close()
    End Sub

    ''' <summary>
    ''' The recordsets open by table name on two connections: the language table on m_ConLanguage
    ''' and the wine tables on m_ConWine.
    ''' </summary>
    Private Sub frmWineStatistic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsLanguage = New ADODB.Recordset
            rsLanguage.Open("frmWineStatistic", m_ConLanguage, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsWine = New ADODB.Recordset
            rsWine.Open("Wine", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsWineText = New ADODB.Recordset
            rsWineText.Open("WineText", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsWineType = New ADODB.Recordset
            rsWineType.Open("WineType", m_ConWine, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Must follow the opening of rsLanguage, since ReadText scans it.
            ReadText()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub
End Class
