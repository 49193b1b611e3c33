Imports System.Drawing.Drawing2D

''' <summary>
''' Makes the stream covers: scales a picture to a cover size, frames it and writes text blocks
''' on it. Every method returns a new bitmap and leaves the one it was given as it was, because
''' callers keep showing or resizing that one.
''' </summary>
Public Class ImageEditor

    ''' <summary>
    ''' Scales src to a w x h bitmap. Mode 2 keeps the picture's proportions: it is fitted inside
    ''' and centered on a black w x h canvas. Any other mode (the callers use 0, for the 16x16
    ''' icons) stretches it to w x h.
    ''' </summary>
    Public Function resizeCover(ByVal src As Bitmap, ByVal w As Integer, ByVal h As Integer, ByVal mode As Integer) As Bitmap
        Dim result As New Bitmap(w, h)
        Dim area As New Rectangle(0, 0, w, h)
        If mode = 2 Then
            Dim scale As Double = Math.Min(w / src.Width, h / src.Height)
            Dim fitW As Integer = Math.Max(1, CInt(src.Width * scale))
            Dim fitH As Integer = Math.Max(1, CInt(src.Height * scale))
            area = New Rectangle((w - fitW) \ 2, (h - fitH) \ 2, fitW, fitH)
        End If
        Using g As Graphics = Graphics.FromImage(result)
            If mode = 2 Then g.Clear(Color.Black)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.DrawImage(src, area)
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Puts b on a bigger canvas: a white frame factor pixels wide on every side.
    ''' </summary>
    Public Function enlargeCover(ByVal b As Bitmap, ByVal factor As Integer) As Bitmap
        Dim result As New Bitmap(b.Width + 2 * factor, b.Height + 2 * factor)
        Using g As Graphics = Graphics.FromImage(result)
            g.Clear(Color.White)
            g.DrawImage(b, factor, factor, b.Width, b.Height)
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Writes a block across the bottom of the cover: white text on a dark band, one line for the
    ''' title and one for each of s2 and s3 that is not empty.
    ''' </summary>
    Public Function addBlockToCover(ByVal b As Bitmap, ByVal title As String, ByVal s2 As String, ByVal s3 As String) As Bitmap
        Dim lines As New List(Of String)
        For Each s As String In New String() {title, s2, s3}
            If Not String.IsNullOrEmpty(s) Then lines.Add(s)
        Next
        If lines.Count = 0 Then lines.Add(String.Empty)
        Return DrawBand(b, lines, False, Color.Black, Color.White)
    End Function

    ''' <summary>
    ''' Writes a state banner across the top of the cover: the text in white on a band of
    ''' bandColor.
    ''' </summary>
    Public Function addBlockToCover(ByVal b As Bitmap, ByVal text As String, ByVal bandColor As Color) As Bitmap
        Return DrawBand(b, New List(Of String)(New String() {text}), True, bandColor, Color.White)
    End Function

    ' Draws the lines on a half-transparent band as wide as the cover, at its top or bottom; the
    ' font size follows the cover's height.
    Private Function DrawBand(ByVal b As Bitmap, ByVal lines As List(Of String), ByVal atTop As Boolean, ByVal back As Color, ByVal fore As Color) As Bitmap
        Dim result As New Bitmap(b)
        Using g As Graphics = Graphics.FromImage(result)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Using font As New Font(FontFamily.GenericSansSerif, Math.Max(6.0F, b.Height / 14.0F), FontStyle.Bold, GraphicsUnit.Pixel)
                Dim lineHeight As Integer = CInt(Math.Ceiling(font.GetHeight(g)))
                Dim bandHeight As Integer = Math.Min(b.Height, lines.Count * lineHeight + lineHeight \ 2)
                Dim band As New Rectangle(0, If(atTop, 0, b.Height - bandHeight), b.Width, bandHeight)
                Using brush As New SolidBrush(Color.FromArgb(160, back))
                    g.FillRectangle(brush, band)
                End Using
                Using format As New StringFormat(StringFormatFlags.NoWrap)
                    format.Alignment = StringAlignment.Center
                    format.LineAlignment = StringAlignment.Center
                    format.Trimming = StringTrimming.EllipsisCharacter
                    Using brush As New SolidBrush(fore)
                        Dim top As Integer = band.Top + (bandHeight - lines.Count * lineHeight) \ 2
                        For i As Integer = 0 To lines.Count - 1
                            g.DrawString(lines(i), font, brush, New RectangleF(0, top + i * lineHeight, b.Width, lineHeight), format)
                        Next
                    End Using
                End Using
            End Using
        End Using
        Return result
    End Function
End Class
