''' <summary>Pictures of one colour for the tests' data, and the colour of a picture the program wrote.</summary>
Public Module Pictures
    ''' <summary>A colour of each run's own, so that a picture an earlier run left is not taken for the one looked for.</summary>
    Public Function NewColour() As Drawing.Color
        Dim b = Guid.NewGuid().ToByteArray()
        Return Drawing.Color.FromArgb(255, b(0), b(1), b(2))
    End Function

    ''' <summary>A PNG picture of one colour, as hex for SQL (X'...').</summary>
    Public Function ColourHex(colour As Drawing.Color) As String
        Using b As New Drawing.Bitmap(12, 8), ms As New MemoryStream
            Using g = Drawing.Graphics.FromImage(b)
                g.Clear(colour)
            End Using
            b.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return BitConverter.ToString(ms.ToArray()).Replace("-", "")
        End Using
    End Function

    ''' <summary>The colour (ARGB) in the middle of a picture's bytes.</summary>
    Public Function ColourOf(bytes As Byte()) As Integer
        Using ms As New MemoryStream(bytes), b As New Drawing.Bitmap(ms)
            Return b.GetPixel(b.Width \ 2, b.Height \ 2).ToArgb()
        End Using
    End Function

    ''' <summary>The colour in the middle of a picture given as hex (SQL's hex()); 0 for none.</summary>
    Public Function ColourOf(hex As String) As Integer
        If hex = "" Then Return 0
        Return ColourOf(Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray())
    End Function
End Module
