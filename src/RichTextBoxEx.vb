''' <summary>
''' Rich text box of the results window that can print its own text.
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    ''' <summary>
    ''' Lays out the text from charFrom to charTo in the box's font from (x, y) to the right and
    ''' bottom edge of the page's MarginBounds and, unless measureOnly is True, draws it onto
    ''' e.Graphics. Returns the index of the first character that did not fit, or charTo when all
    ''' of it fit, so the next page can go on from there.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal x As Integer, ByVal y As Integer, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        Dim myText As String = Me.Text.Substring(charFrom, charTo - charFrom)
        Dim myArea As New RectangleF(x, y, e.MarginBounds.Right - x, e.MarginBounds.Bottom - y)
        If myText.Length = 0 OrElse myArea.Width <= 0 OrElse myArea.Height <= 0 Then Return charFrom
        Dim myFormat As New StringFormat(StringFormat.GenericTypographic)
        ' Only whole lines are laid out, so a line cut by the bottom edge goes to the next page.
        myFormat.FormatFlags = myFormat.FormatFlags Or StringFormatFlags.LineLimit
        Dim charsFitted As Integer
        Dim linesFilled As Integer
        e.Graphics.MeasureString(myText, Me.Font, myArea.Size, myFormat, charsFitted, linesFilled)
        If Not measureOnly AndAlso charsFitted > 0 Then
            Using myBrush As New SolidBrush(Me.ForeColor)
                e.Graphics.DrawString(myText.Substring(0, charsFitted), Me.Font, myBrush, myArea, myFormat)
            End Using
        End If
        Return charFrom + charsFitted
    End Function

End Class

''' <summary>
''' Text box of the results window.
''' </summary>
Public Class TextBoxEX
    Inherits TextBox

End Class
