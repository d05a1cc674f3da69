Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>The run from the main window's Calculation tab and the results window it opens.</summary>
Public Class ResultsWindowTests

    ''' <summary>
    ''' Two runs in two cultures. A new model run in French must finish without interruption. Then
    ''' the second example is run in German and a timer clicks the button a second time to stop it,
    ''' and the button's image index is followed through running, stopped, hovered and left.
    ''' </summary>
    <Fact>
    Public Sub SimulateOwnModelAndExample_SecondClickStopsTheRun_ButtonImagesFollow()
        ' The culture passed here sets the language of every text the asserts compare, so the
        ' French strings below only match in this window.
        Dim main As frmMain = TestDatabase.OpenMainWindow("fr-CH")
        Try
            ' The new model becomes the selected one, so the run below simulates it. An ID above
            ' 42 shows that it is a new row and not one of the two examples.
            main.NeuesModellToolStripMenuItem.PerformClick()
            Dim graph As frmGraph = Simulate(main)
            Assert.True(graph.myModelData.ModelID > 42)
            Assert.Equal("TransSim 2.1 Résultats: " & graph.myModelData.ModelName, graph.lblModel.Text)
            Assert.True(graph.mySimulationData.gNumberOfPoints > 0)
            ' A run left to finish has no interruption mark in the info box.
            Assert.DoesNotContain("interrompue", graph.myInfoBox.Text)
            ' The results window is closed inside the Try, and the Finally closes the main window
            ' even when an assert fails, so no window outlives the test.
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try

        ' The variable is reused for a fresh main window, so the Finally below closes this second
        ' one.
        main = TestDatabase.OpenMainWindow("de-CH")
        Try
            ' Selecting the tree node loads that model, and DoEvents lets the selection's handlers
            ' finish before the run starts.
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1)
            Application.DoEvents()
            ' A second click while the run goes on (the run pumps messages) stops it.
            Dim imageWhileRunning As Integer = -1
            ' This is a Windows Forms timer, so Tick only runs on the UI thread while messages are
            ' pumped. Simulate's click blocks until the run returns, so the ticks happen inside
            ' the run.
            Dim timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       ' Ticks that come before the button shows index 12 or more
                                       ' return without acting, so the stopping click only comes
                                       ' once the run has visibly started.
                                       If main.cmdSimulate.ImageIndex < 12 Then Exit Sub
                                       ' The timer is stopped first so the stopping click is sent
                                       ' exactly once and no later tick starts a new run.
                                       timer.Stop()
                                       ' The index is recorded here because by the time Simulate
                                       ' returns the button already shows its idle image again.
                                       imageWhileRunning = main.cmdSimulate.ImageIndex
                                       main.cmdSimulate.PerformClick()
                                   End Sub
            timer.Start()
            ' Even after being stopped, the run still opens its results window, and Simulate
            ' returns that window.
            Dim graph As frmGraph = Simulate(main)
            Assert.InRange(imageWhileRunning, 12, 13)
            ' After a stopped run the button is back on index 10, the same index the pointer's
            ' leaving restores below.
            Assert.Equal(10, main.cmdSimulate.ImageIndex)
            Assert.Equal("TransSim 2.1 Ergebnisse: 2: CB", graph.lblModel.Text)
            ' The German info box marks the stopped run, whereas the French box of the finished
            ' run had no such mark.
            Assert.Contains("(abgebrochen)", graph.myInfoBox.Text)
            ' The mouse handlers are private, so Handler finds them by name and they are invoked
            ' directly with a synthetic event: hovering must switch the button to index 11 and
            ' leaving must switch it back to 10.
            Handler(main, "CmdSimulate_MouseMove").Invoke(main, {main.cmdSimulate, New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
            Assert.Equal(11, main.cmdSimulate.ImageIndex)
            Handler(main, "CmdSimulate_MouseLeave").Invoke(main, {main.cmdSimulate, EventArgs.Empty})
            Assert.Equal(10, main.cmdSimulate.ImageIndex)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>
    ''' The results window is a default instance. A second run disposes the first window and opens a
    ''' new one, and closing the main window takes the remaining one with it.
    ''' </summary>
    <Fact>
    Public Sub ASecondRunReplacesTheOpenResultsWindow_WhichClosesWithTheMainWindow()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.NeuesModellToolStripMenuItem.PerformClick()
            ' first holds the window the new model's run opened; the next run must dispose it
            ' rather than reuse it.
            Dim first As frmGraph = Simulate(main)
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(0)
            Application.DoEvents()
            ' Simulate reads the default instance again, and after the first window is disposed
            ' that is a new form, so first and second are different objects.
            Dim second As frmGraph = Simulate(main)
            Assert.True(first.IsDisposed)
            Assert.Equal("TransSim 2.1 Ergebnisse: 1: Per", second.lblModel.Text)
            ' Any message box the main window shows while closing is answered Yes, so Close does
            ' not wait for a user.
            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.Close()
            ' DoEvents lets the close finish, so the results window's disposal can be checked
            ' right after.
            Application.DoEvents()
            Assert.True(second.IsDisposed)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>
    ''' The model selected when the window opens (the Per example, going by the label) is run in
    ''' French, and each part of the results window is checked against the run's own data.
    ''' </summary>
    <Fact>
    Public Sub FiveChartsTablesAndInfoBoxWithRunTimeAndMassBalance_InFrench()
        Dim main As frmMain = TestDatabase.OpenMainWindow("fr-CH")
        Try
            Dim graph As frmGraph = Simulate(main)
            Dim run As Globals.SimulationData = graph.mySimulationData
            ' The order of the chart areas is checked, not only their names.
            Assert.Equal({"ChartGW0", "ChartFlux", "ChartSource", "ChartTransfer", "ChartProfil"}, graph.myChart.ChartAreas.Select(Function(a) a.Name).ToArray())
            For Each area In graph.myChart.ChartAreas
                ' Each area needs at least one series bound to it that holds points, so an empty
                ' chart area fails.
                Assert.Contains(graph.myChart.Series, Function(s) s.ChartArea = area.Name AndAlso s.Points.Count > 0)
            Next
            Assert.Equal("Temps (années)", graph.myChart.ChartAreas("ChartGW0").AxisX.Title)
            ' Both binding sources list the three rows the Per example holds for its layers and
            ' its contamination layers.
            Assert.Equal(3, graph.TblLayerBindingSource.Count)
            Assert.Equal(3, graph.TblContaminationLayersBindingSource.Count)
            Assert.Equal("TransSim 2.1 Résultats: 1: Per", graph.lblModel.Text)
            Assert.Contains("  Temps de calcul: ", graph.myInfoBox.Text)
            ' The expected lines are built from the run's own values with the same 0.00e0 format,
            ' so the box must show exactly these numbers, indented four spaces under the two-space
            ' header line.
            Assert.Contains("    Masse au début = " & run.mass0.ToString("0.00e0") & " g", graph.myInfoBox.Text)
            Assert.Contains("    Flux massique (insat.->sat.) = " & run.massFlux.ToString("0.00e0") & " g", graph.myInfoBox.Text)
            Assert.Contains("    Perte de masse = " & run.massLoss.ToString("0.00e0") & " g (" & run.massLossPercent.ToString("0.00") & "%)", graph.myInfoBox.Text)
            ' The loss is what the balance leaves over. For example, mass0 100, rain 5,
            ' unsaturated 80 and flux 20 g give a loss of 5 g; the values are compared to six
            ' decimal places.
            Assert.Equal(run.mass0 + run.massRain - run.massInsat - run.massFlux, run.massLoss, 6)
            Assert.True(run.mass0 > 0)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>
    ''' Each entry of the concentration selector redraws the profile area from its own array.
    ''' Indexes 0 to 3 must draw Ctot, Cs, Cw and Ca in that order, matching the profiles list.
    ''' </summary>
    <Fact>
    Public Sub ProfileSelectorDrawsCtotCsCwAndCa()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim graph As frmGraph = Simulate(main)
            Dim run As Globals.SimulationData = graph.mySimulationData
            Dim profiles As New List(Of Double(,)) From {run.gConcProfilesCtot, run.gConcProfilesCs, run.gConcProfilesCw, run.gConcProfilesCa}
            ' The eleventh profile drawn is expected at column 10·Int(n/10). With 137 points that
            ' is column 130, not the last sample.
            Dim lastColumn As Integer = 10 * Int(run.gNumberOfPoints / 10)
            ' Counting down ends on index 0, so the final check finds the selector back on Ctot.
            For index As Integer = 3 To 0 Step -1
                graph.ToolStripComboBoxConcentration.SelectedIndex = index
                Dim drawn = graph.myChart.Series.Where(Function(s) s.ChartArea = "ChartProfil").ToList()
                ' Finding eleven series after every selection shows that a redraw replaces the
                ' previous profiles instead of adding to them.
                Assert.Equal(11, drawn.Count)
                Assert.Equal(graph.ToolStripComboBoxConcentration.Items(index).ToString(), graph.myChart.ChartAreas("ChartProfil").AxisX.Title)
                ' Concentration is on the X axis, so the deepest node's point, at index gNx, must
                ' carry that profile's concentration as its X value.
                Assert.Equal(profiles(index)(run.gNx, lastColumn), drawn(10).Points(run.gNx).XValue)
            Next
            Assert.StartsWith("Ctot", graph.myChart.ChartAreas("ChartProfil").AxisX.Title)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub ClickOnAChartShowsTheAxisValuesInTheStatusBar()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim graph As frmGraph = Simulate(main)
            ' The click is read against the chart as last painted.
            Application.DoEvents()
            graph.myChart.Refresh()
            Dim area = graph.myChart.ChartAreas("ChartGW0")
            ' Chart area positions are percentages of the chart's size, so the centre in pixels is
            ' size·(start + extent/2)/100. For a width of 800, X 5 and extent 40 this gives x =
            ' 200.
            Dim x As Integer = CInt(graph.myChart.Width * (area.Position.X + area.Position.Width / 2) / 100)
            Dim y As Integer = CInt(graph.myChart.Height * (area.Position.Y + area.Position.Height / 2) / 100)
            ' OnMouseDown is protected on Control, so it is called through reflection. This raises
            ' the chart's MouseDown as a left click at that point would.
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(graph.myChart, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
            ' The status text has two parts, each made of an axis title, an equals sign and the
            ' value at the click, joined by a spaced slash.
            Dim parts As String() = graph.ToolStripStatusLabel1.Text.Split({" / "}, StringSplitOptions.None)
            Assert.Equal(2, parts.Length)
            Assert.StartsWith(area.AxisX.Title & "=", parts(0))
            Assert.StartsWith(area.AxisY.Title & "=", parts(1))
            ' The X value follows the title and its equals sign, and it is parsed with the current
            ' culture.
            Dim years As Double = Double.Parse(parts(0).Substring(area.AxisX.Title.Length + 1))
            ' A click in the middle of the time axis lands well inside the scenario, at least one
            ' year from either end.
            Assert.InRange(years, 1.0, graph.myModelData.ScenarioTime - 1.0)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>
    ''' The run is exported as CSV through the menu handler, and both files it writes are checked:
    ''' the time series and the profiles file beside it, named with _profiles added.
    ''' </summary>
    <Fact>
    Public Sub CsvExportWritesTheTimeSeriesAndTheProfiles()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim graph As frmGraph = Simulate(main)
            Dim run As Globals.SimulationData = graph.mySimulationData
            ' UseFreshCopy returns a directory here, and the export file is placed in it.
            Dim file As String = Path.Combine(TestDatabase.UseFreshCopy(), "run.csv")
            SaveAs(graph, "ExportAlscsvToolStripMenuItem_Click", file)
            Dim series As String() = IO.File.ReadAllLines(file)
            Assert.Equal(Globals.myRM.GetString("strCSVHeader"), series(0))
            ' The file holds a header plus one line for each sample from 0 to n; with 100 points
            ' that makes 102 lines.
            Assert.Equal(run.gNumberOfPoints + 2, series.Length)
            ' The last line holds sample n as six fields split at semicolons, with the groundwater
            ' concentration in field 1 and the flux in field 2.
            Dim last As String() = series(run.gNumberOfPoints + 1).Split(";"c)
            Assert.Equal(6, last.Length)
            Assert.Equal(run.gConcGW0(run.gNumberOfPoints), Double.Parse(last(1)), 10)
            Assert.Equal(run.gFlux(run.gNumberOfPoints), Double.Parse(last(2)), 6)
            Dim profiles As String() = IO.File.ReadAllLines(Path.Combine(Path.GetDirectoryName(file), "run_profiles.csv"))
            Assert.Equal(Globals.myRM.GetString("strCSVHeaderProfile"), profiles(0))
            ' The file holds eleven profiles of gNx + 1 depth nodes each, plus the header; with
            ' gNx 99 that makes 1101 lines.
            Assert.Equal(11 * (run.gNx + 1) + 1, profiles.Length)
            ' The first data line is node 0 of the first profile, with Ctot in field 2 and Ca in
            ' field 6.
            Dim first As String() = profiles(1).Split(";"c)
            Assert.Equal(run.gConcProfilesCtot(0, 0), Double.Parse(first(2)), 10)
            Assert.Equal(run.gConcProfilesCa(0, 0), Double.Parse(first(6)), 10)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>
    ''' The run is exported as an .xls workbook and read back with NPOI's HSSF reader to check its
    ''' two sheets.
    ''' </summary>
    <Fact>
    Public Sub ExcelExportWritesTwoSheets()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim graph As frmGraph = Simulate(main)
            Dim run As Globals.SimulationData = graph.mySimulationData
            Dim file As String = Path.Combine(TestDatabase.UseFreshCopy(), "run.xls")
            SaveAs(graph, "ExportAlsxmlToolStripMenuItem_Click", file)
            Dim book As NPOI.HSSF.UserModel.HSSFWorkbook
            ' The stream is closed before the asserts so the file is not left open.
            Using stream As New FileStream(file, FileMode.Open, FileAccess.Read)
                book = New NPOI.HSSF.UserModel.HSSFWorkbook(stream)
            End Using
            Assert.Equal(2, book.NumberOfSheets)
            Dim series = book.GetSheet(Globals.myRM.GetString("strXLSSheetSoil"))
            Assert.Equal(Globals.myRM.GetString("strFileHeaderTime"), series.GetRow(0).GetCell(0).StringCellValue)
            ' LastRowNum is zero based: the header is row 0 and samples 0 to n are rows 1 to n +
            ' 1.
            Assert.Equal(run.gNumberOfPoints + 1, series.LastRowNum)
            ' Comparing numeric cells exactly shows that the values are written as numbers, not as
            ' text.
            Assert.Equal(run.gFlux(run.gNumberOfPoints), series.GetRow(run.gNumberOfPoints + 1).GetCell(2).NumericCellValue)
            Dim profiles = book.GetSheet("Profile")
            Assert.Equal("Ca / mg/l", profiles.GetRow(0).GetCell(5).StringCellValue)
            ' The profile rows follow the CSV layout: eleven blocks of gNx + 1 nodes below the
            ' header.
            Assert.Equal(11 * (run.gNx + 1), profiles.LastRowNum)
            Assert.Equal(run.gConcProfilesCw(0, 0), profiles.GetRow(1).GetCell(4).NumericCellValue)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>
    ''' The page setup the results window prepares is checked, its page is printed through a preview
    ''' controller instead of a printer, and then the preview is opened and closed.
    ''' </summary>
    <Fact>
    Public Sub PageSettingsAndThePrintedPages()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim graph As frmGraph = Simulate(main)
            Dim settings As PageSettings = graph.myPageSetupDialog.Document.DefaultPageSettings
            Assert.True(settings.Landscape)
            ' Margins are in hundredths of an inch, so 50 is half an inch.
            Assert.Equal(50, settings.Margins.Left)
            Assert.Equal("TransSim 2 results - 1: Per", graph.myPrintDocument.DocumentName)
            ' The print button prints without a dialog; the pages are taken as the preview takes them.
            Dim pages As New PreviewPrintController
            ' PreviewPrintController renders pages into images held in memory. Assigning it before
            ' the print handler runs keeps the pages away from any printer.
            Dim landscape As New List(Of Boolean)
            ' Each printed page adds whether it is wider than tall, so the list also counts the
            ' pages.
            AddHandler graph.myPrintDocument.PrintPage, Sub(sender, e) landscape.Add(e.PageBounds.Width > e.PageBounds.Height)
            graph.myPrintDocument.PrintController = pages
            Handler(graph, "ToolStripPrintButton_Click").Invoke(graph, {graph.ToolStripPrintButton, EventArgs.Empty})
            Assert.Equal({True}, landscape.ToArray())
            ' The preview's page is landscape as well.
            Dim page As Image = Assert.Single(pages.GetPreviewPageInfo()).Image
            Assert.True(page.Width > page.Height)
            ' The preview, closed again, leaves no hidden window that would keep the program running when it ends.
            Dim preview As Form = graph.myPrintPreviewDialog
            ' The preview is shown modally, so the invoke below blocks. This timer closes the
            ' preview once it is visible, which lets the invoke return.
            Dim timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       If Not preview.Visible Then Exit Sub
                                       timer.Stop()
                                       preview.Close()
                                   End Sub
            timer.Start()
            Handler(graph, "PrintPreviewToolStripMenuItem_Click").Invoke(graph, {Nothing, EventArgs.Empty})
            ' Every form still open must be visible, so any hidden leftover fails here.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) Not f.Visible)
            TestDatabase.CloseQuietly(graph)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ''' <summary>Runs the selected model from the Calculation tab as a click on cmdSimulate does and
    ''' returns the results window that the run opens.</summary>
    Private Function Simulate(ByVal main As frmMain) As frmGraph
        ' Switching to the Calculation tab and pumping messages lets the tab's handlers run before
        ' the click, as they would after a user's tab change.
        main.myTabControl.SelectedTab = main.tabCalculation
        Application.DoEvents()
        main.cmdSimulate.PerformClick()
        ' The results window is the project's default instance, so after the click this reference
        ' is the window the run opened.
        Dim graph As frmGraph = TransSim.My.MyProject.Forms.frmGraph
        ' This polls up to 100 times, pumping messages and sleeping 20 ms each time, which gives
        ' about two seconds plus message handling before the assert fails.
        For i As Integer = 1 To 100
            If graph.Visible Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Assert.True(graph.Visible)
        Return graph
    End Function

    Private Function Handler(ByVal form As Form, ByVal name As String) As MethodInfo
        ' This finds a private instance method of the form by name. A wrong name gives Nothing,
        ' and the Invoke that follows throws, which fails the test.
        Return form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>Runs an export handler of the results window and answers its save dialog as a user
    ''' does: the file name typed into the dialog's name box, then its Save button.</summary>
    Private Sub SaveAs(ByVal graph As frmGraph, ByVal exportHandler As String, ByVal file As String)
        ' The export handler opens its save dialog modally and blocks. This timer polls every 50
        ' ms on the UI thread for the modal form that has an accept button, and fills that form
        ' in.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing)
                                   If dialog Is Nothing Then Exit Sub
                                   timer.Stop()
                                   ' Without its name box the dialog is cancelled, so that the test fails instead of waiting.
                                   Dim box As ComboBox = NameBox(dialog, graph.SaveFileDialog1.FileName)
                                   If box Is Nothing Then
                                       dialog.Close()
                                       Exit Sub
                                   End If
                                   ' The full path goes into the name box, so the file is saved
                                   ' where the test reads it afterwards.
                                   box.Text = file
                                   CType(dialog.AcceptButton, Button).PerformClick()
                               End Sub
        timer.Start()
        Try
            Handler(graph, exportHandler).Invoke(graph, {Nothing, EventArgs.Empty})
        Finally
            ' The timer is also stopped in the Finally, so a handler that throws or never shows a
            ' dialog does not leave a timer running into a later test.
            timer.Stop()
        End Try
    End Sub

    ' The dialog's file name box is the combo box that shows the name the program proposed.
    Private Function NameBox(ByVal parent As Control, ByVal proposed As String) As ComboBox
        ' The search is depth-first over nested controls. It returns the first combo box whose
        ' text equals the proposed name, or Nothing when none matches.
        For Each c As Control In parent.Controls
            If TypeOf c Is ComboBox AndAlso c.Text = proposed Then Return CType(c, ComboBox)
            Dim inner As ComboBox = NameBox(c, proposed)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Class
