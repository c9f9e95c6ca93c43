''' <summary>
''' A ComboBox of the installed font families. ReloadFonts fills it; the chosen font name is
''' set and read through Text. When the designer makes it owner drawn, each name is drawn in its
''' own font.
''' </summary>
Public Class ctlFontCombo
    Inherits ComboBox

    Public Sub ReloadFonts()
        Items.Clear()
        For Each ff As FontFamily In FontFamily.Families
            Items.Add(ff.Name)
        Next
    End Sub

    Private Sub ctlFontCombo_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles Me.DrawItem
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim f As Font
            Try
                f = New Font(CStr(Items(e.Index)), Font.Size)
            Catch
                ' A family without a regular style is shown in the control's font.
                f = New Font(Font, FontStyle.Regular)
            End Try
            Using br As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(CStr(Items(e.Index)), f, br, e.Bounds.X, e.Bounds.Y)
            End Using
            f.Dispose()
        End If
        e.DrawFocusRectangle()
    End Sub
End Class
