' Lets the user pick a date on a calendar and add the recipe open in frmRecipe to that date's
' menu. Load opens the Menus table and this form's language table, applies or seeds the captions,
' and reads the calendar's first selection. Clicking Add finds or creates the date's MenuHead row
' with MenuOfDate, then appends one Menus row that points to it, and the form closes. Closing the
' form releases both recordsets that Load opened.
Imports ADODB

Public Class frmAddToMenu

    ''' <summary>
    ''' The calendar's date: set in Load and whenever the calendar selection changes.
    ''' </summary>
    Dim dateSelected As Date
    ''' <summary>
    ''' The Menus table, opened in Load. btnAdd appends rows to it, and FormClosed closes it.
    ''' </summary>
    Dim rsMenus As Recordset
    ''' <summary>
    ''' The table named after this form in the language database. It holds one row of captions per
    ''' language.
    ''' </summary>
    Dim rsLanguage As Recordset

    'read text for a specific language
    Private Sub ReadText()
        ' A missing column or a failed write skips only that statement.
        On Error Resume Next
        With rsLanguage
            .MoveFirst()
            Do While Not .EOF
                If .Fields("Language").Value = m_FileExt Then
                    If .Fields("Form").Value = "" Then
                        .Fields("Form").Value = Me.Text
                    Else
                        Me.Text = .Fields("Form").Value
                    End If
                    If .Fields("Label1(0)").Value = "" Then
                        .Fields("Label1(0)").Value = Label1.Text
                    Else
                        Label1.Text = .Fields("Label1(0)").Value
                    End If
                    If .Fields("Label1(1)").Value = "" Then
                        .Fields("Label1(1)").Value = Label2.Text
                    Else
                        Label2.Text = .Fields("Label1(1)").Value
                    End If
                    If .Fields("Label1(2)").Value = "" Then
                        .Fields("Label1(2)").Value = Label3.Text
                    Else
                        Label3.Text = .Fields("Label1(2)").Value
                    End If
                    If .Fields("Label1(3)").Value = "" Then
                        .Fields("Label1(3)").Value = Label4.Text
                    Else
                        Label4.Text = .Fields("Label1(3)").Value
                    End If
                    If .Fields("Label1(4)").Value = "" Then
                        .Fields("Label1(4)").Value = Label5.Text
                    Else
                        Label5.Text = .Fields("Label1(4)").Value
                    End If
                    If .Fields("Frame1").Value = "" Then
                        .Fields("Frame1").Value = Frame1.Text
                    Else
                        Frame1.Text = .Fields("Frame1").Value
                    End If
                    If .Fields("btnAdd").Value = "" Then
                        .Fields("btnAdd").Value = btnAdd.Text
                    Else
                        btnAdd.Text = .Fields("btnAdd").Value
                    End If
                    ' Saves any captions seeded above.
                    .Update()
                    ' Only the first matching row is used.
                    Exit Do

                End If
                .MoveNext()
            Loop
        End With
    End Sub

    'write a recipe to the selected menu date
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A failing statement, such as CLng on a non-numeric counter, is skipped, and the form
        ' still closes.
        On Error Resume Next
        ' The menu (MenuHead) of the selected date, which frmCreateMenu shows the recipe in.
        Dim lngMenu As Long = MenuOfDate()
        With rsMenus
            ' The check boxes are tested in order, so the first checked one wins. For example,
            ' with Check2 and Check3 both checked, MenuType is 1. With none checked, MenuType is
            ' 3.
            If Check1.CheckState = CheckState.Checked Then
                .AddNew()
                .Fields("MenuCounter").Value = lngMenu
                ' Stored as text with a two-digit day and month and a four-digit year, separated
                ' by dots. For example, the 5th of March becomes 05.03 followed by the year.
                .Fields("MenuDate").Value = Format(dateSelected, "dd.MM.yyyy")
                .Fields("MenuType").Value = 0
                .Fields("MenuRecipeCounter").Value = CLng(frmRecipe.txtCounter.Text)
                .Fields("MenuRecipe").Value = Trim(frmRecipe.txtName.Text)
                .Update()
            ElseIf Check2.CheckState = CheckState.Checked Then
                .AddNew()
                .Fields("MenuCounter").Value = lngMenu
                .Fields("MenuType").Value = 1
                .Fields("MenuDate").Value = Format(dateSelected, "dd.MM.yyyy")
                .Fields("MenuRecipeCounter").Value = CLng(frmRecipe.txtCounter.Text)
                .Fields("MenuRecipe").Value = frmRecipe.txtName.Text
                .Update()
            ElseIf Check3.CheckState = CheckState.Checked Then
                .AddNew()
                .Fields("MenuCounter").Value = lngMenu
                .Fields("MenuType").Value = 2
                .Fields("MenuDate").Value = Format(dateSelected, "dd.MM.yyyy")
                .Fields("MenuRecipeCounter").Value = CLng(frmRecipe.txtCounter.Text)
                .Fields("MenuRecipe").Value = frmRecipe.txtName.Text
                .Update()
            Else
                .AddNew()
                .Fields("MenuCounter").Value = lngMenu
                .Fields("MenuType").Value = 3
                .Fields("MenuDate").Value = Format(dateSelected, "dd.MM.yyyy")
                .Fields("MenuRecipeCounter").Value = CLng(frmRecipe.txtCounter.Text)
                .Fields("MenuRecipe").Value = frmRecipe.txtName.Text
                .Update()
            End If
        End With

        Me.Close()
    End Sub

    'the menu of the selected date; a new menu when that date has none
    Private Function MenuOfDate() As Long
        Dim rsMenuHead As New Recordset
        rsMenuHead.Open("MenuHead", m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
        With rsMenuHead
            Do While Not .EOF
                ' Both sides are reduced to their date part, so a stored value with a time of day
                ' still matches the same calendar day.
                If CDate(.Fields("MenuDate").Value).Date = dateSelected.Date Then Return CLng(.Fields("MenuCounter").Value)
                .MoveNext()
            Loop
            ' Only MenuDate is set. MenuCounter is not written here, so the value read back comes
            ' from the database after Update.
            .AddNew()
            .Fields("MenuDate").Value = dateSelected.Date
            .Update()
            ' Moves to the last row so that MenuCounter is read from it.
            .MoveLast()
            Return CLng(.Fields("MenuCounter").Value)
        End With
    End Function

    Private Sub frmAddToMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Load may have failed before both recordsets were opened. This keeps that Close from
        ' raising an error.
        On Error Resume Next
        rsMenus.Close()
        rsLanguage.Close()
    End Sub

    Private Sub frmAddToMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rsMenus = New Recordset
            rsMenus.Open("Menus", m_ConRecipe, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)

            rsLanguage = New Recordset
            rsLanguage.Open("frmAddToMenu", m_ConLanguage, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockPessimistic)
            ' Must follow the opening of rsLanguage, because ReadText scans it.
            Call ReadText()
            ' Sets dateSelected so that Add works even if the user never changes the calendar.
            dateSelected = MonthCalendar1.SelectionStart
        Catch ex As Exception
            ' On any failure during opening, the message is shown and the form closes without
            ' being used.
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
            Err.Clear()
            Me.Close()
        End Try
    End Sub

    'the date selected on the calendar
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' SelectionStart is the first day of a range the user drags across the calendar.
        dateSelected = MonthCalendar1.SelectionStart
    End Sub
End Class
