' Shows a disclaimer dialog whose rich text is loaded per culture when it opens and which returns
' OK when closed with its button; Option Compare Text makes the culture check case-insensitive.
Option Compare Text

''' <summary>
''' Classe du formulaire d'avertissement de l'application TransSim
''' </summary>
Public Class frmDisclaimer

#Region "Evènements automatique du formulaire"
    Private Sub frmDisclaimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The relative path depends on myUICult, for example fr-CH gives
        ' Files\fr-CH\Disclaimer_f.rtf and en-US gives Files\en-US\Disclaimer.rtf; any error from
        ' LoadFile is not caught here.
        rtb_Disclaimer.LoadFile("Files\" & myUICult & "\Disclaimer" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".rtf")

    End Sub

#End Region
    
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult before closing lets a ShowDialog caller read OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
