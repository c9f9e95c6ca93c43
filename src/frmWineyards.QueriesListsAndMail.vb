' Handles the form's data work: it fills lookup lists from recordsets, narrows the winery, region,
' picture and wine recordsets by the current selection, puts localized captions on the controls
' and builds an email body from the form. Names go into a visible list while numeric keys go into
' a companion list in the same order, so index i in one matches index i in the other. Later
' queries read those key lists, so the order SelectCountry, then SelectRegion, then SelectPictures
' or SelectWines matters. The Select functions catch every error and return False; the Subs ignore
' errors with On Error Resume Next.
#Region "Imports"

Imports System.Drawing.Printing
Imports System.Math

Imports System.Runtime.InteropServices
Imports System.Management

#End Region
Partial Public Class frmWineyards
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens rsWineyards with the wineries whose WineRegionID equals the key selected in
    ''' lstRegion, sorted by WineryName. For key 7 the SQL ends in CLng(WineRegionID) ="7" ORDER BY
    ''' WineryName. MoveFirst is inside the Try, so if it raises on an empty result the caller gets
    ''' False.
    ''' </summary>
    Private Function SelectRegion() As Boolean
        Try
            ' A nonzero State means the recordset is open, so it is closed before being reopened
            ' with new SQL.
            If rsWineyards.State Then rsWineyards.Close()
            strSql = "SELECT * FROM Wineyards WHERE CLng(WineRegionID) ="
            strSql = strSql & """" & CLng(lstRegion.SelectedItem) & """"
            strSql = strSql & " ORDER BY WineryName"
            rsWineyards.Open(strSql, , 3, 2)
            rsWineyards.MoveFirst()
            SelectRegion = True
        Catch
            Err.Clear()
            SelectRegion = False
        End Try
    End Function
    ''' <summary>
    ''' Narrows rsWineRegion to the single row whose LineCounter matches the trimmed cboRegion1_1
    ''' selection. This replaces the per-country recordset that SelectCountry opened, so LoadRegion
    ''' would then list only this one region.
    ''' </summary>
    Private Function SelectSingleRegion() As Boolean
        Try
            If rsWineRegion.State Then rsWineRegion.Close()
            strSql = "SELECT * FROM WineRegion WHERE CLng(LineCounter) ="
            strSql = strSql & """" & Trim(cboRegion1_1.SelectedItem) & """"

            rsWineRegion.Open(strSql, , 3, 2)
            rsWineRegion.MoveFirst()
            SelectSingleRegion = True
        Catch
            Err.Clear()
            SelectSingleRegion = False
        End Try
    End Function
    ''' <summary>
    ''' Fills List2 with picture names and List2_1 with their keys from whatever rsWineyardPictures
    ''' holds, so SelectPictures must run first. An empty recordset skips the loop and still returns
    ''' True with both lists cleared.
    ''' </summary>
    Private Function LoadList2() As Boolean
        Try
            List2.Items.Clear()
            List2_1.Items.Clear()

            With rsWineyardPictures
                If Not .BOF And Not .EOF Then
                    .MoveFirst()
                    Do While Not .EOF
                        List2.Items.Add(.Fields("PictureName").Value)
                        List2_1.Items.Add(CLng(.Fields("PictureCounter").Value))
                        .MoveNext()
                    Loop
                End If
            End With
            LoadList2 = True
        Catch
            Err.Clear()
            LoadList2 = False
        End Try
    End Function
    ''' <summary>
    ''' Fills both region combos with names only, with no key list, from the current rsWineRegion.
    ''' On an empty recordset the MoveFirst error is ignored and the loop does not run, because EOF
    ''' is already true.
    ''' </summary>
    Private Sub LoadRegion()
        On Error Resume Next
        cboRegion.Items.Clear()
        cboRegion1.Items.Clear()
        With rsWineRegion
            .MoveFirst()
            Do While Not .EOF
                cboRegion.Items.Add(.Fields("WineRegion").Value)
                cboRegion1.Items.Add(.Fields("WineRegion").Value)
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Looks for the rsLanguage row whose Language equals m_FileExt and copies its captions onto
    ''' the form, labels, frames and tabs. Appending "" makes each field value a String before it is
    ''' assigned.
    ''' </summary>
    Private Sub ReadText()
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While .EOF = False
                If .Fields("Language").Value = m_FileExt Then

                    Me.Text = CStr(.Fields("Form").Value)
                    Label1.Text = .Fields("Label1").Value & ""
                    Label2.Text = .Fields("Label2").Value & ""
                    Label3.Text = .Fields("Label3").Value & ""
                    Label4.Text = .Fields("Label4").Value & ""
                    Label5.Text = .Fields("Label5").Value & ""
                    Label6.Text = .Fields("Label6").Value & ""
                    Label7.Text = .Fields("Label7").Value & ""
                    Label8.Text = .Fields("Label8").Value & ""
                    Label9.Text = .Fields("Label9").Value & ""
                    Label10.Text = .Fields("Label10").Value & ""
                    Label11.Text = .Fields("Label11").Value & ""
                    Label12.Text = .Fields("Label12").Value & ""
                    Label13.Text = .Fields("Label13").Value & ""
                    Label14.Text = .Fields("Label14").Value & ""
                    Label15.Text = .Fields("Label15").Value & ""
                    Label16.Text = .Fields("Label16").Value & ""
                    Label17.Text = .Fields("Label17").Value & ""
                    Label18.Text = .Fields("Label18").Value & ""
                    Label19.Text = .Fields("Label19").Value & ""
                    Label20.Text = .Fields("Label20").Value & ""
                    Label21.Text = .Fields("Label21").Value & ""
                    Label22.Text = .Fields("Label22").Value & ""
                    Label23.Text = .Fields("Label23").Value & ""
                    Label24.Text = .Fields("Label24").Value & ""
                    Label25.Text = .Fields("Label25").Value & ""
                    Label26.Text = .Fields("Label26").Value & ""
                    Label27.Text = .Fields("Label27").Value & ""
                    Label28.Text = .Fields("Label28").Value & ""
                    Label29.Text = .Fields("Label29").Value & ""
                    Label30.Text = .Fields("Label30").Value & ""
                    Label31.Text = .Fields("Label31").Value & ""
                    Label32.Text = .Fields("Label32").Value & ""
                    Label33.Text = .Fields("Label33").Value & ""
                    Label34.Text = .Fields("Label34").Value & ""

                    Frame2.Text = .Fields("Frame2").Value & ""
                    Frame3.Text = .Fields("Frame3").Value & ""
                    Frame4.Text = .Fields("Frame4").Value & ""

                    ' Tab pages 1 to 5 take their captions from fields Tab10 to Tab14.
                    TabPage1.Text = .Fields("Tab10").Value & ""
                    TabPage2.Text = .Fields("Tab11").Value & ""
                    TabPage3.Text = .Fields("Tab12").Value & ""
                    TabPage4.Text = .Fields("Tab13").Value & ""
                    TabPage5.Text = .Fields("Tab14").Value & ""

                    ' Only the matching row is updated, and Exit Sub stops the scan there, so the
                    ' call below runs only when no row matches.
                    .Update()
                    Exit Sub
                End If
                .MoveNext()
            Loop
        End With
        ' Reached only when the scan ends without a row for the current language.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub
    ''' <summary>
    ''' Fills List1 with winery names and List1_1 with their keys from rsWineyards. Rows with an
    ''' empty WineryName are skipped in both lists together, so the two lists stay aligned.
    ''' </summary>
    Public Sub LoadList1()
        On Error Resume Next
        List1.Items.Clear()
        List1_1.Items.Clear()

        With rsWineyards
            If Not .BOF And Not .EOF Then
                .MoveFirst()
                Do While Not .EOF
                    If .Fields("WineryName").Value <> "" Then
                        List1.Items.Add(.Fields("WineryName").Value)
                        List1_1.Items.Add(CLng(.Fields("WineryCounter").Value))
                    End If

                    .MoveNext()
                Loop
            End If
        End With
    End Sub
    ''' <summary>
    ''' Adds every country to both country combos. A currency is added to the three currency combos
    ''' only when it is neither empty nor "N/A", so the currency combos can hold fewer items than
    ''' the country combos and their indexes do not match.
    ''' </summary>
    Private Sub LoadCountry()
        On Error Resume Next
        cboCountry.Items.Clear()
        cboCountry1.Items.Clear()
        cboCurrency0.Items.Clear()
        cboCurrency1.Items.Clear()
        cboCurrency2.Items.Clear()
        With rsCountry
            .MoveFirst()
            Do While Not .EOF
                cboCountry.Items.Add(.Fields("Country").Value)
                cboCountry1.Items.Add(.Fields("Country").Value)
                If Not .Fields("Currency").Value = "" And .Fields("Currency").Value <> "N/A" Then
                    cboCurrency0.Items.Add(.Fields("Currency").Value)
                    cboCurrency1.Items.Add(.Fields("Currency").Value)
                    cboCurrency2.Items.Add(.Fields("Currency").Value)
                End If
                .MoveNext()
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Loads the pictures for the winery at the current row of rsWineyards, so rsWineyards must sit
    ''' on a valid row. At EOF, reading WineryCounter raises and the function returns False.
    ''' </summary>
    Private Function SelectPictures() As Boolean
        Try
            If rsWineyardPictures.State Then rsWineyardPictures.Close()
            strSql = "SELECT * FROM WineyardPictures WHERE CLng(WineryCounter) ="
            strSql = strSql & """" & CLng(rsWineyards.Fields("WineryCounter").Value) & """"

            rsWineyardPictures.Open(strSql, , 3, 2)
            rsWineyardPictures.MoveFirst()
            SelectPictures = True
        Catch
            Err.Clear()
            SelectPictures = False
        End Try
    End Function
    ''' <summary>
    ''' Reuses rsWineyardPictures for the single picture whose key is selected in List2_1. After
    ''' this, LoadList2 would show only that picture, so the lists should be filled before this
    ''' call.
    ''' </summary>
    Private Function SelectPictureRecord() As Boolean
        Try
            If rsWineyardPictures.State Then rsWineyardPictures.Close()
            strSql = "SELECT * FROM WineyardPictures WHERE CLng(PictureCounter) ="
            strSql = strSql & """" & CLng(List2_1.SelectedItem) & """"

            rsWineyardPictures.Open(strSql, , 3, 2)
            rsWineyardPictures.MoveFirst()
            SelectPictureRecord = True
        Catch
            Err.Clear()
            SelectPictureRecord = False
        End Try
    End Function

    ''' <summary>
    ''' All four region lists are cleared before the Try, so they stay empty when the query fails.
    ''' </summary>
    Private Function SelectCountry() As Boolean
        cboRegion.Items.Clear()
        lstRegion.Items.Clear()
        cboRegion1.Items.Clear()
        cboRegion1_1.Items.Clear()

        Try
            If Not rsWineRegion.State = 0 Then rsWineRegion.Close()
            strSql = "SELECT * FROM WineRegion WHERE WineCountry ="
            ' Embedded double quotes in the country name are doubled so the name stays one string
            ' literal: Chile gives WHERE WineCountry ="Chile" ORDER BY WineRegion.
            strSql = strSql & """" & Replace(cboCountry.Text, """", """""") & """"
            strSql = strSql & " ORDER BY WineRegion"
            rsWineRegion.Open(strSql, , 3, 2)
            rsWineRegion.MoveFirst()

            cboRegion.Items.Clear()
            lstRegion.Items.Clear()

            ' Each region adds its trimmed name and its LineCounter key in the same pass.
            ' cboRegion/lstRegion and cboRegion1/cboRegion1_1 therefore stay index-aligned, which
            ' SelectRegion and SelectSingleRegion rely on.
            With rsWineRegion
                .MoveFirst()
                Do While Not .EOF
                    cboRegion.Items.Add(Trim(CStr(.Fields("WineRegion").Value)))
                    lstRegion.Items.Add(CLng(.Fields("LineCounter").Value))

                    cboRegion1.Items.Add(Trim(CStr(.Fields("WineRegion").Value)))
                    cboRegion1_1.Items.Add(CLng(.Fields("LineCounter").Value))

                    .MoveNext()
                Loop
            End With
            SelectCountry = True
        Catch
            Err.Clear()
            SelectCountry = False
        End Try
    End Function
    ''' <summary>
    ''' Needs both a region key in lstRegion and a winery name in List1. Names are trimmed on both
    ''' sides of the comparison, so region 3 and winery Casa give ... ="3" AND Trim(WineryName)
    ''' ="Casa" ORDER BY WineName.
    ''' </summary>
    Private Function SelectWines() As Boolean
        Try
            If rsWines.State Then rsWines.Close()
            strSql = "SELECT * FROM Wine WHERE CLng(WineRegionID) ="
            strSql = strSql & """" & CLng(lstRegion.SelectedItem) & """"
            strSql = strSql & " AND Trim(WineryName) ="
            strSql = strSql & """" & Replace(Trim(CStr(List1.SelectedItem)), """", """""") & """"
            strSql = strSql & " ORDER BY WineName"

            rsWines.Open(strSql, , 3, 2)
            rsWines.MoveFirst()
            SelectWines = True
        Catch
            Err.Clear()
            SelectWines = False
        End Try
    End Function
    ''' <summary>
    ''' Reopens rsWineyards with every winery in all regions, ordered by country and then name. This
    ''' drops any region filter that SelectRegion applied.
    ''' </summary>
    Public Sub SortWineyards()
        On Error Resume Next
        If rsWineyards.State Then
            rsWineyards.Close()
        End If
        Dim strSortSql As String = "SELECT * FROM Wineyards " & _
        " ORDER BY WineryCountry, WineryName"
        rsWineyards.Open(strSortSql, , 3, 2)
        rsWineyards.MoveFirst()
    End Sub
    Public Sub PastePicture()
    End Sub
    ''' <summary>
    ''' Builds a plain-text body that pairs each label caption with its field value. Because
    ''' ReadText sets the captions, the text comes out in the current language. Each check box
    ''' becomes "X" or blank, and each of the three price lines adds its own currency combo.
    ''' </summary>
    Private Sub SendMail()
        On Error Resume Next

        Dim strBody, strCheck As String

        strBody = Me.Text & ": " & txtYard0.Text & vbCrLf & vbCrLf
        strBody = strBody & Label1.Text & "  " & cboCountry.Text
        strBody = strBody & vbCrLf & Label2.Text & "  " & cboRegion.Text
        strBody = strBody & vbCrLf & Label6.Text & "  " & txtYard0.Text
        strBody = strBody & vbCrLf & Label7.Text & "  " & txtYard1.Text
        strBody = strBody & vbCrLf
        strBody = strBody & vbCrLf & Label8.Text & " " & txtYard2.Text
        strBody = strBody & vbCrLf
        strBody = strBody & vbCrLf & Label9.Text & "  " & txtYard3.Text
        strBody = strBody & vbCrLf & Label10.Text & " " & txtYard4.Text
        strBody = strBody & vbCrLf & Label11.Text & " " & txtYard5.Text
        strBody = strBody & vbCrLf & Label12.Text & " " & txtYard6.Text
        strBody = strBody & vbCrLf & Label13.Text & " " & txtYard7.Text
        strBody = strBody & vbCrLf & vbCrLf & Frame2.Text
        strBody = strBody & vbCrLf & Label4.Text

        If Check1.Checked Then
            strCheck = "X"
        Else
            strCheck = ""
        End If
        strBody = strBody & vbCrLf & Label14.Text & " " & strCheck
        strBody = strBody & vbCrLf & Label15.Text & " " & txtYard8.Text & " " & cboCurrency0.Text
        strBody = strBody & vbCrLf & Label16.Text & " " & txtYard9.Text
        strBody = strBody & vbCrLf & Label17.Text & " " & txtYard10.Text
        strBody = strBody & vbCrLf & Label18.Text & " " & txtYard11.Text
        strBody = strBody & vbCrLf & vbCrLf & Frame2.Text

        If Check2.Checked Then
            strCheck = "X"
        Else
            strCheck = ""
        End If
        strBody = strBody & vbCrLf & Label23.Text & " " & strCheck
        strBody = strBody & vbCrLf & Label22.Text & " " & txtYard12.Text & " " & cboCurrency1.Text
        strBody = strBody & vbCrLf & Label21.Text & " " & txtYard13.Text
        strBody = strBody & vbCrLf & Label20.Text & " " & txtYard14.Text
        strBody = strBody & vbCrLf & Label19.Text & " " & txtYard15.Text
        strBody = strBody & vbCrLf & vbCrLf & Frame3.Text

        If Check3.Checked Then
            strCheck = "X"
        Else
            strCheck = ""
        End If
        strBody = strBody & vbCrLf & Label28.Text & " " & strCheck
        strBody = strBody & vbCrLf & Label27.Text & " " & txtYard16.Text & " " & cboCurrency2.Text
        ' Two caption and value pairs share this one line of the body.
        strBody = strBody & vbCrLf & Label26.Text & " " & txtYard17.Text & " " & Label29.Text & " " & txtYard18.Text
        strBody = strBody & vbCrLf & Label25.Text & " " & txtYard19.Text
        strBody = strBody & vbCrLf & Label24.Text & " " & txtYard20.Text
        ' The finished body and the subject, taken from txtYard0, go to frmEmail, which is then
        ' shown.
        With frmEmail
            .txtBody.Text = strBody
            .txtSubject.Text = txtYard0.Text
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus. The boolFirst guard makes the country load
    ''' and the first selection happen only once. If cboCountry were empty, setting SelectedIndex
    ''' would raise, but execution resumes and the flag is still cleared.
    ''' </summary>
    Private Sub frmWineyards_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        If Not boolFirst Then Exit Sub
        LoadCountry()
        cboCountry.SelectedIndex = 0
        boolFirst = False
    End Sub


    ''' <summary>
    ''' UpdateWinery and SavePictureRecord run before any recordset is closed. Under Resume Next, a
    ''' recordset that is already closed does not stop the others from closing.
    ''' </summary>
    Private Sub frmWineyards_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        UpdateWinery()
        SavePictureRecord()

        rsWines.Close()
        rsWineyards.Close()
        rsWineyardPictures.Close()
        rsWineRegion.Close()
        rsLanguage.Close()
        rsMyRec.Close()
    End Sub

End Class
