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

    ''' <summary>Opens the main window as the start screen does, in the given culture, on a fresh copy of the
    ''' database in the data folder that its Load uses (LocalApplicationData\TransSim 2.1, which Mono takes from
    ''' XDG_DATA_HOME). The caller closes it with CloseQuietly.</summary>
    Public Function OpenMainWindow(Optional ByVal culture As String = "de-CH") As frmMain
        Dim dataHome As String = Path.Combine(Path.GetTempPath(), "TransSimHome_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dataHome, "TransSim 2.1"))
        File.Copy(FindBuiltDatabase(), Path.Combine(dataHome, "TransSim 2.1", "TransSim.sqlite"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
        UseCulture(culture)
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Sets the culture as the start screen does: myUICult, the thread's cultures and myRM.</summary>
    Public Sub UseCulture(ByVal culture As String)
        TransSim.Globals.myUICult = culture
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(culture)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        TransSim.Globals.myRM = New Resources.ResourceManager("TransSim.Resources", GetType(frmMain).Assembly)
    End Sub

    Private ReadOnly answering As New List(Of Timer)

    ''' <summary>Answers every message box the code under test opens from now on (in place of an earlier answer), as a user would click, so that a
    ''' test never waits on it. Returns the list that collects the titles of the boxes answered.</summary>
    Public Function AnswerMessageBoxes(ByVal answer As DialogResult) As List(Of String)
        Dim titles As New List(Of String)
        answering.ForEach(Sub(t) t.Dispose())
        answering.Clear()
        Dim timer As New Timer With {.Interval = 50}
        answering.Add(timer)
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           titles.Add(f.Text)
                                           f.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return titles
    End Function

    ''' <summary>Lets the form handle what is queued, as between a user's keystrokes.</summary>
    Public Sub Pump()
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>Types a value into a cell and leaves it with the Tab key, as the keyboard does.</summary>
    Public Sub TypeInto(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String, ByVal text As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Pump()
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.NotifyCurrentCellDirty(True)
        GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {Keys.Tab})
        Pump()
    End Sub

    ''' <summary>Opens a combo box cell's list and picks an item by its name; the list closes as after a click on
    ''' the item. Returns the name the list opened on.</summary>
    Public Function PickByName(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String, ByVal name As String) As String
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Pump()
        grid.BeginEdit(True)
        Dim combo As ComboBox = CType(grid.EditingControl, ComboBox)
        Dim openedOn As String = combo.Text
        combo.SelectedIndex = combo.FindStringExact(name)
        GetType(ComboBox).GetMethod("OnDropDownClosed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(combo, {EventArgs.Empty})
        Pump()
        Return openedOn
    End Function

    ''' <summary>Closes a form without the questions of its closing handlers.</summary>
    Public Sub CloseQuietly(ByVal form As Form)
        answering.ForEach(Sub(t) t.Dispose())
        answering.Clear()
        form.Dispose()
        Application.DoEvents()
    End Sub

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
