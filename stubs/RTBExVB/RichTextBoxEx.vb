' Stand-in for the RTBExVB printing library, which is not to be had: a RichTextBox with the two
' printing members that Form1 calls, drawing the box's text with its font and colour.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace RTBExVB

    Public Class RichTextBoxEx
        Inherits RichTextBox

        ' Kept between the pages of one print job, released by FormatRangeDone.
        Private m_brush As SolidBrush

        ''' <summary>
        ''' Draws the text from charFrom up to charTo into the page's margin bounds line by line,
        ''' wrapping long lines, and stops before the first line that does not fit whole; with
        ''' measureOnly True it only measures. Returns the index of the first character not printed.
        ''' </summary>
        Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
            If m_brush Is Nothing Then m_brush = New SolidBrush(ForeColor)
            ' Points, in which measuring and drawing agree; MarginBounds is in hundredths of an inch.
            e.Graphics.PageUnit = GraphicsUnit.Point
            Dim m As Rectangle = e.MarginBounds
            Dim bounds As New RectangleF(m.Left * 0.72F, m.Top * 0.72F, m.Width * 0.72F, m.Height * 0.72F)
            Dim y As Single = bounds.Top
            Dim pos As Integer = charFrom
            Do While pos < charTo
                ' A line runs to its line feed, which is printed with it.
                Dim lineEnd As Integer = Text.IndexOf(ControlChars.Lf, pos, charTo - pos) + 1
                If lineEnd = 0 Then lineEnd = charTo
                Dim line As String = Text.Substring(pos, lineEnd - pos).TrimEnd(ControlChars.Cr, ControlChars.Lf)
                Dim height As Single = Math.Max(Font.GetHeight(e.Graphics), e.Graphics.MeasureString(line, Font, bounds.Width).Height)
                If y + height > bounds.Bottom Then Exit Do
                If Not measureOnly Then
                    e.Graphics.DrawString(line, Font, m_brush, New RectangleF(bounds.Left, y, bounds.Width, bounds.Bottom - y))
                End If
                y += height
                pos = lineEnd
            Loop
            Return pos
        End Function

        ''' <summary>Releases what FormatRange kept between pages.</summary>
        Public Sub FormatRangeDone()
            If m_brush IsNot Nothing Then m_brush.Dispose()
            m_brush = Nothing
        End Sub

    End Class

End Namespace
