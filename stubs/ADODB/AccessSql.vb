' Stand-in for Microsoft ADO (ADODB) on SQLite: turns the Access SQL the program sends into SQLite
' SQL, provides the Access functions it uses (CLng, CInt, CStr, CBool, InStr; SQLite's own Trim
' serves Trim), and converts values between the program and the SQLite columns.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Friend Module AccessSql
        Private m_Registered As Boolean

        Friend Function AdoError(ByVal strMessage As String) As Exception
            Return New Runtime.InteropServices.COMException(strMessage)
        End Function

        Friend Sub Register()
            If m_Registered Then Return
            For Each t As Type In New Type() {GetType(SqlCLng), GetType(SqlCInt), GetType(SqlCStr), GetType(SqlCBool), GetType(SqlInStr)}
                SqliteFunction.RegisterFunction(t)
            Next
            m_Registered = True
        End Sub

        ''' <summary>
        ''' Double-quoted literals become single-quoted ones, True/False become 1/0, and a numeric
        ''' literal compared with a column or with CLng/CInt/CDbl(...) becomes a number, so that
        ''' CLng(RecipeCounter) = "12" finds the row as Access does.
        ''' </summary>
        Friend Function Translate(ByVal strSql As String) As String
            Dim toks As New List(Of String)
            Dim i As Integer = 0
            While i < strSql.Length
                Dim ch As Char = strSql(i)
                Dim j As Integer = i + 1
                If ch = "'"c OrElse ch = """"c Then
                    Dim sb As New Text.StringBuilder
                    While j < strSql.Length
                        If strSql(j) = ch Then
                            If j + 1 < strSql.Length AndAlso strSql(j + 1) = ch Then
                                sb.Append(ch)
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(strSql(j))
                        j += 1
                    End While
                    toks.Add("'" & sb.ToString().Replace("'", "''") & "'")
                    i = j + 1
                    Continue While
                ElseIf ch = "["c Then
                    j = strSql.IndexOf("]"c, i) + 1
                    If j = 0 Then j = strSql.Length
                ElseIf Char.IsLetterOrDigit(ch) OrElse ch = "_"c Then
                    While j < strSql.Length AndAlso (Char.IsLetterOrDigit(strSql(j)) OrElse strSql(j) = "_"c OrElse strSql(j) = "."c)
                        j += 1
                    End While
                ElseIf Char.IsWhiteSpace(ch) Then
                    While j < strSql.Length AndAlso Char.IsWhiteSpace(strSql(j))
                        j += 1
                    End While
                ElseIf (ch = "<"c OrElse ch = ">"c) AndAlso j < strSql.Length AndAlso (strSql(j) = "="c OrElse strSql(j) = ">"c) Then
                    j += 1
                End If
                Dim t As String = strSql.Substring(i, j - i)
                If t.Equals("True", StringComparison.OrdinalIgnoreCase) Then t = "1"
                If t.Equals("False", StringComparison.OrdinalIgnoreCase) Then t = "0"
                toks.Add(t)
                i = j
            End While

            For k As Integer = 0 To toks.Count - 1
                Dim t As String = toks(k)
                If Not (t.StartsWith("'") AndAlso Regex.IsMatch(t, "^'-?\d+(\.\d+)?'$")) Then Continue For
                Dim p As Integer = PrevTok(toks, k)
                If p < 0 OrElse Array.IndexOf(New String() {"=", "<>", "<", ">", "<=", ">="}, toks(p)) < 0 Then Continue For
                Dim q As Integer = PrevTok(toks, p)
                If q < 0 Then Continue For
                Dim bNumber As Boolean = toks(q).StartsWith("[") OrElse Char.IsLetter(toks(q)(0)) OrElse toks(q)(0) = "_"c
                If toks(q) = ")" Then
                    Dim depth As Integer = 0
                    Dim m As Integer = q
                    While m >= 0
                        If toks(m) = ")" Then depth += 1
                        If toks(m) = "(" Then depth -= 1
                        If depth = 0 Then Exit While
                        m -= 1
                    End While
                    Dim f As Integer = PrevTok(toks, m)
                    bNumber = f >= 0 AndAlso Regex.IsMatch(toks(f), "^(CLng|CInt|CDbl)$", RegexOptions.IgnoreCase)
                End If
                If bNumber Then toks(k) = t.Substring(1, t.Length - 2)
            Next
            Return String.Concat(toks)
        End Function

        Private Function PrevTok(ByVal toks As List(Of String), ByVal k As Integer) As Integer
            k -= 1
            While k >= 0 AndAlso toks(k).Trim() = ""
                k -= 1
            End While
            Return k
        End Function

        ''' <summary>B yes/no, D date, T text, I whole number, N other number, "" anything else.</summary>
        Friend Function Kind(ByVal strDeclType As String) As String
            Dim t As String = UCase(strDeclType & "")
            If t.Contains("BOOL") OrElse t = "BIT" OrElse t.Contains("YESNO") OrElse t.Contains("LOGICAL") Then Return "B"
            If t.Contains("DATE") OrElse t.Contains("TIME") Then Return "D"
            If t.Contains("CHAR") OrElse t.Contains("TEXT") OrElse t.Contains("CLOB") OrElse t.Contains("MEMO") Then Return "T"
            If t.Contains("BLOB") OrElse t.Contains("BINARY") OrElse t.Contains("OLE") OrElse t.Contains("IMAGE") Then Return ""
            If t.Contains("INT") OrElse t.Contains("LONG") OrElse t.Contains("SHORT") OrElse t.Contains("BYTE") OrElse t.Contains("COUNTER") Then Return "I"
            If t.Contains("REAL") OrElse t.Contains("DOUB") OrElse t.Contains("FLOA") OrElse t.Contains("NUM") OrElse t.Contains("DEC") OrElse t.Contains("CURR") OrElse t.Contains("MONEY") OrElse t.Contains("SINGLE") Then Return "N"
            Return ""
        End Function

        ''' <summary>A value assigned to a field, converted for its column as Access would store it.</summary>
        Friend Function ToColumn(ByVal v As Object, ByVal strKind As String) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is Byte() Then Return v
            If TypeOf v Is String AndAlso strKind <> "T" AndAlso strKind <> "" AndAlso Trim(v) = "" Then Return DBNull.Value
            Select Case strKind
                Case "B"
                    Return CBool(v)
                Case "I", "N"
                    If TypeOf v Is String AndAlso Not IsNumeric(v) Then Return v
                    If strKind = "I" Then Return CLng(v)
                    Return CDbl(v)
                Case "T"
                    Return CStr(v)
            End Select
            Return v
        End Function

        ''' <summary>A value as it is bound to a SQLite parameter.</summary>
        Friend Function ToDb(ByVal v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Boolean Then Return If(v, 1L, 0L)
            If TypeOf v Is Decimal Then Return CDbl(v)
            Return v
        End Function

        ''' <summary>NULL as DBNull, dates the program stored as Date (other text as stored), yes/no columns as Boolean, blobs as Byte().</summary>
        Friend Function ReadValue(ByVal r As SqliteDataReader, ByVal i As Integer) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Dim strKind As String = Kind(r.GetDataTypeName(i))
            If strKind = "D" Then
                Try
                    ' A Date the program stored (ISO text) comes back as a Date, as Access gives it.
                    Dim d As Date
                    If Date.TryParseExact(r.GetString(i), {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
                    Return r.GetString(i)
                Catch
                End Try
            End If
            Dim v As Object = r.GetValue(i)
            If strKind = "B" AndAlso Not TypeOf v Is Boolean Then Return CBool(v)
            Return v
        End Function

        Friend Function Parameter(ByVal v As Object) As SqliteParameter
            Return New SqliteParameter With {.Value = ToDb(v)}
        End Function
    End Module

    <SqliteFunction(Name:="CLng", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class SqlCLng
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Try
                Return CLng(args(0))
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="CInt", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class SqlCInt
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Try
                Return CLng(CInt(args(0)))
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    <SqliteFunction(Name:="CStr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class SqlCStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return CStr(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="CBool", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class SqlCBool
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Try
                Return If(CBool(args(0)), 1L, 0L)
            Catch
                Return DBNull.Value
            End Try
        End Function
    End Class

    ''' <summary>Access compares text without regard to case.</summary>
    <SqliteFunction(Name:="InStr", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class SqlInStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Return CLng(InStr(CStr(args(0)), CStr(args(1)), CompareMethod.Text))
        End Function
    End Class

End Namespace
