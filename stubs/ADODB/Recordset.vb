' Stand-in for Microsoft ADO (ADODB) on SQLite: Recordset, Fields and Field. Open runs the SELECT
' (or SELECT * FROM a bare table name) and keeps all rows in memory, like a static cursor. For a
' single-table SELECT it also reads the hidden rowid, so that AddNew/Update/Delete write the current
' row to that table. A pending edit is written by Update, and also when the cursor moves.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Class Recordset
        Private m_Con As Connection
        Private m_Source As Object
        Private m_Open As Boolean
        Private m_Table As String
        Private m_Kinds As New List(Of String)
        Private m_Rows As New List(Of Object())
        Private m_Ids As New List(Of Object)
        Private m_Pos As Integer
        Private m_Deleted As Boolean
        Private m_Adding As Boolean
        Private m_BeforeAdd As Integer
        Private ReadOnly m_Dirty As New List(Of Integer)
        Private m_Fields As New Fields(Me, New List(Of String))

        ''' <summary>Accepted and ignored.</summary>
        Public Property Index As String

        ''' <summary>
        ''' Source is a table name, a SELECT or a Command. Left out, Source and ActiveConnection are
        ''' the ones of the previous Open. Cursor and lock types are accepted and ignored.
        ''' </summary>
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As Integer = -1, Optional ByVal LockType As Integer = -1, Optional ByVal Options As Integer = -1)
            If m_Open Then Throw AccessSql.AdoError("Operation is not allowed when the object is open.")
            If Source Is Nothing OrElse TypeOf Source Is Reflection.Missing Then Source = m_Source
            Dim args As New List(Of Object)
            Dim strSql As String
            If TypeOf Source Is Command Then
                Dim cmd As Command = Source
                m_Con = cmd.ActiveConnection
                strSql = cmd.CommandText
                For Each p As Parameter In cmd.Parameters.List
                    args.Add(p.Value)
                Next
            Else
                If TypeOf ActiveConnection Is Connection Then
                    m_Con = ActiveConnection
                ElseIf Not (ActiveConnection Is Nothing OrElse TypeOf ActiveConnection Is Reflection.Missing OrElse "".Equals(ActiveConnection)) Then
                    Throw AccessSql.AdoError("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.")
                End If
                strSql = Trim(CStr(Source))
                If Not strSql.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then strSql = "SELECT * FROM [" & strSql & "]"
            End If
            If m_Con Is Nothing Then Throw AccessSql.AdoError("Operation is not allowed when the object is closed.")
            strSql = AccessSql.Translate(strSql)

            ' Only a single-table SELECT without DISTINCT gets rowids and can be written. A join
            ' opens read-only here, where ADO on Access can update many joined queries.
            Dim m As Match = Regex.Match(strSql, "^\s*SELECT\s+(?!DISTINCT\b).*?\s+FROM\s+(\[[^\]]+\]|[A-Za-z_]\w*)(\s+(WHERE|ORDER)\b.*|\s*;?\s*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            m_Table = Nothing
            If m.Success Then
                m_Table = m.Groups(1).Value.Trim("["c, "]"c)
                Try
                    Load(Regex.Replace(strSql, "^\s*SELECT\s+", "SELECT rowid AS ADODB_rowid, ", RegexOptions.IgnoreCase), args)
                Catch ex As SqliteException
                    m_Table = Nothing
                End Try
            End If
            If m_Table Is Nothing Then Load(strSql, args)
            m_Source = Source
            m_Pos = 0
            m_Deleted = False
            m_Adding = False
            m_Dirty.Clear()
            m_Open = True
        End Sub

        Private Sub Load(ByVal strSql As String, ByVal args As List(Of Object))
            Using cmd As SqliteCommand = m_Con.Db.CreateCommand()
                cmd.CommandText = strSql
                For Each a As Object In args
                    cmd.Parameters.Add(AccessSql.Parameter(a))
                Next
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    Dim first As Integer = If(m_Table Is Nothing, 0, 1)
                    Dim names As New List(Of String)
                    m_Kinds = New List(Of String)
                    m_Rows = New List(Of Object())
                    m_Ids = New List(Of Object)
                    For i As Integer = first To r.FieldCount - 1
                        names.Add(r.GetName(i))
                        m_Kinds.Add(AccessSql.Kind(r.GetDataTypeName(i)))
                    Next
                    While r.Read()
                        m_Ids.Add(If(first = 1, r.GetValue(0), Nothing))
                        Dim row(names.Count - 1) As Object
                        For i As Integer = 0 To row.Length - 1
                            row(i) = AccessSql.ReadValue(r, i + first)
                        Next
                        m_Rows.Add(row)
                    End While
                    m_Fields = New Fields(Me, names)
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' A pending edit or new row is dropped without being written, whereas ADO raises an error
        ''' when Close is called during an edit.
        ''' </summary>
        Public Sub Close()
            CheckOpen()
            m_Open = False
            m_Rows.Clear()
            m_Ids.Clear()
            m_Dirty.Clear()
            m_Adding = False
            m_Fields = New Fields(Me, New List(Of String))
        End Sub

        Public ReadOnly Property State As Integer
            Get
                Return If(m_Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' <summary>The connection of the last Open; it stays after Close.</summary>
        Public ReadOnly Property ActiveConnection As Connection
            Get
                ' Read-only here, while ADO also lets ActiveConnection be set before Open.
                Return m_Con
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return m_Fields
            End Get
        End Property

        ''' <summary>rs("X") and rs!X.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return m_Fields(Index)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                CheckOpen()
                Return Not m_Deleted AndAlso m_Pos >= m_Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                CheckOpen()
                Return Not m_Deleted AndAlso (m_Pos < 0 OrElse m_Rows.Count = 0)
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                CheckOpen()
                Return m_Rows.Count
            End Get
        End Property

        ''' <summary>1 for the first row; -2 at BOF, -3 at EOF as in ADO.</summary>
        Public Property AbsolutePosition As Integer
            Get
                If BOF Then Return -2
                If EOF Then Return -3
                Return m_Pos + 1
            End Get
            Set(ByVal value As Integer)
                SavePending()
                If value < 1 OrElse value > m_Rows.Count Then Throw AccessSql.AdoError("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.")
                m_Pos = value - 1
                m_Deleted = False
            End Set
        End Property

        Public Sub MoveFirst()
            SavePending()
            If m_Rows.Count = 0 Then Throw NoCurrentRecord()
            m_Pos = 0
            m_Deleted = False
        End Sub

        Public Sub MoveLast()
            SavePending()
            If m_Rows.Count = 0 Then Throw NoCurrentRecord()
            m_Pos = m_Rows.Count - 1
            m_Deleted = False
        End Sub

        Public Sub MoveNext()
            SavePending()
            If m_Deleted Then
                m_Deleted = False
            ElseIf EOF Then
                Throw NoCurrentRecord()
            Else
                m_Pos += 1
            End If
        End Sub

        Public Sub MovePrevious()
            SavePending()
            If m_Deleted Then
                m_Deleted = False
                m_Pos -= 1
            ElseIf BOF Then
                Throw NoCurrentRecord()
            Else
                m_Pos -= 1
            End If
        End Sub

        Public Sub AddNew()
            SavePending()
            If m_Table Is Nothing Then Throw AccessSql.AdoError("Current Recordset does not support updating.")
            Dim row(m_Kinds.Count - 1) As Object
            For i As Integer = 0 To row.Length - 1
                row(i) = DBNull.Value
            Next
            m_BeforeAdd = m_Pos
            m_Rows.Add(row)
            m_Ids.Add(Nothing)
            m_Pos = m_Rows.Count - 1
            m_Deleted = False
            m_Adding = True
        End Sub

        ''' <summary>
        ''' Writes the pending new row or the changed fields of the current row. A new row is read
        ''' back, so its autonumber and defaults show, and it stays the last row in memory.
        ''' </summary>
        Public Sub Update()
            ' Takes no Fields and Values arguments, unlike ADO's Update, which can set fields in
            ' the same call.
            CheckOpen()
            If Not m_Adding AndAlso m_Dirty.Count = 0 Then Return
            If m_Table Is Nothing Then Throw AccessSql.AdoError("Current Recordset does not support updating.")
            Dim row() As Object = m_Rows(m_Pos)
            Dim cols As New List(Of String)
            Using cmd As SqliteCommand = m_Con.Db.CreateCommand()
                For Each i As Integer In m_Dirty
                    cols.Add("[" & m_Fields(i).Name & "]")
                    cmd.Parameters.Add(AccessSql.Parameter(row(i)))
                Next
                If m_Adding Then
                    If cols.Count = 0 Then
                        cmd.CommandText = "INSERT INTO [" & m_Table & "] DEFAULT VALUES"
                    Else
                        cmd.CommandText = "INSERT INTO [" & m_Table & "] (" & String.Join(", ", cols) & ") VALUES (" & String.Join(", ", cols.ConvertAll(Function(c) "?")) & ")"
                    End If
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    cmd.CommandText = "SELECT last_insert_rowid()"
                    m_Ids(m_Pos) = cmd.ExecuteScalar()
                    ReadBack(cmd, row)
                Else
                    cmd.CommandText = "UPDATE [" & m_Table & "] SET " & String.Join(", ", cols.ConvertAll(Function(c) c & " = ?")) & " WHERE rowid = ?"
                    cmd.Parameters.Add(AccessSql.Parameter(m_Ids(m_Pos)))
                    cmd.ExecuteNonQuery()
                End If
            End Using
            m_Adding = False
            m_Dirty.Clear()
        End Sub

        ''' <summary>
        ''' Drops a pending new row, back to the row that was current before AddNew, or reads the
        ''' current row's changed fields back from its table.
        ''' </summary>
        Public Sub CancelUpdate()
            CheckOpen()
            If m_Adding Then
                m_Rows.RemoveAt(m_Pos)
                m_Ids.RemoveAt(m_Pos)
                m_Pos = m_BeforeAdd
                m_Adding = False
            ElseIf m_Dirty.Count > 0 AndAlso m_Table IsNot Nothing Then
                Using cmd As SqliteCommand = m_Con.Db.CreateCommand()
                    ReadBack(cmd, m_Rows(m_Pos))
                End Using
            End If
            m_Dirty.Clear()
        End Sub

        ''' <summary>Reads the row with the current rowid from the table into row.</summary>
        Private Sub ReadBack(ByVal cmd As SqliteCommand, ByVal row() As Object)
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * FROM [" & m_Table & "] WHERE rowid = ?"
            cmd.Parameters.Add(AccessSql.Parameter(m_Ids(m_Pos)))
            Using r As SqliteDataReader = cmd.ExecuteReader()
                If r.Read() Then
                    For i As Integer = 0 To r.FieldCount - 1
                        Dim k As Integer = m_Fields.IndexOf(r.GetName(i))
                        If k >= 0 Then row(k) = AccessSql.ReadValue(r, i)
                    Next
                End If
            End Using
        End Sub

        ''' <summary>Deletes the current row. The cursor stays on the gap until the next move.</summary>
        Public Sub Delete(Optional ByVal AffectRecords As AffectEnum = AffectEnum.adAffectCurrent)
            ' AffectRecords is ignored and only the current row is deleted, which matches ADO's
            ' default.
            CheckRow()
            If Not m_Adding Then
                If m_Table Is Nothing Then Throw AccessSql.AdoError("Current Recordset does not support updating.")
                Using cmd As SqliteCommand = m_Con.Db.CreateCommand()
                    cmd.CommandText = "DELETE FROM [" & m_Table & "] WHERE rowid = ?"
                    cmd.Parameters.Add(AccessSql.Parameter(m_Ids(m_Pos)))
                    cmd.ExecuteNonQuery()
                End Using
            End If
            m_Rows.RemoveAt(m_Pos)
            m_Ids.RemoveAt(m_Pos)
            m_Adding = False
            m_Dirty.Clear()
            m_Deleted = True
        End Sub

        ''' <summary>A text written to a date column reads as its Date at once, as after a reload.</summary>
        Friend Function GetValue(ByVal i As Integer) As Object
            CheckRow()
            If m_Kinds(i) = "D" AndAlso TypeOf m_Rows(m_Pos)(i) Is String AndAlso IsDate(m_Rows(m_Pos)(i)) Then Return CDate(m_Rows(m_Pos)(i))
            Return m_Rows(m_Pos)(i)
        End Function

        Friend Sub SetValue(ByVal i As Integer, ByVal value As Object)
            CheckRow()
            m_Rows(m_Pos)(i) = AccessSql.ToColumn(value, m_Kinds(i))
            If Not m_Dirty.Contains(i) Then m_Dirty.Add(i)
        End Sub

        Private Sub SavePending()
            CheckOpen()
            If m_Adding OrElse m_Dirty.Count > 0 Then Update()
        End Sub

        Private Sub CheckOpen()
            If Not m_Open Then Throw AccessSql.AdoError("Operation is not allowed when the object is closed.")
        End Sub

        Private Sub CheckRow()
            If BOF OrElse EOF OrElse m_Deleted Then Throw NoCurrentRecord()
        End Sub

        Private Function NoCurrentRecord() As Exception
            Return AccessSql.AdoError("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
        End Function
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Implements IEnumerable

        Private ReadOnly m_List As New List(Of Field)
        Private ReadOnly m_Map As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal rs As Recordset, ByVal names As List(Of String))
            For i As Integer = 0 To names.Count - 1
                m_List.Add(New Field(rs, i, names(i)))
                If Not m_Map.ContainsKey(names(i)) Then m_Map.Add(names(i), i)
            Next
        End Sub

        ''' <summary>By name, without regard to case, or by position from 0.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim i As Integer = -1
                If TypeOf Index Is String Then
                    i = IndexOf(Index)
                ElseIf IsNumeric(Index) Then
                    i = CInt(Index)
                End If
                If i < 0 OrElse i >= m_List.Count Then Throw AccessSql.AdoError("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return m_List(i)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Friend Function IndexOf(ByVal strName As String) As Integer
            Dim i As Integer
            If m_Map.TryGetValue(strName, i) Then Return i
            Return -1
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    Public Class Field
        Private ReadOnly m_Rs As Recordset
        Private ReadOnly m_Index As Integer

        Friend Sub New(ByVal rs As Recordset, ByVal i As Integer, ByVal strName As String)
            m_Rs = rs
            m_Index = i
            Name = strName
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>DBNull for NULL, Byte() for binary, Boolean for yes/no columns.</summary>
        Public Property Value As Object
            Get
                Return m_Rs.GetValue(m_Index)
            End Get
            Set(ByVal value As Object)
                m_Rs.SetValue(m_Index, value)
            End Set
        End Property

        ''' <summary>One call replaces the value.</summary>
        Public Sub AppendChunk(ByVal Data As Object)
            ' Unlike ADO, where each call after the first adds to the data already there, a second
            ' call here drops the first chunk.
            Value = Data
        End Sub

        ' Some callers use rs!X without .Value (frmInternetLinks.PrintingGroupsAndTypes.vb,
        ' frmPrintParty.ExtraExcelExport.vb); these give them the value.
        Public Shared Widening Operator CType(ByVal f As Field) As String
            Return f.Value & ""
        End Operator

        Public Shared Operator &(ByVal f As Field, ByVal o As Object) As Object
            Return f.Value & o
        End Operator

        Public Shared Operator +(ByVal o As Object, ByVal f As Field) As Object
            Return o + f.Value
        End Operator

        Public Overrides Function ToString() As String
            Return Value & ""
        End Function
    End Class

End Namespace
