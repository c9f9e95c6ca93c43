Imports System.Drawing.Printing

''' <summary>
''' Line printer on the Graphics of a PrintDocument page, in hundredths of an inch from the top
''' left of the page. BeginPrint calls pStartDoc; each PrintPage event sets PrintPage, prints
''' lines until pEndOfPage, then calls pFooter and pNewPage, or pFooter and pEndDoc on the last
''' page. An x or y of -1 means the left margin or the current line.
''' </summary>
Public Class cPrintClass
    ' Page margin on every side, and the room kept above the bottom margin for the footer.
    Private Const MARGIN As Single = 25
    Private Const FOOTER As Single = 50

    Private m_e As PrintPageEventArgs
    Private m_HasMorePages As Boolean

    Public FontName As String = "Arial"
    Public FontSize As Single = 10
    Public FontBold As Boolean
    Public FontForeColor As Color = Color.Black
    Public CurrentY As Single
    Public PageNumber As Integer

    ''' <summary>
    ''' Hands over the arguments of the page being printed and starts at its top.
    ''' </summary>
    Public WriteOnly Property PrintPage() As PrintPageEventArgs
        Set(ByVal value As PrintPageEventArgs)
            m_e = value
            m_HasMorePages = False
            CurrentY = MARGIN
        End Set
    End Property

    Public ReadOnly Property PageWidth() As Single
        Get
            Return m_e.PageBounds.Width
        End Get
    End Property

    Public ReadOnly Property PageHeight() As Single
        Get
            Return m_e.PageBounds.Height
        End Get
    End Property

    ' True after pNewPage on the current page.
    Public ReadOnly Property HasMorePages() As Boolean
        Get
            Return m_HasMorePages
        End Get
    End Property

    Public Sub pStartDoc()
        PageNumber = 1
        m_HasMorePages = False
        CurrentY = MARGIN
        FontName = "Arial"
        FontSize = 10
        FontBold = False
        FontForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Prints vText at x (wrapping at the right margin) and moves to the next line unless
    ''' bSameLine. A NULL value prints as empty.
    ''' </summary>
    Public Sub pPrint(Optional ByVal vText As Object = "", Optional ByVal x As Single = -1, Optional ByVal bSameLine As Boolean = False)
        If x < 0 Then x = MARGIN
        PrintText(vText & "", x, PageWidth - MARGIN, False, bSameLine)
    End Sub

    ''' <summary>
    ''' Prints vText wrapped between x1 and x2, centred if bCenter, and moves below it unless
    ''' bSameLine.
    ''' </summary>
    Public Sub pPrintM(ByVal vText As Object, ByVal x1 As Single, ByVal x2 As Single, Optional ByVal bCenter As Boolean = False, Optional ByVal bSameLine As Boolean = False)
        If x1 < 0 Then x1 = MARGIN
        If x2 < 0 Then x2 = PageWidth - MARGIN
        PrintText(vText & "", x1, x2, bCenter, bSameLine)
    End Sub

    ''' <summary>
    ''' Prints vText so that it ends at xRight.
    ''' </summary>
    Public Sub pRightJust(ByVal vText As Object, ByVal xRight As Single, Optional ByVal bSameLine As Boolean = False)
        Dim s As String = vText & ""
        Using f As Font = GetFont(), br As New SolidBrush(FontForeColor)
            m_e.Graphics.DrawString(s, f, br, xRight - m_e.Graphics.MeasureString(s, f).Width, CurrentY)
            If Not bSameLine Then CurrentY += f.GetHeight(m_e.Graphics)
        End Using
    End Sub

    ' A horizontal line just below CurrentY; bAdvance moves CurrentY past it.
    Public Sub pLine(ByVal x1 As Single, ByVal x2 As Single, Optional ByVal lWidth As Single = 1, Optional ByVal bAdvance As Boolean = True)
        If x1 < 0 Then x1 = MARGIN
        If x2 < 0 Then x2 = PageWidth - MARGIN
        Using p As New Pen(Color.Black, lWidth)
            m_e.Graphics.DrawLine(p, x1, CurrentY + 2, x2, CurrentY + 2)
        End Using
        If bAdvance Then CurrentY += lWidth + 4
    End Sub

    ' Two horizontal lines just below CurrentY; bAdvance moves CurrentY past them.
    Public Sub pDoubleLine(Optional ByVal x1 As Single = -1, Optional ByVal x2 As Single = -1, Optional ByVal lWidth As Single = 1, Optional ByVal bAdvance As Boolean = True)
        pLine(x1, x2, lWidth, True)
        pLine(x1, x2, lWidth, bAdvance)
    End Sub

    ''' <summary>
    ''' A box at (x, y) of w by h (-1: left margin, CurrentY, to the right margin, one line),
    ''' filled with lFillColor and, if bBorder, framed in lBorderColor (black when -1). Colours
    ''' are VB (BGR) numbers; -1 means none. CurrentY does not move.
    ''' </summary>
    Public Sub pBox(Optional ByVal x As Single = -1, Optional ByVal y As Single = -1, Optional ByVal w As Single = -1, Optional ByVal h As Single = -1, Optional ByVal lFillColor As Integer = -1, Optional ByVal lBorderColor As Integer = -1, Optional ByVal bBorder As Boolean = False)
        If x < 0 Then x = MARGIN
        If y < 0 Then y = CurrentY
        If w < 0 Then w = PageWidth - MARGIN - x
        If h < 0 Then
            Using f As Font = GetFont()
                h = f.GetHeight(m_e.Graphics)
            End Using
        End If
        If lFillColor <> -1 Then
            Using br As New SolidBrush(ColorTranslator.FromOle(lFillColor))
                m_e.Graphics.FillRectangle(br, x, y, w, h)
            End Using
        End If
        If bBorder Then
            Using p As New Pen(If(lBorderColor = -1, Color.Black, ColorTranslator.FromOle(lBorderColor)))
                m_e.Graphics.DrawRectangle(p, x, y, w, h)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Draws img at (x, y) in w by h (-1: left margin, CurrentY; 0: to the right or bottom
    ''' margin), inside that area with its aspect ratio if bKeepRatio. bAdvance moves CurrentY
    ''' below the picture.
    ''' </summary>
    Public Sub pPrintPicture(ByVal img As Image, Optional ByVal x As Single = -1, Optional ByVal y As Single = -1, Optional ByVal w As Single = 0, Optional ByVal h As Single = 0, Optional ByVal bKeepRatio As Boolean = False, Optional ByVal bAdvance As Boolean = False)
        Dim dScale As Single
        If x < 0 Then x = MARGIN
        If y < 0 Then y = CurrentY
        If w <= 0 Then w = PageWidth - MARGIN - x
        If h <= 0 Then h = PageHeight - MARGIN - y
        If bKeepRatio Then
            dScale = Math.Min(w / img.Width, h / img.Height)
            w = img.Width * dScale
            h = img.Height * dScale
        End If
        m_e.Graphics.DrawImage(img, x, y, w, h)
        If bAdvance Then CurrentY = y + h
    End Sub

    ' True when CurrentY has reached the footer area at the bottom of the page.
    Public Function pEndOfPage() As Boolean
        Return CurrentY > PageHeight - MARGIN - FOOTER
    End Function

    ''' <summary>
    ''' A line across the bottom of the page, strText at the left and the page number at the
    ''' right. CurrentY does not move.
    ''' </summary>
    Public Sub pFooter(Optional ByVal strText As String = "")
        Dim y As Single = PageHeight - MARGIN - FOOTER + 15
        Using f As New Font(FontName, 8), p As New Pen(Color.Black, 1)
            m_e.Graphics.DrawLine(p, MARGIN, y, PageWidth - MARGIN, y)
            m_e.Graphics.DrawString(strText, f, Brushes.Black, MARGIN, y + 5)
            Dim s As String = CStr(PageNumber)
            m_e.Graphics.DrawString(s, f, Brushes.Black, PageWidth - MARGIN - m_e.Graphics.MeasureString(s, f).Width, y + 5)
        End Using
    End Sub

    ' Ends this page and asks the PrintDocument for another.
    Public Sub pNewPage()
        m_e.HasMorePages = True
        m_HasMorePages = True
        PageNumber += 1
    End Sub

    ' Ends the document on this page.
    Public Sub pEndDoc()
        m_e.HasMorePages = False
        m_HasMorePages = False
    End Sub

    Private Function GetFont() As Font
        Return New Font(FontName, FontSize, If(FontBold, FontStyle.Bold, FontStyle.Regular))
    End Function

    ' Draws s from x1, wrapped before x2, and moves CurrentY below it unless bSameLine.
    Private Sub PrintText(ByVal s As String, ByVal x1 As Single, ByVal x2 As Single, ByVal bCenter As Boolean, ByVal bSameLine As Boolean)
        Dim w As Single = x2 - x1
        ' A column starting past its right edge is not wrapped.
        If w < 1 Then w = PageWidth
        Using f As Font = GetFont(), br As New SolidBrush(FontForeColor), sf As New StringFormat
            If bCenter Then sf.Alignment = StringAlignment.Center
            m_e.Graphics.DrawString(s, f, br, New RectangleF(x1, CurrentY, w, PageHeight), sf)
            If Not bSameLine Then CurrentY += Math.Max(f.GetHeight(m_e.Graphics), m_e.Graphics.MeasureString(s, f, CInt(w), sf).Height)
        End Using
    End Sub
End Class
