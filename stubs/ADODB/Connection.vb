' Stand-in for Microsoft ADO (ADODB) on SQLite: Connection and Command. A Connection opens the
' file named by Data Source in the ACE connection string as a SQLite database through
' Mono.Data.Sqlite. Provider and the database password are ignored.
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Class Connection
        Private m_Db As SqliteConnection

        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As Integer
            Get
                Return If(m_Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Friend ReadOnly Property Db As SqliteConnection
            Get
                If m_Db Is Nothing Then Throw AccessSql.AdoError("Operation is not allowed when the object is closed.")
                Return m_Db
            End Get
        End Property

        ''' <summary>
        ''' A relative Data Source is taken from the program folder. A missing file raises, as ACE
        ''' does; no empty database is created.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If m_Db IsNot Nothing Then Throw AccessSql.AdoError("Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim strFile As String = ""
            For Each strPart As String In Me.ConnectionString.Split(";"c)
                Dim kv() As String = strPart.Split(New Char() {"="c}, 2)
                If kv.Length = 2 AndAlso kv(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then strFile = kv(1).Trim()
            Next
            If strFile = "" Then Throw AccessSql.AdoError("Data source name not found and no default driver specified.")
            strFile = strFile.Replace("\"c, "/"c)
            If Not IO.Path.IsPathRooted(strFile) Then strFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile)
            If Not IO.File.Exists(strFile) Then Throw AccessSql.AdoError("Could not find file '" & strFile & "'.")
            AccessSql.Register()
            Dim db As New SqliteConnection("Data Source=" & strFile & ";Version=3;")
            db.Open()
            m_Db = db
        End Sub

        ''' <summary>
        ''' adSchemaTables: a row per table with TABLE_NAME and TABLE_TYPE ("TABLE", or "SYSTEM TABLE"
        ''' for SQLite's own), ordered by type and name as in ADO.
        ''' </summary>
        Public Function OpenSchema(ByVal Schema As SchemaEnum) As Recordset
            Dim rs As New Recordset
            rs.Open("SELECT name AS TABLE_NAME, CASE WHEN name LIKE 'sqlite_%' THEN 'SYSTEM TABLE' ELSE 'TABLE' END AS TABLE_TYPE FROM sqlite_master WHERE type = 'table' ORDER BY TABLE_TYPE, TABLE_NAME", Me)
            Return rs
        End Function

        Public Sub Close()
            Db.Close()
            m_Db = Nothing
        End Sub
    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = 0, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Value = Value}
        End Function
    End Class

    Public Class Parameter
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly List As New List(Of Parameter)

        Public Sub Append(ByVal Object1 As Object)
            List.Add(Object1)
        End Sub
    End Class

End Namespace
