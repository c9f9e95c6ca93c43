' Stand-in for Microsoft Word (Microsoft.Office.Interop.Word): Word is a host program that is not
' here. Reached through CreateObject("Word.Application") (any case, by its ProgId) and New, with
' only the members the program calls. A document keeps what the program puts in: typed text and
' paragraphs, the cells of added tables (one line per row, cells tab-separated), header and
' footer text, fields, mail-merge fields and pictures' file names. Its text is written to a plain
' text file in the folder named by OFFICE_STANDIN_DIR (the temp folder otherwise) when it is made
' visible (and again after later changes), saved or closed; see StandIn.vb.
' Mail merge: OpenDataSource reads the tab-separated file the Excel stand-in saved (first row =
' field names); Execute makes a new document with one letter per data row.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' Unlike Word, Visible here also writes each open document's text file when set to True, and
    ''' Changed rewrites a shown document's file after later edits.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("Word.Application")>
    Public Class Application
        Public Documents As New Documents(Me)
        Public Caption As String = "Microsoft Word"
        Friend Active As Document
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
                If value Then Documents.List.ForEach(Sub(d) d.Show())
            End Set
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                Return Active
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return Active.ActiveWindow
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return Active.ActiveWindow.Selection
            End Get
        End Property
    End Class

    Public Class Documents
        Friend App As Application
        Friend List As New List(Of Document)
        Private Shared Made As Integer ' counted per process: each document has its own file

        Friend Sub New(a As Application)
            App = a
        End Sub

        Public Function Add() As Document
            Made += 1
            Dim d As New Document With {.App = App, .Name = "Document" & Made}
            List.Add(d)
            App.Active = d
            If App.Visible Then d.Show()
            Return d
        End Function

        Public Function Open(FileName As Object) As Document
            Dim d As Document = Add()
            ' Unlike Word, which loads the file's contents, Open here gives an empty new document
            ' and only keeps the path, so the next write-out overwrites that file with whatever
            ' the program adds.
            d.FullName = LocalPath(FileName)
            Return d
        End Function
    End Class

    Public Class Document
        Implements IStandInFile
        Friend App As Application
        ' The stories: 0 = main text, 1 = page header, 2 = page footer. Each holds strings,
        ' tables and merge fields in order.
        Friend Stories() As List(Of Object) = {New List(Of Object), New List(Of Object), New List(Of Object)}
        Friend TableList As New List(Of Table)
        Friend Shown As Boolean
        Friend FullName As String
        Public Name As String = "Document"
        Public Saved As Boolean
        Public ActiveWindow As Window
        Public Paragraphs As Paragraphs
        Public Tables As Tables
        Public MailMerge As MailMerge
        Public PageSetup As New PageSetup
        Public Bookmarks As New Bookmarks

        Public Sub New()
            ActiveWindow = New Window(Me)
            Paragraphs = New Paragraphs(Me)
            Tables = New Tables(Me)
            MailMerge = New MailMerge(Me)
        End Sub

        ''' <summary>
        ''' Word's Styles returns a Style object from the document's collection, and an unknown name
        ''' raises an error; this stub hands back the index unchanged, so any name is accepted.
        ''' </summary>
        Public Function Styles(Index As Object) As Object
            Return Index
        End Function

        Public Sub [Select]()
            If App IsNot Nothing Then App.Active = Me
        End Sub

        Public Sub Save()
            WriteOut()
        End Sub

        ''' <summary>
        ''' SaveChanges is ignored: the text is always written out, even where Word would close
        ''' without saving.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            WriteOut()
            If App Is Nothing Then Return
            App.Documents.List.Remove(Me)
            If App.Active Is Me Then App.Active = App.Documents.List.LastOrDefault()
        End Sub

        Friend Sub Show()
            Shown = True
            WriteOut()
        End Sub

        Friend Sub Changed()
            Saved = False
            If Shown Then Later(Me)
        End Sub

        Friend Sub WriteOut() Implements IStandInFile.WriteOut
            If FullName = "" Then FullName = OutFile("Word", Name)
            Dim Text As String = ""
            If Stories(1).Count > 0 Then Text = "[Header]" & vbCr & Render(Stories(1)) & vbCr & "[Body]" & vbCr
            Text &= Render(Stories(0))
            If Stories(2).Count > 0 Then Text &= vbCr & "[Footer]" & vbCr & Render(Stories(2))
            Text = Text.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Replace(Chr(11), vbCr).Replace(vbCr, Environment.NewLine)
            File.WriteAllText(FullName, Text)
        End Sub

        Friend Shared Function Render(Story As List(Of Object)) As String
            Dim sb As New StringBuilder
            For Each p In Story
                If TypeOf p Is Table Then
                    If sb.Length > 0 AndAlso sb(sb.Length - 1) <> vbCr Then sb.Append(vbCr)
                    For Each Row In CType(p, Table).Data
                        sb.Append(String.Join(vbTab, Row.Select(Function(x) Flat(x))) & vbCr)
                    Next
                ElseIf TypeOf p Is MergeField Then
                    sb.Append("«" & CType(p, MergeField).Name & "»")
                Else
                    sb.Append(p)
                End If
            Next
            Return sb.ToString()
        End Function
    End Class

    ' A document's window, also standing for its active pane (ActiveWindow.ActivePane.View).
    Public Class Window
        Public View As New View
        Public Selection As Selection

        Friend Sub New(d As Document)
            Selection = New Selection(d)
        End Sub

        Public ReadOnly Property ActivePane As Window
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class View
        Public Type As WdViewType
        Public SeekView As WdSeekView
    End Class

    Public Class PageSetup
        Public Orientation As WdOrientation
    End Class

    Public Class Selection
        Friend Doc As Document
        Public Font As New Font
        Public ParagraphFormat As New ParagraphFormat
        Public Paragraphs As Paragraphs
        Public Fields As New Fields
        Public InlineShapes As InlineShapes
        Public Style As Object

        Friend Sub New(d As Document)
            Doc = d
            Paragraphs = New Paragraphs(d)
            InlineShapes = New InlineShapes(Me)
        End Sub

        ' The story the window's view is in (SeekView): main text, page header or page footer.
        Public ReadOnly Property Range As Range
            Get
                Select Case Doc.ActiveWindow.View.SeekView
                    Case WdSeekView.wdSeekPrimaryHeader, WdSeekView.wdSeekCurrentPageHeader
                        Return New Range(Doc, Doc.Stories(1))
                    Case WdSeekView.wdSeekCurrentPageFooter
                        Return New Range(Doc, Doc.Stories(2))
                End Select
                Return New Range(Doc, Doc.Stories(0))
            End Get
        End Property

        Public Sub TypeText(Text As String)
            Range.Put(Text)
        End Sub

        Public Sub TypeParagraph()
            Range.Put(vbCr)
        End Sub

        ''' <summary>
        ''' The break type is ignored and a form feed is always added, where Word inserts the kind
        ''' of break asked for, such as a section or column break.
        ''' </summary>
        Public Sub InsertBreak(Optional Type As Object = Nothing)
            Range.Put(vbFormFeed)
        End Sub

        Public Sub InsertDateTime(Optional DateTimeFormat As Object = Nothing, Optional InsertAsField As Object = Nothing)
            ' InsertAsField is ignored and plain text goes in. The format is read as a Visual
            ' Basic Format pattern, not by Word's own date picture rules.
            Range.Put(Format(Now, CStr(DateTimeFormat)))
        End Sub

        ' Pastes the clipboard, which the program fills with a picture.
        Public Sub Paste()
            ' The clipboard is never read: a fixed marker goes in whatever it holds.
            Range.Put("[picture]")
        End Sub
    End Class

    Public Class Font
        Public Name As String
        Public Size As Single
        Public Bold As Object
        Public Italic As Object
        Public Color As Object
    End Class

    Public Class ParagraphFormat
        Public Alignment As Object
        Public Style As New Style
    End Class

    Public Class Style
        Public Font As New Font
    End Class

    Public Class Paragraphs
        Friend Doc As Document
        Public Alignment As Object
        Public OutlineLevel As Object

        Friend Sub New(d As Document)
            Doc = d
        End Sub

        ' Adds a paragraph mark at the end of the main text.
        Public Function Add() As Paragraph
            Dim r As New Range(Doc, Doc.Stories(0))
            r.Put(vbCr)
            Return New Paragraph With {.Rng = r}
        End Function
    End Class

    Public Class Paragraph
        Friend Rng As Range

        Public ReadOnly Property Range As Range
            Get
                Return Rng
            End Get
        End Property
    End Class

    ' A place in a story (Story) or a table cell (Tbl, Row, Col).
    Public Class Range
        Friend Doc As Document
        Friend Story As List(Of Object)
        Friend Tbl As Table, Row As Integer, Col As Integer
        Friend StyleName As Object

        Friend Sub New(d As Document, s As List(Of Object))
            Doc = d
            Story = s
        End Sub

        Friend Sub Put(p As Object)
            Story.Add(p)
            Doc.Changed()
        End Sub

        Public ReadOnly Property Tables As Tables
            Get
                Return Doc.Tables
            End Get
        End Property

        ' The text of a table cell.
        Public Property Text As String
            Get
                Return Tbl.Data(Row - 1)(Col - 1)
            End Get
            Set(value As String)
                Tbl.Data(Row - 1)(Col - 1) = value
                Doc.Changed()
            End Set
        End Property

        Public Sub InsertAfter(Text As String)
            Me.Text &= Text
        End Sub

        Public Sub set_Style(Style As Object)
            StyleName = Style
        End Sub
    End Class

    Public Class Tables
        Friend Doc As Document

        Friend Sub New(d As Document)
            Doc = d
        End Sub

        ' The table goes into the story of Range, at its end.
        Public Function Add(Range As Range, NumRows As Integer, NumColumns As Integer) As Table
            Dim t As New Table With {.Doc = Range.Doc}
            For i = 1 To NumRows
                t.Data.Add(Enumerable.Repeat("", NumColumns).ToArray())
            Next
            Range.Doc.TableList.Add(t)
            Range.Put(t)
            Return t
        End Function

        Default Public ReadOnly Property Item(Index As Integer) As Table
            Get
                Return Doc.TableList(Index - 1)
            End Get
        End Property
    End Class

    Public Class Table
        Friend Doc As Document
        Friend Data As New List(Of String())
        Public Borders As New Borders

        Public Function Cell(Row As Integer, Column As Integer) As Cell
            Return New Cell With {.Range = New Range(Doc, Nothing) With {.Tbl = Me, .Row = Row, .Col = Column}}
        End Function

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows With {.Tbl = Me}
            End Get
        End Property
    End Class

    Public Class Cell
        Public Range As Range
    End Class

    Public Class Rows
        Friend Tbl As Table

        Public Sub Add()
            Tbl.Data.Add(Enumerable.Repeat("", Tbl.Data(0).Length).ToArray())
            Tbl.Doc.Changed()
        End Sub
    End Class

    Public Class Borders
        Public OutsideLineStyle As WdLineStyle
        Public InsideLineStyle As WdLineStyle
    End Class

    ' Fields (page number, number of pages) are kept as their code, e.g. {PAGE}.
    Public Class Fields
        Public Sub Add(Range As Range, Optional Type As Object = Nothing, Optional Text As Object = Nothing, Optional PreserveFormatting As Object = Nothing)
            ' Word puts in a live field that shows its result, such as the page number. Here the
            ' field's code text goes in, e.g. {PAGE}.
            Range.Put("{" & UCase(Mid(CType(Type, WdFieldType).ToString(), 8)) & "}")
        End Sub
    End Class

    Public Class InlineShapes
        Friend Sel As Selection

        Friend Sub New(s As Selection)
            Sel = s
        End Sub

        Public Sub AddPicture(FileName As String, Optional LinkToFile As Object = Nothing, Optional SaveWithDocument As Object = Nothing)
            Sel.Range.Put("[picture: " & FileName & "]")
        End Sub
    End Class

    Public Class Bookmarks
        Friend Names As New List(Of String)

        Public Sub Add(Name As String, Optional Range As Object = Nothing)
            Names.Add(Name)
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Bookmark
            Get
                ' Word raises an error for a bookmark that does not exist. This stub returns a new
                ' Bookmark for any index, and its Select does nothing.
                Return New Bookmark
            End Get
        End Property
    End Class

    Public Class Bookmark
        Public Sub [Select]()
        End Sub
    End Class

    Friend Class MergeField
        Friend Name As String
    End Class

    Public Class MailMerge
        Friend Doc As Document
        Friend Header() As String
        Friend Rows As New List(Of String())
        Public Fields As New MailMergeFields
        Public Destination As WdMailMergeDestination

        Friend Sub New(d As Document)
            Doc = d
        End Sub

        ' Reads the file the Excel stand-in saved: tab-separated rows, the first holds the field names.
        Public Sub OpenDataSource(Name As String)
            Dim Lines() As String = File.ReadAllLines(LocalPath(Name))
            Header = Lines(0).Split(vbTab)
            Rows = Lines.Skip(1).Select(Function(l) l.Split(vbTab)).ToList()
        End Sub

        Public Sub CreateDataSource(Optional Name As Object = Nothing, Optional PasswordDocument As Object = Nothing, Optional WritePasswordDocument As Object = Nothing, Optional HeaderRecord As Object = Nothing)
            ' Word creates a Word document holding a header table. This stub writes a
            ' tab-separated text file with only the header row and ignores the password arguments.
            File.WriteAllText(LocalPath(Name), Replace(CStr(HeaderRecord), ", ", vbTab) & Environment.NewLine)
        End Sub

        ' One letter per data row, merge fields replaced by the row's values, in a new document.
        Public Sub Execute(Optional Pause As Object = Nothing)
            ' Pause and Destination are ignored: the merge always goes to a new document.
            Dim d As Document = Doc.App.Documents.Add()
            For Each Row In Rows
                If Row IsNot Rows(0) Then d.Stories(0).Add(vbFormFeed)
                For Each p In Doc.Stories(0)
                    If TypeOf p Is MergeField Then
                        Dim i As Integer = Array.IndexOf(Header, CType(p, MergeField).Name)
                        d.Stories(0).Add(If(i >= 0 AndAlso i < Row.Length, Row(i), ""))
                    Else
                        d.Stories(0).Add(p)
                    End If
                Next
            Next
            d.Stories(1).AddRange(Doc.Stories(1))
            d.Stories(2).AddRange(Doc.Stories(2))
            d.Changed()
        End Sub
    End Class

    Public Class MailMergeFields
        Public Sub Add(Range As Range, Name As String)
            Range.Put(New MergeField With {.Name = Name})
        End Sub
    End Class

    Public Enum WdViewType
        wdPrintView = 3
    End Enum

    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum

    Public Enum WdSeekView
        wdSeekMainDocument = 0
        wdSeekPrimaryHeader = 1
        wdSeekCurrentPageHeader = 9
        wdSeekCurrentPageFooter = 10
    End Enum

    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
    End Enum

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
        wdAlignParagraphRight = 2
    End Enum

    Public Enum WdHorizontalLineAlignment
        wdHorizontalLineAlignCenter = 1
    End Enum

    Public Enum WdColor
        wdColorBlack = 0
        wdColorRed = 255
        wdColorWhite = 16777215
    End Enum

    Public Enum WdFieldType
        wdFieldNumPages = 26
        wdFieldPage = 33
    End Enum

    Public Enum WdOutlineLevel
        wdOutlineLevel1 = 1
        wdOutlineLevelBodyText = 10
    End Enum

    Public Enum WdMailMergeDestination
        wdSendToNewDocument = 0
    End Enum

End Namespace
