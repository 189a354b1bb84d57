' Stand-in for the RTBExVB printing library, which is not to be had: a RichTextBox with the two
' printing members that Form1 calls, drawing the box's text with its font and colour.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace RTBExVB

    Public Class RichTextBoxEx
        Inherits RichTextBox

        ' Kept between the pages of one print job, released by FormatRangeDone.
        Private m_format As StringFormat

        ''' <summary>
        ''' Draws the text from charFrom up to charTo into the page's margin bounds, stopping after
        ''' the last whole line that fits, or only measures it when measureOnly is True. Returns
        ''' the index of the first character not printed.
        ''' </summary>
        Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
            If m_format Is Nothing Then m_format = New StringFormat(StringFormatFlags.LineLimit)
            Dim bounds As RectangleF = e.MarginBounds
            Dim range As String = Text.Substring(charFrom, Math.Min(charTo, Text.Length) - charFrom)
            Dim fitted, lines As Integer
            e.Graphics.MeasureString(range, Font, bounds.Size, m_format, fitted, lines)
            If Not measureOnly Then
                Using brush As New SolidBrush(ForeColor)
                    e.Graphics.DrawString(range.Substring(0, fitted), Font, brush, bounds, m_format)
                End Using
            End If
            Return charFrom + fitted
        End Function

        ''' <summary>Releases what FormatRange kept between pages.</summary>
        Public Sub FormatRangeDone()
            If m_format IsNot Nothing Then m_format.Dispose()
            m_format = Nothing
        End Sub

    End Class

End Namespace
