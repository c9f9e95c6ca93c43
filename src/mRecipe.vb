''' <summary>
''' Globals and shared routines used by the forms: the database connections, the screen
''' language, the date and time formats, the screen text rows of RecipeLang.accdb, the picture
''' fitting and the hash functions of frmRegister.
''' </summary>
Public Module mRecipe
    ' Program folder (the exe's folder); MDIRecipe_Load sets it.
    Public m_Path As String
    ' Last connection string built; each Open sets it just before use.
    Public m_strConnect As String

    ' Opened by MDIRecipe_Load.
    Public m_ConMain As ADODB.Connection
    Public m_ConWine As ADODB.Connection
    Public m_ConDrinks As ADODB.Connection
    Public m_ConCigars As ADODB.Connection
    Public m_ConParty As ADODB.Connection
    Public m_ConLanguage As ADODB.Connection
    ' Opened by frmRecipe's language combo.
    Public m_ConRecipe As ADODB.Connection
    Public m_ConRecipePic As ADODB.Connection

    ' Screen language name (the Language value of the RecipeLang rows).
    Public m_FileExt As String
    Public m_strDateFormat As String
    Public m_strTimeFormat As String
    ' Language of the recipe database open in frmRecipe.
    Public m_strDatabaseLanguage As String

    Public m_TrialEnd As Boolean
    Public m_ProgramInvalid As Boolean
    Public m_NewRecord As Boolean
    Public m_PicturesDatabase As Boolean
    Public m_SearchForPicture As Boolean
    Public m_iWhichForm As Integer

    Public m_myStm As ADODB.Stream
    ' Late bound: Word is reached through CreateObject("word.application").
    Public m_wdApp As Object

    ''' <summary>
    ''' Adds a copy of the fromLanguage row of rs under toLanguage and leaves rs on the new row.
    ''' Nothing is added when rs has no fromLanguage row.
    ''' </summary>
    Public Sub MakeNewRecordset(ByVal rs As ADODB.Recordset, ByVal fromLanguage As String, ByVal toLanguage As String)
        Dim i As Integer
        Dim vValues() As Object

        With rs
            If .BOF And .EOF Then Exit Sub
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value & "" = fromLanguage Then Exit Do
                .MoveNext()
            Loop
            If .EOF Then Exit Sub

            ReDim vValues(.Fields.Count - 1)
            For i = 0 To .Fields.Count - 1
                vValues(i) = .Fields(i).Value
            Next

            .AddNew()
            For i = 0 To .Fields.Count - 1
                If LCase(.Fields(i).Name) <> "language" Then
                    .Fields(i).Value = vValues(i)
                End If
            Next
            .Fields("Language").Value = toLanguage
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' For every table of RecipeLang.accdb that has no row for strLanguage, adds a copy of its
    ''' English row under strLanguage.
    ''' </summary>
    Public Sub MakeAllNewRecordset(ByVal strLanguage As String)
        Dim rsTables As ADODB.Recordset
        Dim rs As ADODB.Recordset

        rsTables = m_ConLanguage.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
        Do While Not rsTables.EOF
            If rsTables.Fields("TABLE_TYPE").Value = "TABLE" Then
                rs = New ADODB.Recordset
                rs.Open(rsTables.Fields("TABLE_NAME").Value, m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not IsLanguagePresent(rs, strLanguage) Then MakeNewRecordset(rs, "English", strLanguage)
                rs.Close()
            End If
            rsTables.MoveNext()
        Loop
        rsTables.Close()
    End Sub

    ''' <summary>
    ''' True when rs has a row whose Language is strLanguage; rs is then left on that row.
    ''' </summary>
    Public Function IsLanguagePresent(ByVal rs As ADODB.Recordset, ByVal strLanguage As String) As Boolean
        With rs
            If .BOF And .EOF Then Return False
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value & "" = strLanguage Then Return True
                .MoveNext()
            Loop
        End With
        Return False
    End Function

    ''' <summary>
    ''' Shows picSource in picDest as a new Bitmap scaled to fit the box, keeping the aspect
    ''' ratio. Callers may Save picDest.Image afterwards.
    ''' </summary>
    Public Sub StretchSourcePictureFromPicture(ByVal picSource As Image, ByVal picDest As PictureBox)
        Dim dScale As Double
        Dim bmp As Bitmap

        If picSource Is Nothing Then Exit Sub
        dScale = Math.Min(picDest.ClientSize.Width / picSource.Width, picDest.ClientSize.Height / picSource.Height)
        bmp = New Bitmap(Math.Max(1, CInt(picSource.Width * dScale)), Math.Max(1, CInt(picSource.Height * dScale)))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(picSource, 0, 0, bmp.Width, bmp.Height)
        End Using
        picDest.Image = bmp
    End Sub

    Public Function GetUserName() As String
        Return Environment.UserName
    End Function

    ' The language id of the current culture (the Windows API's GetUserDefaultLangID).
    Public Function GetUserDefaultLangID() As Integer
        Return System.Globalization.CultureInfo.CurrentCulture.LCID And &HFFFF
    End Function

    ' Hex digest of the string: 1 = ASCII bytes, 2 = Unicode (UTF-16LE) bytes; AA = upper-case hex, AB = lower-case hex.
    Public Function SHA1AA1Hash(ByRef strText As String) As String
        Return HexDigest(System.Security.Cryptography.SHA1.Create(), System.Text.Encoding.ASCII.GetBytes(strText))
    End Function

    Public Function SHA1AA2Hash(ByRef strText As String) As String
        Return HexDigest(System.Security.Cryptography.SHA1.Create(), System.Text.Encoding.Unicode.GetBytes(strText))
    End Function

    Public Function MD5AA1Hash(ByRef strText As String) As String
        Return HexDigest(System.Security.Cryptography.MD5.Create(), System.Text.Encoding.ASCII.GetBytes(strText))
    End Function

    Public Function MD5AA2Hash(ByRef strText As String) As String
        Return HexDigest(System.Security.Cryptography.MD5.Create(), System.Text.Encoding.Unicode.GetBytes(strText))
    End Function

    Public Function MD5AB1Hash(ByRef strText As String) As String
        Return LCase(MD5AA1Hash(strText))
    End Function

    Public Function MD5AB2Hash(ByRef strText As String) As String
        Return LCase(MD5AA2Hash(strText))
    End Function

    Private Function HexDigest(ByVal hasher As System.Security.Cryptography.HashAlgorithm, ByVal abBytes() As Byte) As String
        Using hasher
            Return Replace(BitConverter.ToString(hasher.ComputeHash(abBytes)), "-", "")
        End Using
    End Function
End Module
