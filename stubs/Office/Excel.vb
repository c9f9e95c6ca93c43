' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel): Excel is a host program that is
' not here. Reached through CreateObject("Excel.Application") (by its ProgId) and New, with only
' the members the program calls. A workbook keeps the cell values the program puts in (by address
' and range; formatting is accepted and dropped) and writes its used range as tab-separated rows,
' row 1 first, to a plain text file: on SaveAs to the name given (the mail-merge data file the Word
' stand-in reads), and when it is made visible (again after later changes), in the
' folder named by OFFICE_STANDIN_DIR (the temp folder otherwise); see StandIn.vb.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public Workbooks As New Workbooks(Me)
        Public UserControl As Boolean
        Public DisplayAlerts As Boolean = True
        Friend Active As Workbook
        Private m_Visible As Boolean

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                m_Visible = value
                If value Then Workbooks.List.ForEach(Sub(b) b.Show())
            End Set
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Active
            End Get
        End Property

        ' A range of the active sheet.
        Public Function Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Return Active.Worksheets(1).Range(Cell1, Cell2)
        End Function

        Public Sub Quit()
            Workbooks.List.Clear()
            Active = Nothing
        End Sub
    End Class

    Public Class Workbooks
        Friend App As Application
        Friend List As New List(Of Workbook)
        Private Shared Made As Integer ' counted per process: each workbook has its own file

        Friend Sub New(a As Application)
            App = a
        End Sub

        Public Function Add() As Workbook
            Made += 1
            Dim b As New Workbook With {.App = App, .Name = "Book" & Made}
            b.Worksheets = New Sheets With {.Book = b}
            b.Worksheets.List.Add(New Worksheet With {.Book = b, .Name = "Sheet1"})
            List.Add(b)
            App.Active = b
            If App.Visible Then b.Show()
            Return b
        End Function
    End Class

    Public Class Workbook
        Implements IStandInFile
        Friend App As Application
        Friend Shown As Boolean
        Friend FullName As String
        Public Name As String
        Public Worksheets As Sheets

        Public Sub SaveAs(FileName As Object)
            FullName = LocalPath(FileName)
            WriteOut()
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If FullName <> "" Then WriteOut()
            App.Workbooks.List.Remove(Me)
            If App.Active Is Me Then App.Active = App.Workbooks.List.LastOrDefault()
        End Sub

        Friend Sub Show()
            Shown = True
            WriteOut()
        End Sub

        Friend Sub Changed()
            If Shown Then Later(Me)
        End Sub

        ' Sheets after the first are written below it, each after a line [Name].
        Friend Sub WriteOut() Implements IStandInFile.WriteOut
            If FullName = "" Then FullName = OutFile("Excel", Name)
            Dim sb As New StringBuilder
            For Each s In Worksheets.List
                If s IsNot Worksheets.List(0) Then sb.AppendLine("[" & s.Name & "]")
                For r = 1 To s.MaxRow
                    Dim Row As New List(Of String)
                    For c = 1 To s.MaxCol
                        Row.Add(Flat(If(s.Cells.ContainsKey(r & "," & c), s.Cells(r & "," & c), Nothing)))
                    Next
                    sb.AppendLine(String.Join(vbTab, Row))
                Next
            Next
            File.WriteAllText(FullName, sb.ToString())
        End Sub
    End Class

    Public Class Sheets
        Friend Book As Workbook
        Friend List As New List(Of Worksheet)

        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend Book As Workbook
        Friend Cells As New Dictionary(Of String, Object)
        Friend MaxRow As Integer, MaxCol As Integer
        Public Name As String

        ' Range("A1"), Range("A1:E4"), Range("C:D") (whole columns), Range("A4", "E9").
        Public Function Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Dim a() As String = CStr(Cell1).Split(":"c)
            Dim g As New Range With {.Sheet = Me}
            Parse(a(0), g.R1, g.C1)
            Parse(If(Cell2 Is Nothing, a(a.Length - 1), CStr(Cell2)), g.R2, g.C2)
            If g.R1 = 0 Then g.R1 = 1
            If g.R2 = 0 Then g.R2 = 1048576
            Return g
        End Function

        Private Shared Sub Parse(Address As String, ByRef Row As Integer, ByRef Col As Integer)
            Row = 0
            Col = 0
            For Each ch In Address.ToUpper().Replace("$", "")
                If Char.IsDigit(ch) Then Row = Row * 10 + AscW(ch) - 48 Else Col = Col * 26 + AscW(ch) - 64
            Next
        End Sub
    End Class

    Public Class Range
        Friend Sheet As Worksheet
        Friend R1 As Integer, C1 As Integer, R2 As Integer, C2 As Integer
        Public Font As New Font
        Public Borders As New Borders
        Public Interior As New Interior
        Public HorizontalAlignment As Object

        ' The value of the first cell; setting it sets every cell of the range.
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                Sheet.Cells.TryGetValue(R1 & "," & C1, v)
                Return v
            End Get
            Set(v As Object)
                For r = R1 To R2
                    For c = C1 To C2
                        Sheet.Cells(r & "," & c) = v
                    Next
                Next
                Sheet.MaxRow = Math.Max(Sheet.MaxRow, R2)
                Sheet.MaxCol = Math.Max(Sheet.MaxCol, C2)
                Sheet.Book.Changed()
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range With {.Sheet = Sheet, .R1 = 1, .C1 = C1, .R2 = 1048576, .C2 = C2}
            End Get
        End Property

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Font
        Public Bold As Object
        Public ColorIndex As Object
    End Class

    Public Class Borders
        Public Weight As Object
    End Class

    Public Class Interior
        Public Color As Object
    End Class

    Public Enum Constants
        xlRight = -4152
        xlLeft = -4131
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

End Namespace
