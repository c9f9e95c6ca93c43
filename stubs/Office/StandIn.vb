' Stand-in helper for the Word and Excel stand-ins (Word.vb, Excel.vb): Microsoft Office is a
' host program that is not here. Documents and workbooks are written out as plain text files in
' the folder named by the environment variable OFFICE_STANDIN_DIR (the temp folder otherwise):
'   Word_<start>-<process id>_<document name>.txt and Excel_<start>-<process id>_<book name>.txt
' A document or workbook is written when it is made visible, saved or closed; once visible, later
' changes are written again when the program is idle (its message loop has nothing to do) or exits.
Imports System.IO

Friend Interface IStandInFile
    Sub WriteOut()
End Interface

Friend Module StandIn
    Friend ReadOnly Stamp As String = Now.ToString("yyyyMMdd-HHmmss") & "-" & Process.GetCurrentProcess().Id
    Private ReadOnly Pending As New List(Of IStandInFile)
    Private Hooked As Boolean

    Friend Function OutFile(Prefix As String, Name As String) As String
        Dim Dir As String = Environment.GetEnvironmentVariable("OFFICE_STANDIN_DIR")
        If Dir = "" Then Dir = Path.GetTempPath()
        Directory.CreateDirectory(Dir)
        Return Path.Combine(Dir, Prefix & "_" & Stamp & "_" & Name & ".txt")
    End Function

    ' Paths from the program are Windows paths (m_Path & "\DataDoc.xls").
    Friend Function LocalPath(p As String) As String
        If Path.DirectorySeparatorChar = "/"c Then Return p.Replace("\", "/")
        Return p
    End Function

    Friend Function Flat(v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        ' A recordset field (rs!X) put in as it is gives its value, as its default property does in Office.
        If Not TypeOf v Is IConvertible Then v = v.ToString()
        Return CStr(v).Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Replace(Chr(11), " ").Replace(vbTab, " ")
    End Function

    ' A visible document or workbook changed: write it again once the program is idle or exits.
    Friend Sub Later(f As IStandInFile)
        If Not Pending.Contains(f) Then Pending.Add(f)
        If Hooked Then Return
        Hooked = True
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Flush
        AddHandler System.Windows.Forms.Application.Idle, AddressOf Flush
    End Sub

    Private Sub Flush(sender As Object, e As EventArgs)
        For Each f In Pending.ToArray()
            Pending.Remove(f)
            f.WriteOut()
        Next
    End Sub
End Module
