Public Class StartScreenTests

    ' The version and the language switch run in frmCircle's Load and its language buttons; under the test
    ' runner, whose command line holds a file, that Load hands over to the main window at once, so they are
    ' checked on the screen only.

    <Fact>
    Public Sub DisclaimerLoadsTheFileOfTheCulture()
        Dim here As String = Environment.CurrentDirectory
        ' The program runs in its own folder, where Files\<culture> lies.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Try
            For Each culture As String In {"de-CH", "fr-CH"}
                TransSim.Globals.myUICult = culture
                Dim disclaimer As New frmDisclaimer
                disclaimer.Show()
                Application.DoEvents()
                Dim expected As New RichTextBox
                expected.LoadFile(Path.Combine("Files", culture, If(culture = "fr-CH", "Disclaimer_f.rtf", "Disclaimer.rtf")))
                Assert.Equal(expected.Text, disclaimer.rtb_Disclaimer.Text)
                Assert.NotEmpty(disclaimer.rtb_Disclaimer.Text)
                TestDatabase.CloseQuietly(disclaimer)
            Next
        Finally
            Environment.CurrentDirectory = here
        End Try
    End Sub

End Class
