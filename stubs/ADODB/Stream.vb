' Stand-in for Microsoft ADO (ADODB) on SQLite: Stream, a byte buffer that moves pictures between
' files and binary fields.
Namespace ADODB

    Public Class Stream
        Private m_Data As IO.MemoryStream

        Public Property Type As StreamTypeEnum

        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal Mode As ConnectModeEnum = ConnectModeEnum.adModeUnknown, Optional ByVal Options As StreamOpenOptionsEnum = StreamOpenOptionsEnum.adOpenStreamUnspecified, Optional ByVal UserName As String = "", Optional ByVal Password As String = "")
            m_Data = New IO.MemoryStream
        End Sub

        Public Sub Close()
            m_Data = Nothing
        End Sub

        Public Sub LoadFromFile(ByVal FileName As String)
            Dim ab() As Byte = IO.File.ReadAllBytes(FileName.Replace("\"c, "/"c))
            m_Data.SetLength(0)
            m_Data.Write(ab, 0, ab.Length)
            m_Data.Position = 0
        End Sub

        ''' <summary>Reads from the current position; -1 (adReadAll) reads to the end. Null at the end.</summary>
        Public Function Read(Optional ByVal NumBytes As Integer = StreamReadEnum.adReadAll) As Object
            Dim n As Long = m_Data.Length - m_Data.Position
            If NumBytes >= 0 AndAlso NumBytes < n Then n = NumBytes
            If n = 0 Then Return DBNull.Value
            Dim ab(CInt(n) - 1) As Byte
            m_Data.Read(ab, 0, ab.Length)
            Return ab
        End Function

        Public Sub Write(ByVal Buffer As Object)
            Dim ab() As Byte = Buffer
            m_Data.Write(ab, 0, ab.Length)
        End Sub

        ''' <summary>Without adSaveCreateOverWrite (2) an existing file is not replaced.</summary>
        Public Sub SaveToFile(ByVal FileName As String, Optional ByVal Options As SaveOptionsEnum = 1)
            FileName = FileName.Replace("\"c, "/"c)
            If Options <> SaveOptionsEnum.adSaveCreateOverWrite AndAlso IO.File.Exists(FileName) Then Throw AccessSql.AdoError("Write to file failed.")
            IO.File.WriteAllBytes(FileName, m_Data.ToArray())
        End Sub
    End Class

End Namespace
