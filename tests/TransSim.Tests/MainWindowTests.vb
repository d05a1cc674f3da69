''' <summary>
''' Drives the main window against the test database to check its tree, tab switching, field and
''' grid validation, save questions, import at start and closing. Most tests open the window with
''' TestDatabase.OpenMainWindow and close it in a Finally through TestDatabase.CloseQuietly, so a
''' failing assert still closes it. The answers to message boxes are queued before the action that
''' raises them; AnswerMessageBoxes returns the list of questions asked, so a test can count them.
''' What was written is checked by filling a new data table from the database through its table
''' adapter, not by reading the window's own dataset.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub TreeHoldsExamplesAndOwnModels_AndSelectionFiltersEveryTab()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' The tree's first root holds two groups: the first child lists the examples and the
            ' second the user's own models. A fresh database has two examples and no own models.
            Dim examples As TreeNode = main.myTreeView.Nodes(0).Nodes(0)
            Assert.Equal({"1: Per", "2: CB"}, examples.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal(0, main.myTreeView.Nodes(0).Nodes(1).Nodes.Count)
            ' The children of a model node stand for its tabs (0 soil, 1 contamination, 2
            ' scenario). Selecting the second child of example 2 switches to the contamination tab
            ' and loads that model into every tab.
            main.myTreeView.SelectedNode = examples.Nodes(1).Nodes(1)
            Application.DoEvents()
            Assert.Same(main.tabContamination, main.myTabControl.SelectedTab)
            Assert.Equal("2: CB", main.ModelNameTextBox.Text)
            ' Both binding sources are filtered to example 2's five rows, although only the
            ' contamination tab is shown, so the selection filters the bindings of the hidden tabs
            ' too.
            Assert.Equal(5, main.TblLayerBindingSource.Count)
            Assert.Equal(5, main.TblContaminationLayersBindingSource.Count)
            Assert.Equal("200", main.ContAreaTextBox.Text)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub LeavingTheModelTabAsksToSave_AndTheTreeShowsTheNewName()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' The model tab is selected and the name box focused before typing, so the window
            ' treats the new name as an edit on that tab.
            main.myTabControl.SelectedTab = main.tabModel
            main.ModelNameTextBox.Focus()
            main.ModelNameTextBox.Text = "1: Per neu"
            Application.DoEvents()
            ' The Yes is queued before the tab changes, because leaving the model tab is what asks
            ' whether to save.
            Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.myTabControl.SelectedTab = main.tabSoil
            main.GWvTextBox.Focus()
            ' Several rounds of DoEvents with short sleeps let the tab change, the focus move, the
            ' save question and the write all run before the asserts.
            For i As Integer = 1 To 10
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next
            ' Leaving the tab asks exactly one question.
            Assert.Single(asked)
            ' The example's tree node takes the new name after the save.
            Assert.Equal("1: Per neu", main.myTreeView.Nodes(0).Nodes(0).Nodes(0).Text)
            Dim stored As New TransSimDataSet.tblModelDataTable
            ' A new table filled from the database shows that the name was written and not only
            ' held in the window's dataset. The renamed example has ID 41.
            Call New TransSimDataSetTableAdapters.tblModelTableAdapter().Fill(stored)
            Assert.Equal("1: Per neu", stored.FindByID(41).ModelName)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub AModelFileGivenAtStartIsImportedWhenTheWindowIsShown()
        ' A GUID in the name keeps the file unique; the tree later names the imported model after
        ' this file name without its extension.
        Dim file As String = Path.Combine(Path.GetTempPath(), "Beim Start " & Guid.NewGuid().ToString("N") & ".trs")
        IO.File.WriteAllLines(file, {"1", """GW"", 2, 0.001, 0, 0", """GW"", 1.44, 0.001, 0, 5, 0", "1", "0, 1, 0, 10",
                                     """Tetrachlorethen (Per)""", "100, 0", "1000, 0.5", "10, 0, 10, 0, 1, #FALSE#", "#FALSE#", "Datei beim Start"})
        ' The file to load is set in the global before the window opens, because the import
        ' happens when the window is shown. The Finally resets it to empty so that later windows
        ' start without an import.
        TransSim.Globals.myFileToLoad = file
        Dim main As frmMain = Nothing
        Try
            main = TestDatabase.OpenMainWindow()
            Dim own As TreeNodeCollection = main.myTreeView.Nodes(0).Nodes(1).Nodes
            ' The imported model lands in the own-models group as its only entry.
            Assert.Equal(1, own.Count)
            Assert.Equal(Path.GetFileNameWithoutExtension(file), own(0).Text)
        Finally
            TransSim.Globals.myFileToLoad = String.Empty
            If main IsNot Nothing Then TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub DeletingAnOwnModelWithSeveralLayersLeavesTheModelsThatRemain()
        ' Example 2 as a model file, with its five layers and five contaminated layers.
        Dim file As String = Path.Combine(Path.GetTempPath(), "cb " & Guid.NewGuid().ToString("N") & ".trs")
        IO.File.WriteAllLines(file, {"5", """ML"", 2, 0.008, 0, 0", """ML"", 3, 0.006, 0, 0", """GM"", 6, 0.004, 0, 0", """GM"", 8, 0.002, 0, 0",
                                     """GP"", 12, 0.002, 0, 0", """GW"", 2.9, 0.001, 0, 5, 0", "5", "1, 1.5, 0, 400", "1.5, 2, 0, 350", "2, 3, 0, 220",
                                     "3, 4, 0, 40", "4, 5.5, 0, 20", """Chlorbenzol""", "200, 0", "1200, 0.2", "100, 0, 25, 0, 2.5, #FALSE#", "cb"})
        TransSim.Globals.myFileToLoad = file
        Dim main As frmMain = Nothing
        Try
            main = TestDatabase.OpenMainWindow()
            ' A new model is added first, so that one own model remains once the imported one is
            ' deleted.
            main.NeuesModellToolStripMenuItem.PerformClick()
            ' The imported model is still the first own model; its first child is its soil node.
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(1).Nodes(0)
            TestDatabase.Pump()
            ' The grid's row count includes the new-row line, hence the minus one. Five rows show
            ' that the imported model's layers are bound.
            Assert.Equal(5, main.dgvSoil.Rows.Count - 1)
            Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            ' Deleting asks one question, answered Yes. Afterwards only the new model is left, and
            ' it is the one loaded into the model tab.
            main.ModellLöschenToolStripMenuItem.PerformClick()
            TestDatabase.Pump()
            Assert.Single(asked)
            Assert.Equal({"Neues Modell"}, main.myTreeView.Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal("Neues Modell", main.ModelNameTextBox.Text)
        Finally
            TransSim.Globals.myFileToLoad = String.Empty
            If main IsNot Nothing Then TestDatabase.CloseQuietly(main)
            ' The temporary model file is removed even when an assert fails.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub GradientFollowsVelocityAndSoilType()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' The first child of example 2 is its soil node, which shows the groundwater gradient
            ' in GWi.
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1).Nodes(0)
            Application.DoEvents()
            ' Example 2 lies in soil type 1 (5e-3 m/s, porosity 0.3) with 2.9 m/d: a gradient of about 0.00201.
            Assert.Equal(2.9 / 86400 * 0.3 / 0.005, CDbl(main.GWi.Text), 10)
            ' Setting the velocity text updates GWi without pumping events.
            main.GWvTextBox.Text = "5.8"
            Assert.Equal(5.8 / 86400 * 0.3 / 0.005, CDbl(main.GWi.Text), 10)
            ' The expected value for soil type 3 takes its porosity and permeability from the soil
            ' type table, so it follows whatever the database holds for that type.
            Dim other As TransSimDataSet.tblSoilTypeRow = main.TransSimDataSet.tblSoilType.FindByID(3)
            main.IDSoilTypeComboBox.SelectedValue = 3L
            Application.DoEvents()
            Assert.Equal(5.8 / 86400 * other.POROSITY / other.PERMEABILI, CDbl(main.GWi.Text), 8)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub SoilTypesArePickedByName_AndALayerTypedIntoTheNewRowLineIsSaved()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
            Pump()
            Dim grid As DataGridView = main.dgvSoil
            ' shown reads the formatted values of the first three rows of a column, so the soil
            ' type column is checked by the names it displays, not by its IDs.
            Dim shown = Function(column As String) Enumerable.Range(0, 3).Select(Function(i) CStr(grid.Rows(i).Cells(column).FormattedValue)).ToArray()
            Assert.Equal({"OL", "OL", "GM"}, shown("IDSoilType"))
            Assert.Equal({"0", "1", "3"}, shown("TiefeVon"))
            ' The second layer becomes SM; its list opens on its own soil type.
            Assert.Equal("OL", PickByName(grid, 1, "IDSoilType", "SM"))
            ' A new layer is typed into the new-row line: 8 m, SM.
            TypeInto(grid, grid.NewRowIndex, "TiefeBis", "8")
            ' The soil type is picked on the current cell's row, which is the row the depth was
            ' just typed into.
            PickByName(grid, grid.CurrentCell.RowIndex, "IDSoilType", "SM")
            ' Leaving the soil tab for the contamination tab raises one save question, answered
            ' Yes.
            Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.myTabControl.SelectedTab = main.tabContamination
            Pump()
            Assert.Single(asked)
            Dim stored As New TransSimDataSet.tblLayerDataTable
            Call New TransSimDataSetTableAdapters.tblLayerTableAdapter().Fill(stored)
            ' Each stored layer of model 41, sorted by depth, is read as "ID depth soil type".
            ' Both layers set to SM store soil type 7, and the typed layer is stored as a new row
            ' with ID 9 at 8 m.
            Assert.Equal({"6 1 11", "7 3 7", "8 6 3", "9 8 7"}, stored.Select("IDModel=41", "LayerDepth").Select(Function(r) String.Join(" ", r("ID"), r("LayerDepth"), r("IDSoilType"))).ToArray())
            ' After the save the grid still shows names: SM for the changed second layer, with the
            ' other two unchanged.
            Assert.Equal({"OL", "SM", "GM"}, shown("IDSoilType"))
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub AContaminationLayersUnitIsPickedByNameAndSaved()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(0).Nodes(1)
            Pump()
            Dim grid As DataGridView = main.dgvContamination
            ' unitOf looks up the name of a concentration type by its ID in the dataset, the same
            ' table that feeds the grid's list.
            Dim unitOf = Function(id As Long) CType(main.TransSimDataSet.tblConcType.Select("ID=" & id)(0)("ConcType"), String)
            Assert.Equal(unitOf(0), grid.Rows(0).Cells("IDConcType").FormattedValue)
            Assert.Equal(unitOf(0), PickByName(grid, 0, "IDConcType", unitOf(2)))
            ' Moving the current cell to another row ends the edit of row 0, so the pick is
            ' committed before the tab change.
            grid.CurrentCell = grid.Rows(1).Cells("ContTo")
            Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.myTabControl.SelectedTab = main.tabScenario
            Pump()
            Assert.Single(asked)
            Dim stored As New TransSimDataSet.tblContaminationLayersDataTable
            Call New TransSimDataSetTableAdapters.tblContaminationLayersTableAdapter().Fill(stored)
            ' The edited row, ID 6, stores the ID of the type that was picked, 2.
            Assert.Equal(2L, stored.Select("ID=6")(0)("IDConcType"))
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub SiteSetsThePrecipitation_AndTheScenarioTypeEnablesItsFields()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' The third child of example 2 is its scenario node.
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1).Nodes(2)
            Application.DoEvents()
            ' With the stored scenario type, preferential flux can be switched on and upward
            ' diffusion cannot. GroupBox1 follows the preferential flux box and stays disabled
            ' while that box is unchecked.
            Assert.True(main.ScePreferentialFluxCheckBox.Enabled)
            Assert.False(main.SceDiffusionUpwardsCheckBox.Enabled)
            Assert.False(main.GroupBox1.Enabled)
            main.ScePreferentialFluxCheckBox.Checked = True
            Assert.True(main.GroupBox1.Enabled)
            ' Scenario type 1 reverses this: upward diffusion becomes available, while
            ' preferential flux and its group are disabled.
            main.SceTypeComboBox.SelectedValue = 1L
            Assert.True(main.SceDiffusionUpwardsCheckBox.Enabled)
            Assert.False(main.ScePreferentialFluxCheckBox.Enabled)
            Assert.False(main.GroupBox1.Enabled)

            main.PrecipitationComboBox.Focus()
            ' The first site that has a precipitation is picked, so that the text box has a value
            ' to take over.
            Dim site As DataRowView = main.PrecipitationComboBox.Items.Cast(Of DataRowView).First(Function(r) r("Precipitation").ToString <> "")
            main.PrecipitationComboBox.SelectedItem = site
            Assert.Equal(site("Precipitation").ToString, main.ScePrecipitationTextBox.Text)

            ' A site picked from the open list sets the precipitation as well; it stays, is saved on leaving the tab
            ' (one question) and is the precipitation of the next run.
            main.SceTimeTextBox.Focus()
            main.PrecipitationComboBox.DroppedDown = True
            main.PrecipitationComboBox.SelectedItem = main.PrecipitationComboBox.Items.Cast(Of DataRowView).First(Function(r) r("Postcode").ToString = "4102")
            main.PrecipitationComboBox.DroppedDown = False
            main.SceXobsTextBox.Focus()
            Pump()
            ' The site with postcode 4102 carries 842 in the test data; the value is still in the
            ' box after focus has moved on.
            Assert.Equal("842", main.ScePrecipitationTextBox.Text)
            Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.myTabControl.SelectedTab = main.tabCalculation
            Pump()
            Assert.Single(asked)
            Dim stored As New TransSimDataSet.tblScenarioDataTable
            Call New TransSimDataSetTableAdapters.tblScenarioTableAdapter().Fill(stored)
            ' The scenario row stores both the precipitation and the site's value, 4.
            Assert.Equal({842.0, 4.0}, {CDbl(stored.FindByID(42)("ScePrecipitaton")), CDbl(stored.FindByID(42)("Site"))})
            ' Parameters shows that the simulation receives the saved precipitation.
            Assert.Equal(842.0, Parameters(main, 42).Precipitation)

            ' A precipitation typed by hand belongs to no site with a precipitation of its own (Mono's list falls back
            ' on its first entry, the own input): the row stores the list's choice, and the next run names no such site.
            main.myTabControl.SelectedTab = main.tabScenario
            main.ScePrecipitationTextBox.Focus()
            ' The value is typed one character at a time, as a user would type it, so each step
            ' raises a text change.
            For Each typed As String In {"1", "10", "100", "1000"}
                main.ScePrecipitationTextBox.Text = typed
            Next
            main.myTabControl.SelectedTab = main.tabCalculation
            Pump()
            Call New TransSimDataSetTableAdapters.tblScenarioTableAdapter().Fill(stored)
            ' The stored site is whatever the list holds as its selected value, or empty when it
            ' holds Nothing.
            Assert.Equal({"1000", If(main.PrecipitationComboBox.SelectedValue, "").ToString}, {stored.FindByID(42)("ScePrecipitaton").ToString, stored.FindByID(42)("Site").ToString})
            ' After typing a value by hand, no site name appears in the scenario description given
            ' to the simulation.
            Assert.DoesNotContain("Binningen", Parameters(main, 42).ScenarioDescription)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    ' What the main window hands the simulation for a model, as the simulate button reads it.
    Private Shared Function Parameters(ByVal main As frmMain, ByVal model As Integer) As TransSimModel
        Dim myModel As New TransSimModel
        ' The layer and contamination counts of the model's rows in the dataset are handed to the
        ' model first; GetParameters then reads the model by its ID.
        myModel.initializeLayers(main.TransSimDataSet.tblLayer.Select("IDModel=" & model).Length)
        myModel.InitializeContamination(main.TransSimDataSet.tblContaminationLayers.Select("IDModel=" & model).Length)
        main.GetParameters(myModel, model)
        Return myModel
    End Function

    <Fact>
    Public Sub TheMacroporesSoilTypeReachesTheSimulation_AlsoAfterTheExamplesAreRestored()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1).Nodes(2)
            Pump()
            main.ScePreferentialFluxCheckBox.Checked = True
            main.ScePFLayerNameComboBox.Focus()
            ' Soil type 7 is set for the macropores, and focus moves on so that the choice is
            ' committed before the save.
            main.ScePFLayerNameComboBox.SelectedValue = 7L
            main.ScePFFluxFocTextBox.Focus()
            Pump()
            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.myTabControl.SelectedTab = main.tabCalculation
            Pump()
            ' The simulation receives the soil type's ID, not its name.
            Assert.Equal(7, Parameters(main, 42).ScenarioPFLayerType)
            ' The restored examples hold the macropores' soil type by its ID, as everything that reads it does.
            main.BeispielmodelleWiederherstellenToolStripMenuItem.PerformClick()
            Pump()
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1).Nodes(2)
            Pump()
            ' Restoring reloads the example, so preferential flux is checked again before the
            ' parameters are read; the restored example carries soil type 1.
            main.ScePreferentialFluxCheckBox.Checked = True
            Assert.Equal(1, Parameters(main, 42).ScenarioPFLayerType)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub ValidatingRefusesEmptyNonNumericAndOutOfRangeValues()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1).Nodes(2)
            Application.DoEvents()
            ' No is queued for any question raised while the validators run.
            TestDatabase.AnswerMessageBoxes(DialogResult.No)
            ' refuses sets a control's text, invokes a private Validating handler of the form by
            ' name through reflection with a new CancelEventArgs, clears the error provider so
            ' that no mark carries over, and returns whether the handler cancelled.
            Dim refuses = Function(rule As String, box As Control, text As String) As Boolean
                              box.Text = text
                              Dim e As New System.ComponentModel.CancelEventArgs
                              GetType(frmMain).GetMethod(rule, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {box, e})
                              main.myErrProvider.Clear()
                              Return e.Cancel
                          End Function
            ' Validate_0to1 refuses empty, non-numeric, negative and above-one input; 1 is
            ' accepted, so the upper bound is inclusive.
            For Each bad As String In {"", "abc", "-0.1", "1.5"}
                Assert.True(refuses("Validate_0to1", main.SceInfiltrationTextBox, bad), bad)
            Next
            Assert.False(refuses("Validate_0to1", main.SceInfiltrationTextBox, "1"))
            ' Validate_gt0 refuses 0 and accepts 0.5; Validate_geq0 refuses -1 and accepts 0.
            Assert.True(refuses("Validate_gt0", main.SceTimeTextBox, "0"))
            Assert.False(refuses("Validate_gt0", main.SceTimeTextBox, "0.5"))
            Assert.True(refuses("Validate_geq0", main.SceXobsTextBox, "-1"))
            Assert.False(refuses("Validate_geq0", main.SceXobsTextBox, "0"))
            Assert.True(refuses("Validate_empty", main.ModelNameTextBox, ""))
            Assert.False(refuses("Validate_empty", main.ModelNameTextBox, "x"))
            ' Validate_emptyList refuses a list with no selection, whatever its text, and accepts
            ' one once a value is selected.
            main.SceTypeComboBox.SelectedIndex = -1
            Assert.True(refuses("Validate_emptyList", main.SceTypeComboBox, ""))
            main.SceTypeComboBox.SelectedValue = 0L
            Assert.False(refuses("Validate_emptyList", main.SceTypeComboBox, main.SceTypeComboBox.Text))
            ' A refused field is marked.
            refuses("Validate_gt0", main.ScePrecipitationTextBox, "0")
            ' The back colour stays Tomato even after refuses has cleared the error provider, so
            ' the mark lives on the control itself.
            Assert.Equal(Color.Tomato, main.ScePrecipitationTextBox.BackColor)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub SoilAndContaminationGridRowRules()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(1).Nodes(0)
            Application.DoEvents()
            ' check builds the grid's validating arguments through their non-public constructor
            ' (column index, row, proposed value), runs the form's cell handler, and returns the
            ' error text set on the grid when the edit is cancelled, or "" when it is accepted.
            Dim validate As Reflection.MethodInfo = GetType(frmMain).GetMethod("Gridview_CellValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim check = Function(grid As DataGridView, row As Integer, column As String, value As String) As String
                            Dim args As DataGridViewCellValidatingEventArgs = CType(Activator.CreateInstance(GetType(DataGridViewCellValidatingEventArgs), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public, Nothing, {grid.Columns(column).Index, row, value}, Nothing), DataGridViewCellValidatingEventArgs)
                            validate.Invoke(main, {grid, args})
                            Return If(args.Cancel, main.myErrProvider.GetError(grid), "")
                        End Function
            ' Layers of example 2 end at 2, 3, 6, 8 and 12 m.
            Assert.Equal(TransSim.Globals.myRM.GetString("strValueTooSmall"), check(main.dgvSoil, 1, "TiefeBis", "2"))
            Assert.Equal(TransSim.Globals.myRM.GetString("strValueTooBig"), check(main.dgvSoil, 1, "TiefeBis", "6"))
            Assert.Equal("", check(main.dgvSoil, 1, "TiefeBis", "4"))
            ' A non-numeric Foc gets the grid's tooltip text, while a numeric value out of range
            ' gets its own range message.
            Assert.Equal(TransSim.Globals.myRM.GetString("strTooltipDGVSoil"), check(main.dgvSoil, 0, "Foc", "x"))
            Assert.Equal(TransSim.Globals.myRM.GetString("strValueBetween0And1"), check(main.dgvSoil, 0, "Foc", "2"))
            Assert.Equal(TransSim.Globals.myRM.GetString("strValueGreaterEqual0"), check(main.dgvSoil, 0, "Kd", "-1"))
            ' Contamination 1.0 to 1.5 m.
            Assert.Equal(TransSim.Globals.myRM.GetString("strValueTooSmall"), check(main.dgvContamination, 0, "ContTo", "1"))
            Assert.Equal(TransSim.Globals.myRM.GetString("strValueTooBig"), check(main.dgvContamination, 0, "ContFrom", "1.5"))

            ' The same delete handler is given both grids. The first row of each grid is refused,
            ' and a later soil row may be deleted.
            Dim deleting = Function(grid As DataGridView, row As Integer) As Boolean
                               Dim args As New DataGridViewRowCancelEventArgs(grid.Rows(row))
                               GetType(frmMain).GetMethod("DgvSoil_UserDeletingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {grid, args})
                               Return args.Cancel
                           End Function
            Assert.True(deleting(main.dgvSoil, 0))
            Assert.False(deleting(main.dgvSoil, 1))
            Assert.True(deleting(main.dgvContamination, 0))
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheProgramsVersion()
        Dim about As New frmAbout
        Try
            about.Show()
            Application.DoEvents()
            ' The texts of the About box's top-level controls are joined, so the version may
            ' appear in any one of them.
            Dim texts As String = String.Join(" ", about.Controls.Cast(Of Control).Select(Function(c) c.Text))
            Assert.Contains(GetType(frmAbout).Assembly.GetName().Version.ToString(), texts)
        Finally
            TestDatabase.CloseQuietly(about)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingOffersToSave_AndTheExitIsConfirmed()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' A pending change of the other example, which no field of the window shows.
            main.TransSimDataSet.tblGroundwater.FindByID(42).GWMixZone = 7
            Dim stored As New TransSimDataSet.tblGroundwaterDataTable
            ' No to saving and to leaving: the window stays and nothing was written.
            Dim refused As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.No)
            main.Close()
            Application.DoEvents()
            Assert.Equal(2, refused.Count)
            Assert.False(main.IsDisposed)
            Call New TransSimDataSetTableAdapters.tblGroundwaterTableAdapter().Fill(stored)
            ' 5.0 is the stored mix zone of example 2, so the pending 7 was not written.
            Assert.Equal(5.0, stored.FindByID(42).GWMixZone)
            ' Yes to both: the change is saved and the window closes.
            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.Close()
            Application.DoEvents()
            Assert.True(main.IsDisposed)
            Call New TransSimDataSetTableAdapters.tblGroundwaterTableAdapter().Fill(stored)
            Assert.Equal(7.0, stored.FindByID(42).GWMixZone)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub AFieldStillEditedIsOfferedByItsTab_WhenTheWindowCloses()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' A field typed into and its tab not left: closing asks the tab's own question, then the exit's.
            Dim questionsOnClosing As Func(Of Integer, TextBox, String, DialogResult, Integer) =
                Function(node, box, text, answer)
                    main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(0).Nodes(node)
                    Pump()
                    box.Focus()
                    box.Text = text
                    Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(answer)
                    main.Close()
                    Pump()
                    Return asked.Count
                End Function
            ' Untergrund, the velocity: No to both writes nothing and the window stays.
            Assert.Equal(2, questionsOnClosing(0, main.GWvTextBox, "2", DialogResult.No))
            Assert.False(main.IsDisposed)
            Dim groundwater As New TransSimDataSet.tblGroundwaterDataTable
            Call New TransSimDataSetTableAdapters.tblGroundwaterTableAdapter().Fill(groundwater)
            ' 1.44 is example 1's stored velocity, so the typed 2 was not written.
            Assert.Equal(1.44, groundwater.FindByID(41).GWv)
            ' Szenario, the duration: Yes writes it and the window closes.
            Assert.Equal(2, questionsOnClosing(2, main.SceTimeTextBox, "25", DialogResult.Yes))
            Assert.True(main.IsDisposed)
            Dim scenario As New TransSimDataSet.tblScenarioDataTable
            Call New TransSimDataSetTableAdapters.tblScenarioTableAdapter().Fill(scenario)
            Assert.Equal("25", scenario.FindByID(41)("SceTime").ToString)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub AnExitAnsweredNoKeepsTheChecks_AndAConfirmedOneIsNotStoppedByAFieldThatFailsIt()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(0).Nodes(2)
            Pump()
            ' No to leaving: an emptied precipitation is still refused and marked, as on a fresh start.
            TestDatabase.AnswerMessageBoxes(DialogResult.No)
            main.Close()
            Pump()
            main.ScePrecipitationTextBox.Focus()
            main.ScePrecipitationTextBox.Text = ""
            main.SceInfiltrationTextBox.Focus()
            Pump()
            Assert.Equal(Color.Tomato, main.ScePrecipitationTextBox.BackColor)
            main.myTabControl.SelectedTab = main.tabCalculation
            Pump()
            Assert.Same(main.tabScenario, main.myTabControl.SelectedTab)
            ' Yes to leaving with the field still refused: the window closes and the row keeps its last valid value.
            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            ' With Yes, closing is not blocked by the refused field, and the stored precipitation
            ' is not emptied.
            main.Close()
            Pump()
            Assert.True(main.IsDisposed)
            Dim scenario As New TransSimDataSet.tblScenarioDataTable
            Call New TransSimDataSetTableAdapters.tblScenarioTableAdapter().Fill(scenario)
            Assert.NotEqual("", scenario.FindByID(41)("ScePrecipitaton").ToString)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

End Class
