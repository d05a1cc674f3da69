' Start form of the application: it picks a German or Swiss French UI culture before its controls
' are built, opens culture-specific PDF files and web pages, and hands off to frmMain. A file path
' given as the first command-line argument skips the start screen and goes straight to frmMain.
' Switching language builds a fresh copy of this form under the new thread culture, shows it where
' the old one stood and closes the old one. myUICult holds the chosen culture name and selects
' every document folder and link here.
Option Compare Text
Imports System.Globalization


Public Class frmCircle


    Private Sub FrmCircle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblVersion.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        If Environment.GetCommandLineArgs.Count > 1 Then
            'start vom exe mit file als parameter
            myFileToLoad = Environment.GetCommandLineArgs(1)
            ' Only arguments containing a backslash are expanded to a long path; a bare file name
            ' is kept as given. If the expansion fails, MyLongPath returns an empty string.
            If InStr(1, myFileToLoad, "\", CompareMethod.Text) > 0 Then
                myFileToLoad = MyLongPath(myFileToLoad)
            End If
            ' Start_frmMain closes this form right after showing frmMain, so a file launch never
            ' leaves the start screen open.
            Start_frmMain()
        End If
    End Sub


    Private Sub BtnParameter_Click(sender As Object, e As EventArgs) Handles btnParameter.Click
        ' For fr-CH this builds BaseDirectory\Files\fr-CH\Parameter Checkliste_f.pdf, and for
        ' de-CH it builds ...\Files\de-CH\Parameter Checkliste.pdf. The other document buttons use
        ' the same pattern.
        Process.Start(AppDomain.CurrentDomain.BaseDirectory() & "Files\" & myUICult & "\Parameter Checkliste" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnBerechnung_Click(sender As Object, e As EventArgs) Handles btnBerechnung.Click
        Start_frmMain()
    End Sub

    Private Sub PbSELVOVAN_Click(sender As Object, e As EventArgs) Handles pbSELVOVAN.Click
        ' Only the first two letters are compared. A culture other than de or fr opens nothing.
        Select Case myUICult.Substring(0, 2)
            Case "de"
                Process.Start("http://www.engineering-partner.example/de/switzerland")
            Case "fr"
                Process.Start("http://www.engineering-partner.example/fr/switzerland")
        End Select
    End Sub

    Private Sub PbALVONEX_Click(sender As Object, e As EventArgs) Handles pbALVONEX.Click
        Select Case myUICult.Substring(0, 2)
            Case "de"
                Process.Start("https://www.environment-office.example/de/home.html")
            Case "fr"
                Process.Start("https://www.environment-office.example/fr/home.html")
        End Select
    End Sub

    Private Sub BtnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Start_frmMain()
    End Sub

    Private Sub Start_frmMain()
        ' The wait cursor covers the time frmMain needs to load and show.
        Application.UseWaitCursor = True
        frmMain.Show()
        Application.UseWaitCursor = False
        Me.Close()
    End Sub

    Private Sub BtnRechtliches_Click(sender As Object, e As EventArgs) Handles btnRechtliches.Click
        frmDisclaimer.ShowDialog()
    End Sub

    Private Sub BtnBeispiele_Click(sender As Object, e As EventArgs) Handles btnBeispiele.Click
        Process.Start(AppDomain.CurrentDomain.BaseDirectory() & "Files\" & myUICult & "\Anwendungsbeispiele" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnStepByStep_Click(sender As Object, e As EventArgs) Handles btnStepByStep.Click
        Process.Start(AppDomain.CurrentDomain.BaseDirectory() & "Files\" & myUICult & "\TransSim Step_by_Step" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnWasIstTransSim_Click(sender As Object, e As EventArgs) Handles btnWasIstTransSim.Click
        Process.Start(AppDomain.CurrentDomain.BaseDirectory() & "Files\" & myUICult & "\Getting Started" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Public Function MyLongPath(ByVal sShortPath As String) As String
        'Short-Path des Apllicationverzeichnisses umwandeln in Long-Path
        Dim sBuffer As String = New String(Chr(0), 260)
        ' The buffer of 260 null characters is filled by the API. A zero result signals failure,
        ' and the function then returns an empty string. Otherwise the text before the first null
        ' is the long path.
        If GetLongPathName(sShortPath, sBuffer, sBuffer.Length) > 0 Then
            Return sBuffer.Substring(0, InStr(sBuffer, Chr(0)) - 1)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' This is the ANSI entry point, so the strings are marshalled as ANSI.
    ''' </summary>
    Public Declare Function GetLongPathName Lib "kernel32" Alias "GetLongPathNameA" (ByVal lpszShortPath As String, ByVal lpszLongPath As String, ByVal cchBuffer As Integer) As Integer

    ''' <summary>
    ''' The culture is only chosen when no form is open yet. Any UI culture starting with "de"
    ''' becomes de-CH, and every other one becomes fr-CH. It must be set before InitializeComponent
    ''' so that localized resources load in that language.
    ''' </summary>
    Public Sub New()
        'Read UI: https://stackoverflow.com/questions/550234/how-to-change-a-net-app-language-from-inside-the-program

        If Application.OpenForms.Count = 0 Then
            'erste Form wird geöffnet, currentuiculture kann geändert werden
            If System.Threading.Thread.CurrentThread.CurrentUICulture.Name.Substring(0, 2) = "de" Then
                myUICult = "de-CH"
            Else
                myUICult = "fr-CH"
            End If

            Select Case myUICult.Substring(0, 2)
                Case "de"
                    System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-CH")
                Case "fr"
                    System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fr-CH")
            End Select
        End If

        InitializeComponent()
        ' Resources are looked up as <namespace>.Resources in the executing assembly.
        myRM = New Resources.ResourceManager(Me.GetType.Namespace & ".Resources", Reflection.Assembly.GetExecutingAssembly())

    End Sub

    Private Sub BtnGerman_Click(sender As Object, e As EventArgs) Handles btnGerman.Click
        Dim frm As frmCircle = LocalizedForm("de-CH")
        If frm IsNot Nothing Then
            myUICult = "de-CH"
            frm.Show()
            Me.Close()
        End If
    End Sub

    Private Sub BtnFrench_Click(sender As Object, e As EventArgs) Handles btnFrench.Click
        Dim frm As frmCircle = LocalizedForm("fr-CH")
        If frm IsNot Nothing Then
            frm.Show()
            myUICult = "fr-CH"
            Me.Close()
        End If
    End Sub

    Private Function LocalizedForm(ByVal locale_name As String) As frmCircle
        ' Before the form has been created, no language switch happens and the caller does
        ' nothing.
        If Not Me.Created Then Return Nothing
        Dim newCulture As New CultureInfo(locale_name)
        ' The thread culture is changed while this form is still open. The new instance's
        ' constructor therefore skips its own choice and builds its controls in the culture set
        ' here.
        System.Threading.Thread.CurrentThread.CurrentUICulture = newCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = newCulture
        ' Copying Location makes the replacement form appear where the current one is.
        Return New frmCircle With {
            .Location = Me.Location
        }
    End Function


End Class
