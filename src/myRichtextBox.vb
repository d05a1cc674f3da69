''' <summary>
''' Draws its own background and text, since user paint is on: whatever background colour is set,
''' LightSkyBlue is stored, and after the base background the text is drawn with the first character
''' in the control's font and the rest in a font one size smaller in pixel units, black when enabled
''' and dark blue otherwise.
''' </summary>
Public Class myRichtextBox
    Inherits RichTextBox

    Sub New()
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            ' The given value is ignored.
            MyBase.BackColor = Color.LightSkyBlue
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' In paint event,
        ' we tell the control how should look like

        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaintBackground(pevent)

        Dim textBrush As Brush
        If Me.Enabled = True Then
            textBrush = Brushes.Black
        Else
            textBrush = New SolidBrush(Color.FromArgb(255, 5, 79, 122))
        End If

        If Me.Text.Length > 0 Then
            pevent.Graphics.DrawString(Me.Text.Substring(0, 1), Me.Font, textBrush, 3, 1)

            Using newFont As New Font(Me.Font.FontFamily, Me.Font.Size - 1, Me.Font.Style, GraphicsUnit.Pixel)
                ' For a one-character text this draws an empty string.
                pevent.Graphics.DrawString(Me.Text.Substring(1, Me.Text.Length - 1), newFont, textBrush, 11, +6)
            End Using
        End If
        ' Only the brush made for the disabled state is the control's own to release.
        If Not Me.Enabled Then textBrush.Dispose()

    End Sub

End Class
