''' <summary>
''' Shows recipe statistics in two grids: recipes counted per type in Grid1 and per country in
''' Grid2, each ending with a "Sum:" row. Load opens the language, recipe and type-name recordsets.
''' The first Activated sets the captions for the current language and fills both grids, and
''' FormClosed closes the recordsets. Both grids reuse rsRecipe, which SortRecipe and
''' SortRecipeCountry each close and reopen in their own order, so one grid must be fully read
''' before the next sort. Type names come from rsRecipeTypeLanguage, which SelectType queries again
''' for each type.
''' </summary>
Public Class frmRecipeStatistic

   Dim iType As Long
   Dim strSql As String
   ''' <summary>
   ''' Set only when Load opens all three recordsets and cleared after the first Activated, so
   ''' captions and grids are filled once; if Load fails it stays False and Activated does nothing.
   ''' </summary>
   Dim boolFirst As Boolean
   ''' <summary>
   ''' Takes the index returned by Rows.Add, which the following cell writes use.
   ''' </summary>
   Dim iLineNo As Long
   Dim lType As Long
   Dim lSum As Long
   ''' <summary>
   ''' Type counter of the group LoadGrid1 is counting; lType counts that group's records and lSum
   ''' all records, both leaving out the table's first record until the final rows add 1.
   ''' </summary>
   Dim lngType As Long
   ''' <summary>
   ''' Shared by both grid loaders, and each sort closes it and opens it again in a new order.
   ''' </summary>
   Dim rsRecipe As ADODB.Recordset
   Dim rsRecipeTypeLanguage As ADODB.Recordset
   Dim rsLanguage As ADODB.Recordset

   Private Sub LoadGrid2()
      Dim iCount1 As Long
      Dim iCount2 As Long
      Dim strName As String
      ' When the table is empty, MoveFirst raises inside SortRecipeCountry, which then returns
      ' False, so Grid2 gets no rows at all.
      If (SortRecipeCountry() = True) Then
         iCount2 = 0
         iLineNo = -1
         iCount1 = 0
         strName = ""
         rsRecipe.MoveFirst()
         ' Example: countries X, X, Y. The first X sets strName to X and iCount1 to 0. The second
         ' X raises iCount1 to 1. Y raises it to 2, writes X with 2 and resets it. After the loop,
         ' Y is written with 0 + 1 and the sum row with iCount2, 3.
         Do While Not (rsRecipe.EOF)
            ' A row is written only when the trimmed country changes, so names differing only in
            ' outer spaces share a group. The first record only starts its country.
            If iCount2 = 0 OrElse (Trim((rsRecipe.Fields("RecipeCountry").Value)) <> Trim(strName)) Then
               iCount1 = iCount1 + 1
               iCount2 = iCount2 + 1
               If iCount2 > 1 Then
                  iLineNo = iLineNo + 1
                  iLineNo = Grid2.Rows.Add()
                  Grid2.Rows(iLineNo).Cells(0).Value = strName
                  Grid2.Rows(iLineNo).Cells(1).Value = iCount1
               End If
               strName = Trim((rsRecipe.Fields("RecipeCountry").Value))
               iCount1 = 0
            Else
               iCount1 = iCount1 + 1
               iCount2 = iCount2 + 1
            End If
            rsRecipe.MoveNext()
         Loop
         ' The last country.
         iLineNo = Grid2.Rows.Add()
         Grid2.Rows(iLineNo).Cells(0).Value = strName
         Grid2.Rows(iLineNo).Cells(1).Value = iCount1 + 1
         iLineNo = iLineNo + 1
         iLineNo = Grid2.Rows.Add()
         Grid2.Rows(iLineNo).Cells(0).Value = "Sum:"
         Grid2.Rows(iLineNo).Cells(1).Value = iCount2
         Grid2.Refresh()
      End If
   End Sub

   ''' <summary>
   ''' Queries rsRecipeTypeLanguage again for rows whose TypeCounter equals iType and leaves it on
   ''' the first match, so the caller can read TypeName. It returns False when the query fails or
   ''' finds no row, because MoveFirst then raises. Each call replaces the previous result.
   ''' </summary>
   Private Function SelectType(ByVal iType As Long) As Boolean
      Try
         If (rsRecipeTypeLanguage.State <> ADODB.ObjectStateEnum.adStateClosed) Then
            rsRecipeTypeLanguage.Close()
         End If
         strSql = "SELECT * FROM RecipeTypeLanguage WHERE CLng(TypeCounter) ="
         strSql = strSql & Chr(34) & iType & Chr(34)
         rsRecipeTypeLanguage.Open(strSql, m_ConRecipe, _
                                   ADODB.CursorTypeEnum.adOpenDynamic, _
                                   ADODB.LockTypeEnum.adLockOptimistic)
         rsRecipeTypeLanguage.MoveFirst()
         SelectType = True
      Catch
         Err.Clear()
         SelectType = False
      End Try
   End Function

   ''' <summary>
   ''' Copies the texts of the first row whose Language equals m_FileExt to the form caption, labels
   ''' and column headers, then leaves.
   ''' </summary>
   Private Sub ReadText()
      On Error Resume Next

      With rsLanguage
         .MoveFirst()
         Do While Not .EOF
            If .Fields("Language").Value = m_FileExt Then
               Me.Text = .Fields("Form").Value
               Label1.Text = .Fields("Label1").Value
               Label2.Text = .Fields("Label2").Value
               Column1.HeaderText = .Fields("Grid1Col1").Value
               Column2.HeaderText = .Fields("Grid1Col2").Value
               Column3.HeaderText = .Fields("Grid2Col1").Value
               Column4.HeaderText = .Fields("Grid2Col2").Value
               Exit Sub
            End If
            .MoveNext()
         Loop
      End With

      ' Reached only when no row matched m_FileExt or the scan could not run.
      MakeNewRecordset(rsLanguage, "English", m_FileExt)
   End Sub

   Private Sub LoadGrid1()
      Dim bool As Boolean

      If (SortRecipe() = True) Then
         lType = Nothing
         lSum = Nothing
         lngType = Nothing

         iLineNo = -1
         bool = True

         ' From here on a failing statement is skipped, so a bad field or a missing name leaves
         ' gaps in the grid instead of stopping it.
         On Error Resume Next

         ' Example: types 5, 5, 7. The first 5 sets lngType and sets lType to 0. The second 5
         ' makes lType and lSum 1. The 7 makes both 2, writes type 5 with 2 and resets lType.
         ' After the loop, type 7 gets 0 + 1 and the sum row gets 2 + 1 = 3.
         With rsRecipe
            .MoveFirst()
            Do While Not .EOF
               If bool Then
                  lngType = .Fields("RecipeTypeCounter").Value
                  lType = Nothing
                  bool = False
               Else
                  ' The record that starts a new type is counted before the previous type's row is
                  ' written, so each row shows its type's count; the first record is counted at the end.
                  If CLng(.Fields("RecipeTypeCounter").Value) <> lngType Then
                     lType += 1 : lSum += 1
                     iLineNo = iLineNo + 1
                     iLineNo = Grid1.Rows.Add()
                     ' A type counter of 0 equals Nothing, so its row is added but gets no name or
                     ' count; a type that SelectType cannot find gets the same blank row.
                     If (lngType <> Nothing) Then
                        If SelectType(lngType) Then ' recipe type in language total doesn't exist!!!
                           Grid1.Rows(iLineNo).Cells(0).Value = rsRecipeTypeLanguage.Fields("TypeName").Value
                           Grid1.Rows(iLineNo).Cells(1).Value = lType
                        End If
                     End If
                     lngType = .Fields("RecipeTypeCounter").Value
                     lType = Nothing
                  Else
                     lType += 1 : lSum += 1
                  End If
               End If
               .MoveNext()
            Loop
         End With
         ' The last type, and the first record, which the loop counts for no type.
         If SelectType(lngType) Then
            iLineNo = Grid1.Rows.Add()
            Grid1.Rows(iLineNo).Cells(0).Value = rsRecipeTypeLanguage.Fields("TypeName").Value
            Grid1.Rows(iLineNo).Cells(1).Value = lType + 1
         End If
         iLineNo = iLineNo + 1
         iLineNo = Grid1.Rows.Add()
         Grid1.Rows(iLineNo).Cells(0).Value = "Sum:"
         Grid1.Rows(iLineNo).Cells(1).Value = lSum + 1
         Grid1.Refresh()
      End If
   End Sub

   ''' <summary>
   ''' Shows the error text before returning False, which SortRecipeCountry does not do.
   ''' </summary>
   Private Function SortRecipe() As Boolean
      Try
         If (rsRecipe.State <> ADODB.ObjectStateEnum.adStateClosed) Then
            rsRecipe.Close()
         End If
         strSql = "SELECT * FROM Recipe ORDER BY RecipeTypeCounter"
         rsRecipe.Open(strSql, , _
                       ADODB.CursorTypeEnum.adOpenDynamic, _
                       ADODB.LockTypeEnum.adLockOptimistic)
         rsRecipe.MoveFirst()
         SortRecipe = True
      Catch
         MsgBox(Err.Description)
         Err.Clear()
         SortRecipe = False
      End Try
   End Function

   Private Function SortRecipeCountry() As Boolean
      Try
         If (rsRecipe.State <> ADODB.ObjectStateEnum.adStateClosed) Then
            rsRecipe.Close()
         End If
         strSql = "SELECT * FROM Recipe ORDER BY RecipeCountry"
         rsRecipe.Open(strSql, , _
                       ADODB.CursorTypeEnum.adOpenDynamic, _
                       ADODB.LockTypeEnum.adLockOptimistic)
         rsRecipe.MoveFirst()
         SortRecipeCountry = True
      Catch
         SortRecipeCountry = False
      End Try
   End Function

   Private Sub frmRecipeStatistic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
      ' An error in one loader is skipped, so the later loaders still run.
      On Error Resume Next
      If (boolFirst = False) Then Exit Sub
      Call ReadText()
      Call LoadGrid1()
      Call LoadGrid2()

      boolFirst = False
   End Sub
   Private Sub frmRecipeStatistic_FormClosed(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                             Handles MyBase.FormClosed
      ' Keeps closing the other recordsets when one is already closed or was never created because
      ' Load failed.
      On Error Resume Next
      rsRecipe.Close()
      rsRecipeTypeLanguage.Close()
      rsLanguage.Close()
   End Sub

   ''' <summary>
   ''' On any failure the message is shown and the form closes with boolFirst still False.
   ''' </summary>
   Private Sub frmRecipeStatistic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Try
         rsLanguage = New ADODB.Recordset
         rsLanguage.Open("frmRecipeStatistic", m_ConLanguage, _
                         ADODB.CursorTypeEnum.adOpenDynamic, _
                         ADODB.LockTypeEnum.adLockOptimistic)
         rsRecipe = New ADODB.Recordset
         rsRecipe.Open("Recipe", m_ConRecipe, _
                          ADODB.CursorTypeEnum.adOpenDynamic, _
                          ADODB.LockTypeEnum.adLockOptimistic)
         rsRecipeTypeLanguage = New ADODB.Recordset
         rsRecipeTypeLanguage.Open("RecipeTypeLanguage", m_ConRecipe, _
                          ADODB.CursorTypeEnum.adOpenDynamic, _
                          ADODB.LockTypeEnum.adLockOptimistic)
         boolFirst = True
      Catch ex1 As Exception
         MsgBox(ex1.Message, MsgBoxStyle.Information, "")
         Err.Clear()
         Me.Close()
      End Try
   End Sub

End Class
