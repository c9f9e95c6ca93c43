' The form fills its combo boxes and hidden companion lists from shared ADO recordsets, and
' rebuilds rsInternetLinks with filtered SQL. Each load routine moves a recordset to its first
' record and walks it to EOF. Display text goes into one list and the matching key goes into
' another at the same index, so a position picked in a text list finds its key. m_FileExt picks
' between the English and the own-language text columns. The Select functions close
' rsInternetLinks, build the shared strSql, reopen the recordset and return True, or False after
' clearing the error; LoadList1 lists whatever rsInternetLinks holds at the time it runs.
Imports ADOX
Imports ADODB
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Security
Imports Microsoft.Office.Interop.Word

Partial Public Class frmInternetLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills three pairs of lists from rsInternetGroup: cboGroup_0/listGroup0,
    ''' cboGroup_1/ListGroup1 and lstGroup/lstGroup_1. Each pair gets the group text and its
    ''' GroupNumber at the same index, so listGroup0 can supply the number that the Select functions
    ''' read.
    ''' </summary>
    Private Sub LoadGroup()

        On Error Resume Next

        cboGroup_0.Items.Clear()
        listGroup0.Items.Clear()

        cboGroup_1.Items.Clear()
        ListGroup1.Items.Clear()

        lstGroup.Items.Clear()
        lstGroup_1.Items.Clear()

        With rsInternetGroup

            ' rsInternetGroup is a shared recordset whose cursor may have been left anywhere, so
            ' the walk starts from the first record.
            .MoveFirst()
            Do While Not .EOF

                ' Only the exact value "English" selects GroupTextEnglish; any other m_FileExt
                ' value, including an empty one, uses GroupTextYourLanguage.
                If m_FileExt = "English" Then

                    cboGroup_0.Items.Add(.Fields("GroupTextEnglish").Value)
                    listGroup0.Items.Add(CLng(.Fields("GroupNumber").Value))
                    cboGroup_1.Items.Add(.Fields("GroupTextEnglish").Value)
                    ListGroup1.Items.Add(CLng(.Fields("GroupNumber").Value))
                    lstGroup.Items.Add(.Fields("GroupTextEnglish").Value)
                    lstGroup_1.Items.Add(CLng(.Fields("GroupNumber").Value))

                Else

                    cboGroup_0.Items.Add(.Fields("GroupTextYourLanguage").Value)
                    listGroup0.Items.Add(CLng(.Fields("GroupNumber").Value))
                    cboGroup_1.Items.Add(.Fields("GroupTextYourLanguage").Value)
                    ListGroup1.Items.Add(CLng(.Fields("GroupNumber").Value))
                    lstGroup.Items.Add(.Fields("GroupTextYourLanguage").Value)
                    lstGroup_1.Items.Add(CLng(.Fields("GroupNumber").Value))

                End If
                .MoveNext()

            Loop

        End With

    End Sub
    ''' <summary>
    ''' The first query is sorted by CountryLanguage, so equal languages sit next to each other.
    ''' Comparing each row with the previous one is then enough to add every distinct language once;
    ''' for example A, A, B adds A and B.
    ''' </summary>
    Private Sub LoadLanguage()

        On Error Resume Next

        Dim strLanguage As String

        cboLanguage_0.Items.Clear()
        cboLanguage_1.Items.Clear()

        cboCountry_0.Items.Clear()
        cboCountry_1.Items.Clear()

        ' Starting from a single space means the first non-empty language always differs from
        ' strLanguage and is added.
        strLanguage = " "

        If rsCountry.State <> 0 Then rsCountry.Close()
        strSql = "SELECT * FROM Country ORDER BY CountryLanguage"

        With rsCountry

            .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            .MoveFirst()

            Do While .EOF = False

                ' Rows with an empty CountryLanguage are left out of both language combos.
                If Not .Fields("CountryLanguage").Value = "" Then

                    If strLanguage <> .Fields("CountryLanguage").Value Then

                        cboLanguage_0.Items.Add(.Fields("CountryLanguage").Value)
                        cboLanguage_1.Items.Add(.Fields("CountryLanguage").Value)
                        strLanguage = .Fields("CountryLanguage").Value

                    End If
                End If

                .MoveNext()

            Loop

            ' The same recordset is reopened sorted by Country, and every row is added with no
            ' duplicate check.
            If rsCountry.State <> 0 Then rsCountry.Close()
            strSql = "SELECT * FROM Country ORDER BY Country"

            .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            .MoveFirst()

            Do While .EOF = False

                cboCountry_0.Items.Add(.Fields("Country").Value)
                cboCountry_1.Items.Add(.Fields("Country").Value)

                .MoveNext()

            Loop

        End With

    End Sub
    ''' <summary>
    ''' Returns True once both type combos and their TypeID lists are filled. Any error in the walk
    ''' shows its description in a message box and returns False, which may leave the lists partly
    ''' filled. List1 and List1_1 are only cleared here; LoadList1 fills them.
    ''' </summary>
    Private Function LoadType() As Boolean

        cboType_0.Items.Clear()
        cboType_1.Items.Clear()
        List1.Items.Clear()
        List1_1.Items.Clear()
        lstType0.Items.Clear()
        lstType1.Items.Clear()

        Try
            With rsInternetType
                .MoveFirst()

                While Not .EOF
                    If m_FileExt = "English" Then
                        ' Appending "" turns a Null text field into an empty string, so a combo
                        ' entry is still added and stays level with its TypeID entry.
                        cboType_0.Items.Add(.Fields("TypeTextEnglish").Value & "")
                        lstType0.Items.Add(.Fields("TypeID").Value)
                        cboType_1.Items.Add(.Fields("TypeTextEnglish").Value & "")
                        lstType1.Items.Add(.Fields("TypeID").Value)
                    Else
                        cboType_0.Items.Add(.Fields("TypeTextYourLanguage").Value & "")
                        lstType0.Items.Add(.Fields("TypeID").Value)
                        cboType_1.Items.Add(.Fields("TypeTextYourLanguage").Value & "")
                        lstType1.Items.Add(.Fields("TypeID").Value)
                    End If
                    .MoveNext()
                End While
            End With
            Return True
        Catch
            MsgBox(Err().Description)
            Err.Clear()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Looks for the rsLanguage row whose Language equals m_FileExt and copies its fields into the
    ''' form caption, labels, frames, options, check boxes, tabs and buttons. Under On Error Resume
    ''' Next, a field that fails to read skips only that assignment, and the control keeps its
    ''' current text.
    ''' </summary>
    Private Sub ReadText()

        On Error Resume Next

        With rsLanguage

            .MoveFirst()

            While Not .EOF

                If .Fields("Language").Value = m_FileExt Then

                    Me.Text = .Fields("Form").Value
                    Label1.Text = .Fields("label1").Value
                    Label2.Text = .Fields("label2").Value
                    Label3.Text = .Fields("label3").Value
                    Label4.Text = .Fields("label4").Value
                    Label5.Text = .Fields("label5").Value
                    Label6.Text = .Fields("label6").Value
                    Label7.Text = .Fields("label7").Value
                    Label8.Text = .Fields("label8").Value
                    Label9.Text = .Fields("label9").Value
                    Label10.Text = .Fields("label10").Value
                    Label11.Text = .Fields("label11").Value
                    Label12.Text = .Fields("label12").Value
                    Label13.Text = .Fields("label13").Value
                    Label14.Text = .Fields("label14").Value
                    Label15.Text = .Fields("label15").Value
                    Label16.Text = .Fields("label16").Value
                    Label17.Text = .Fields("label17").Value
                    Label18.Text = .Fields("label18").Value
                    Label19.Text = .Fields("label19").Value
                    Label20.Text = .Fields("label20").Value
                    Label21.Text = .Fields("label21").Value

                    Frame2.Text = .Fields("Frame2").Value
                    Frame4.Text = .Fields("Frame4").Value
                    Frame5.Text = .Fields("Frame5").Value
                    Frame6.Text = .Fields("Frame6").Value
                    Frame7.Text = .Fields("Frame7").Value
                    radPrintShown.Text = .Fields("radPrintShown").Value
                    radPrintAll.Text = .Fields("radPrintAll").Value
                    chckDefault.Text = .Fields("chckDefault").Value
                    chckWord.Text = .Fields("chckWord").Value

                    TabPage1.Text = .Fields("Tab10").Value
                    TabPage2.Text = .Fields("Tab11").Value

                    btnFavourites.Text = .Fields("btnFavourites").Value
                    btnStartPrint.Text = .Fields("btnStartPrint").Value

                    .Update()
                    ' Leaving here on a match keeps the code below from running.
                    Exit Sub
                End If

                .MoveNext()

            End While
        End With

        ' Reached when the walk gets to EOF with no row for m_FileExt; MakeNewRecordset is then
        ' given rsLanguage, "English" and m_FileExt.
        MakeNewRecordset(rsLanguage, "English", m_FileExt)

    End Sub
    ''' <summary>
    ''' Lists every LinkName in the current order of rsInternetLinks, with its LinkID as a Long at
    ''' the same index in List1_1. There is no error handler here, so any recordset error goes to
    ''' the caller.
    ''' </summary>
    Private Sub LoadList1()

        List1.Items.Clear()
        List1_1.Items.Clear()

        With rsInternetLinks

            .MoveFirst()
            Do While Not .EOF

                List1.Items.Add(.Fields("LinkName").Value)
                List1_1.Items.Add(CLng(.Fields("LinkID").Value))
                .MoveNext()

            Loop

        End With

    End Sub

    Private Function SelectCountry() As Boolean

        Try

            ' ADO will not open a recordset that is already open, so each Select function closes
            ' it first.
            If rsInternetLinks.State <> 0 Then rsInternetLinks.Close()
            strSql = "SELECT * FROM InternetLinks WHERE LinkCountry ="
            ' Embedded double quotes are doubled so the value stays one SQL string. For example,
            ' the trimmed text My "Land" becomes "My ""Land""".
            strSql = strSql + Chr(34) & Replace(Trim(cboCountry_0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql + " ORDER BY LinkName"

            With rsInternetLinks

                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()

            End With

            Return True

        Catch

            Err.Clear()
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Restricts the links to the group selected in listGroup0 that are also marked as favourites,
    ''' sorted by name. If listGroup0 has no selection, SelectedItem is Nothing and CLng turns it
    ''' into 0, so the query asks for group 0.
    ''' </summary>
    Private Function SelectFavourites() As Boolean

        Try

            If rsInternetLinks.State <> 0 Then rsInternetLinks.Close()

            strSql = "SELECT * FROM InternetLinks WHERE CLng(LinkGroupID) ="
            ' The number is written inside double quotes; for group 7 the clause reads
            ' CLng(LinkGroupID) ="7".
            strSql = strSql + Chr(34) & CLng(listGroup0.SelectedItem) & Chr(34)

            strSql = strSql + " AND CBool(LinkFavourite) = True"

            strSql = strSql + " ORDER BY LinkName"

            With rsInternetLinks

                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()

            End With

            Return True

        Catch

            Err.Clear()
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Filters by the selected group and by language, and adds a type filter only when cboType_0
    ''' shows text. The type key is taken from lstType0.SelectedItem, not from the combo text.
    ''' </summary>
    Private Function SelectLanguage() As Boolean

        Try

            If Not rsInternetLinks.State = 0 Then rsInternetLinks.Close()
            strSql = "SELECT * FROM InternetLinks WHERE CLng(LinkGroupID) ="
            strSql = strSql + Chr(34) & CLng(listGroup0.SelectedItem) & Chr(34)
            If Not Len(cboType_0.Text) = 0 Then
                strSql = strSql + " AND CLng(LinkTypeID) ="
                strSql = strSql + Chr(34) & CLng(lstType0.SelectedItem) & Chr(34)
            End If
            ' Both sides are trimmed, so spaces stored around LinkLanguage or typed in the combo
            ' do not stop a match.
            strSql = strSql + " AND Trim(LinkLanguage) ="
            strSql = strSql + Chr(34) & Replace(Trim(cboLanguage_0.Text), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            strSql = strSql + " ORDER BY LinkName"


            With rsInternetLinks

                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()

            End With

            Return True

        Catch

            Err.Clear()
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Uses the group filter alone, sorted by LinkName; a failure clears the error and returns
    ''' False.
    ''' </summary>
    Private Function SelectLinksGroup() As Boolean

        Try

            If rsInternetLinks.State <> 0 Then rsInternetLinks.Close()
            strSql = "SELECT * FROM InternetLinks WHERE CLng(LinkGroupID) ="
            ' The group comes from listGroup0, the number list kept parallel to cboGroup_0.
            strSql = strSql + Chr(34) & CLng(listGroup0.SelectedItem) & Chr(34)
            strSql = strSql + " ORDER BY LinkName"

            With rsInternetLinks

                .Open(strSql, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
                .MoveFirst()

            End With

            Return True

        Catch

            Err.Clear()
            Return False

        End Try

    End Function

End Class
