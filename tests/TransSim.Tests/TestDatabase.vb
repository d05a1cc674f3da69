Imports System.IO

''' <summary>A fresh copy of the shipped database for each test.</summary>
Public Module TestDatabase

    ''' <summary>Copies the built TransSim.sqlite to a new temporary folder, points DataDirectory at that folder
    ''' (the adapters' connection string is data source=|DataDirectory|\TransSim.sqlite) and returns the folder.</summary>
    Public Function UseFreshCopy() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "TransSimTest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Copy(FindBuiltDatabase(), Path.Combine(folder, "TransSim.sqlite"))
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        Return folder
    End Function

    ' The build writes TransSim.sqlite into the program's output folder (src/bin/<Configuration>/net48);
    ' a copy beside the test assembly is taken first.
    Private Function FindBuiltDatabase() As String
        Dim here As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TransSim.sqlite")
        If File.Exists(here) Then Return here
        Dim dir As DirectoryInfo = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do While dir IsNot Nothing
            Dim bin As String = Path.Combine(dir.FullName, "src", "bin")
            If Directory.Exists(bin) Then
                Dim newest As String = Nothing
                For Each f As String In Directory.GetFiles(bin, "TransSim.sqlite", SearchOption.AllDirectories)
                    If newest Is Nothing OrElse File.GetLastWriteTimeUtc(f) > File.GetLastWriteTimeUtc(newest) Then newest = f
                Next
                If newest IsNot Nothing Then Return newest
            End If
            dir = dir.Parent
        Loop
        Throw New FileNotFoundException("TransSim.sqlite not found: build src/TransSim.vbproj first.")
    End Function

End Module
