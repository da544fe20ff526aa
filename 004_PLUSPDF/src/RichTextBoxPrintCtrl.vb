Imports System.Drawing.Printing

Namespace RichTextBoxPrintCtrl
    ''' <summary>
    ''' A RichTextBox that prints its own text page by page, laid out with GDI+ in the page's
    ''' margin bounds.
    ''' </summary>
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom (up to charTo) in e's margin bounds and returns the index of
        ''' the first character that did not fit; at least one character is always taken, so a
        ''' print loop ends.
        ''' </summary>
        Public Function stampa(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
            If charTo > Me.TextLength Then charTo = Me.TextLength
            If charFrom >= charTo Then Return charTo
            Dim resto As String = Me.Text.Substring(charFrom, charTo - charFrom)
            Dim area As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
            Dim formato As New StringFormat(StringFormatFlags.LineLimit)
            Dim entrati, righe As Integer
            e.Graphics.MeasureString(resto, Me.Font, area.Size, formato, entrati, righe)
            If entrati < 1 Then entrati = 1
            e.Graphics.DrawString(resto.Substring(0, entrati), Me.Font, Brushes.Black, area, formato)
            Return charFrom + entrati
        End Function
    End Class
End Namespace
