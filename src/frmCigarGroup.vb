''' <summary>
''' Edits the CigarGroup table through a list of group names. Two parallel list boxes hold the names
''' and their RecordNo keys in the same order, and choosing a name loads that single record into the
''' text boxes. Text box edits are written back to whichever row rsCigarGroup currently points at:
''' before a selection changes, when New is clicked, and when the form closes. Form captions come
''' from the language recordset row that matches mRecipe.m_FileExt.
''' </summary>
Public Class frmCigarGroup
  Private strSql As String
  Private rsCigarGroup As ADODB.Recordset
  Private rsLanguage As ADODB.Recordset

  ''' <summary>
  ''' Applies the captions from the first language row whose Language equals mRecipe.m_FileExt. If
  ''' no row matches, it calls MakeNewRecordset with "English" and that extension.
  ''' </summary>
  Private Sub ReadText()
    On Error Resume Next
    
    With rsLanguage
      Call .MoveFirst()
      
      Do While Not .EOF
        If .Fields("Language").Value = mRecipe.m_FileExt Then
          Me.Text = .Fields("Form").Value
          
          Label1.Text = .Fields("Label1").Value   'Group Name
          Label2.Text = .Fields("Label2").Value   'Group Description
          Frame1.Text = .Fields("Frame1").Value   'Cigar Groups
          
          .Update()
          Exit Sub
        End If
        .MoveNext()
      Loop
    End With
    
    Call MakeNewRecordset(rsLanguage, "English", mRecipe.m_FileExt)
  End Sub

  ''' <summary>
  ''' Rebuilds both lists from a name-ordered query, so index i in List1 and List1_1 refers to the
  ''' same record.
  ''' </summary>
  Private Sub LoadList1()
    On Error Resume Next
    List1.Items.Clear()
    List1_1.Items.Clear()
    
    If rsCigarGroup.State Then rsCigarGroup.Close()
    strSql = "SELECT * FROM CigarGroup ORDER BY CigarGroup"
    rsCigarGroup.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
    rsCigarGroup.MoveFirst()
    
    With rsCigarGroup
      If Not .BOF And Not .EOF Then
        Call .MoveFirst()
        
        Do While Not .EOF
          Call List1.Items.Add(.Fields("CigarGroup").Value)
          Call List1_1.Items.Add(CLng(.Fields("RecordNo").Value))
          Call .MoveNext()
        Loop
      End If
    End With
  End Sub

  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Dim Response As Object
    Dim MyTitle, MyMessage
    Dim MyStyle As Object
    On Error Resume Next
    MyStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2

    MyMessage = "Do you really want to delete this Cigar Group ?"
    MyTitle = "DELETE RECORD"

    ' Delete removes the row rsCigarGroup currently points at, which is the record last loaded by
    ' SelectGroup, not one looked up again from intIndex.
    Dim intIndex As Integer = List1.SelectedIndex
    Response = MsgBox(MyMessage, MyStyle, MyTitle)

    If Response = MsgBoxResult.Yes Then
      List1.SelectedIndex = intIndex
      rsCigarGroup.Delete(ADODB.AffectEnum.adAffectCurrent)
      Call LoadList1()
      ' Selecting the first item raises SelectedIndexChanged, which loads that record into the
      ' text boxes.
      List1.SelectedIndex = 0
    End If
  End Sub

	Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
		With frmHelp
      .Label1.Text = "frmCigarGroup"
			frmHelp.Show()
		End With
	End Sub

	Private Sub frmCigarGroup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    On Error Resume Next
		Call LoadList1()
		List1.SelectedIndex = 0
  End Sub

	Private Sub frmCigarGroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    On Error Resume Next
    ' Pending text edits are saved before both recordsets are closed.
    Call UpdateGroup()
    rsLanguage.Close()
    rsCigarGroup.Close()
	End Sub

	Private Sub frmCigarGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
 		Try
      rsCigarGroup = New ADODB.Recordset
      rsCigarGroup.Open("CigarGroup", m_ConCigars, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

      rsLanguage = New ADODB.Recordset
      rsLanguage.Open("frmCigarGroup", m_ConLanguage, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

      Call ReadText()
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information)
      Err.Clear()
			Me.Close()
		End Try
  End Sub
  Private Sub UpdateGroup()
    On Error Resume Next
    ' A blank name saves nothing, so an empty TextBox1 never overwrites a group.
    If Len(TextBox1.Text) = 0 Then Exit Sub
    
    With rsCigarGroup
      .Fields("CigarGroup").Value = TextBox1.Text
      .Fields("CigarGroupNote").Value = TextBox2.Text
      .Update()
    End With
  End Sub

  Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
    On Error Resume Next
    ' The save comes first because rsCigarGroup still points at the previously shown record.
    Call UpdateGroup()
    
    TextBox1.Text = ""   'Group Name
    TextBox2.Text = ""   'Group Description
    List1_1.SelectedIndex = List1.SelectedIndex

    If SelectGroup() Then
      With rsCigarGroup
        TextBox1.Text = .Fields("CigarGroup").Value
        TextBox2.Text = .Fields("CigarGroupNote").Value & ""
      End With
    End If
  End Sub

  Private Function SelectGroup() As Boolean
    Try
      If rsCigarGroup.State Then rsCigarGroup.Close()
      ' Matches on the numeric key quoted as text. For example, RecordNo 7 gives WHERE
      ' CLng(RecordNo) ="7". A failed query or an empty result makes MoveFirst throw, so the
      ' function returns False.
      strSql = "SELECT * FROM CigarGroup WHERE CLng(RecordNo) ="
      strSql = strSql & Chr(34) & CStr(CLng(List1_1.SelectedItem)) & Chr(34)
      rsCigarGroup.Open(strSql, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
      rsCigarGroup.MoveFirst()
      SelectGroup = True
    Catch ex As Exception
      Err.Clear()
      SelectGroup = False
    End Try
  End Function

  Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
    Call UpdateGroup()

    TextBox1.Text = ""
    TextBox2.Text = ""

    ' Adds a placeholder "???" row and reads RecordNo from the last row, which List1_1 stores as
    ' the new entry's key.
    If rsCigarGroup.State = 0 Then rsCigarGroup.Open("CigarGroup", , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)

    With rsCigarGroup
      .AddNew()
      .Fields("CigarGroup").Value = "???"
      .Update()
      .MoveLast()
    End With

    ' The new entry is appended without re-sorting, and the recordset stays on the new row, so the
    ' next UpdateGroup writes the typed name into it.
    List1.Items.Add("???")
    List1_1.Items.Add(CLng(rsCigarGroup.Fields("RecordNo").Value))
    TextBox1.Text = "???"
    TextBox1.Focus()
  End Sub

End Class
