' Shows the region and winery currently chosen on frmWines, each with a description and map read
' from the wine database. Load opens the region, winery and language recordsets and applies the
' stored caption. Activated runs each time the form gains focus: it relabels the form from
' frmWines and re-queries both recordsets by the trimmed country, region and winery texts there.
' The caption prefix comes from the language row on which ReadText left rsLanguage.
Imports ADODB

Public Class frmWineyardShow
    Private BoolrsNotvalid As Boolean
    Dim rsRegion As Recordset
    Dim rsWineyard As Recordset
    Dim rsLanguage As Recordset
        ''' <summary>
        ''' Stops at the first row whose Language equals m_FileExt. If that row's Form field is
        ''' empty, it stores the current caption there; otherwise the stored caption replaces the
        ''' current one. The row is saved in both cases. MakeNewRecordset is reached only when no
        ''' row matches, and under On Error Resume Next also when MoveFirst fails on an empty
        ''' recordset, since EOF is then true.
        ''' </summary>
        Private Sub ReadText()

            On Error Resume Next

        With rsLanguage
            .MoveFirst()
            Do Until .EOF
            If .Fields("Language").Value = m_FileExt Then
                If .Fields("Form").Value = "" Then
                    .Fields("Form").Value = Me.Text
                Else
                    Me.Text = .Fields("Form").Value
                End If
                .Update()
                Exit Sub
            End If
            .MoveNext()
            Loop
        End With
            MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub
 ''' <summary>
 ''' Returns False when the query, a MoveFirst on an empty result or any later step fails, so the
 ''' True set before the fields are read is overwritten. A failure before the description line
 ''' leaves Text0 and Image0 showing the previous region.
 ''' </summary>
 Private Function LoadRegionData() As Boolean
        Dim strSql As String
        
        Try

            If rsRegion.State Then rsRegion.Close()

            strSql = "SELECT * FROM WineRegion WHERE Trim(WineCountry) ="
            ' Embedded double quotes are doubled inside the quoted literal, so a region typed as
            ' Ab"c becomes "Ab""c".
            strSql = strSql & """" & Trim$(frmWines.cboCountry_1.Text).Replace("""", """""") & """"
            strSql = strSql & " AND Trim(WineRegion) ="
            strSql = strSql & """" & Trim$(frmWines.cboRegion_1.Text).Replace("""", """""") & """"

            With rsRegion
                ' No connection argument is passed, so the recordset reuses the connection it was
                ' given in Load.
                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()

                LoadRegionData = True

                Text0.Text = .Fields("Description").Value & ""
                ' The description written by frmWineRegion for the screen language replaces it.
                Dim cmdDescription As New ADODB.Command
                cmdDescription.ActiveConnection = m_ConWine
                cmdDescription.CommandText = "SELECT * FROM WineRegionDescription WHERE LineCounter = ? AND Descriptionlanguage = ?"
                cmdDescription.Parameters.Append(cmdDescription.CreateParameter("LineCounter", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CLng(.Fields("LineCounter").Value)))
                cmdDescription.Parameters.Append(cmdDescription.CreateParameter("Descriptionlanguage", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, m_FileExt))
                Dim rsDescription As New Recordset
                rsDescription.Open(cmdDescription, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                ' When no translated row exists, Text0 keeps the WineRegion description.
                If Not rsDescription.EOF Then Text0.Text = rsDescription.Fields("Description").Value & ""
                rsDescription.Close()

                If Not IsDBNull(.Fields("RegionMap").Value) Then
                    ' Bytes that do not decode as an image raise an error, and the function then
                    ' returns False.
                    Dim inByte() As Byte = .Fields("RegionMap").Value
                    Dim curPicture As New Bitmap(Image.FromStream(New System.IO.MemoryStream(inByte)))
                    Image0.Image = curPicture
                    StretchSourcePictureFromPicture(curPicture, Image0)
                Else
                    Image0.Image = Nothing
                End If

            End With

        Catch
            LoadRegionData = False
            Err.Clear()
        End Try

    End Function
 ''' <summary>
 ''' Follows the same pattern as LoadRegionData for the winery named in frmWines.Text4, using On
 ''' Error GoTo instead. BoolrsNotvalid is set together with the return value: False on success and
 ''' True on failure.
 ''' </summary>
 Private Function LoadWineyard() As Boolean

        On Error GoTo Errhandle

        If rsWineyard.State Then rsWineyard.Close()

        Dim strSql As String = "SELECT * FROM Wineyards WHERE Trim(WineRegion) ="
        strSql &= """" & Trim$(frmWines.cboRegion_1.Text).Replace("""", """""") & """"
        strSql &= " AND Trim(WineryName) ="
        strSql &= """" & Trim$(frmWines.Text4.Text).Replace("""", """""") & """"

        With rsWineyard
            .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            .MoveFirst()
            LoadWineyard = True
            BoolrsNotvalid = False
            Text1.Text = .Fields("WineryDescription").Value & ""
            If Not IsDBNull(.Fields("WineryMap").Value) Then
                Dim inByte() As Byte = .Fields("WineryMap").Value
                Dim curPicture As New Bitmap(Image.FromStream(New System.IO.MemoryStream(inByte)))
                Image1.Image = curPicture
                StretchSourcePictureFromPicture(curPicture, Image1)
            Else
                Image1.Image = Nothing
            End If
        End With
        ' Keeps the success path from running into Errhandle.
        Exit Function
Errhandle:
        LoadWineyard = False
        BoolrsNotvalid = True
        Err.Clear()
    End Function

    Sub PrintWineyard()
      
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus. Each time, the caption is rebuilt from the
    ''' language row and both recordsets are requeried.
    ''' </summary>
    Private Sub frmWineyardShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        ' Under On Error Resume Next a failing line is skipped. Neither load's result is checked
        ' here.
        Me.Text = rsLanguage.Fields("Form").Value & ": " & Trim(frmWines.Text4.Text)
        Label1.Text = frmWines.Label8.Text & " " & Trim(frmWines.cboRegion_1.Text)
        Label2.Text = frmWines.Label11.Text & " " & Trim(frmWines.Text4.Text)
        LoadRegionData()
        LoadWineyard()
    End Sub


    Private Sub frmWineyardShow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' A recordset that is already closed, or was never opened because Load failed, does not
        ' stop the others from being closed.
        rsRegion.Close()
        rsWineyard.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmWineyardShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any failure while opening shows the message and closes the form before it is used.
        Try
            rsRegion = New Recordset
            rsRegion.Open("WineRegion", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsWineyard = New Recordset
            rsWineyard.Open("Wineyards", m_ConWine, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsLanguage = New Recordset
            rsLanguage.Open("frmWineyardShow", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            Call ReadText()
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try

    End Sub
End Class
