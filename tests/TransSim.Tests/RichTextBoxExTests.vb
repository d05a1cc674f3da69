Imports System.Drawing.Printing

''' <summary>
''' These tests draw text of a RichTextBoxEx into a bitmap through a print page's Graphics and check
''' the index of the next character to print that FormatRange returns.
''' </summary>
Public Class RichTextBoxExTests

    <Fact>
    Public Sub FormatRange_DrawsTextAndStopsAtThePageEnd()
        Using myBitmap As New Bitmap(300, 200)
            Using g As Graphics = Graphics.FromImage(myBitmap)
                g.Clear(Color.White)
                Dim ev As New PrintPageEventArgs(g, New Rectangle(10, 10, 280, 180), New Rectangle(0, 0, 300, 200), Nothing)
                Using box As New RichTextBoxEx()
                    box.Text = "Tiefe" & vbLf & "(m)"
                    Dim nextChar As Integer = box.FormatRange(False, ev, 10, 10, 0, box.TextLength)
                    ' For a short text the returned index lies between 1 and the text length.
                    Assert.True(nextChar > 0 AndAlso nextChar <= box.TextLength)

                    ' A text far longer than the page fits only in part.
                    box.Text = String.Join(" ", Enumerable.Repeat("Konzentration im Grundwasser", 200))
                    Dim nextLong As Integer = box.FormatRange(False, ev, 10, 10, 5, box.TextLength)
                    ' Starting at character 5, a text longer than the page returns an index past
                    ' the start but before the end.
                    Assert.True(nextLong > 5 AndAlso nextLong < box.TextLength)
                End Using
            End Using
            ' Any pixel that is not white shows that the calls drew onto the bitmap.
            Dim inked As Integer = 0
            For px As Integer = 0 To myBitmap.Width - 1
                For py As Integer = 0 To myBitmap.Height - 1
                    If myBitmap.GetPixel(px, py).ToArgb() <> Color.White.ToArgb() Then inked += 1
                Next
            Next
            Assert.True(inked > 0)
        End Using
    End Sub

End Class
