''' <summary>
''' Fills the about box from the assembly's application info when it loads, with a French or German
''' title depending on myUICult, and closes it when OK is clicked.
''' </summary>
Public Class frmAbout

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title follows the language chosen on the start screen.
        If myUICult = "fr-CH" Then
            Me.Text = "À propos de " & My.Application.Info.Title
        Else
            ' Any value of myUICult other than exactly "fr-CH", including an unset one, gets the
            ' German title.
            Me.Text = "Info über " & My.Application.Info.Title
        End If
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
