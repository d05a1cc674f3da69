Imports System.Reflection
Imports TransSim.TransSimDataSetTableAdapters

''' <summary>The database dialog (frmDatabase) on a fresh copy of the shipped database, driven through its own
''' grids, navigators and buttons as a user would; the last test opens it through the main window's menu.</summary>
Public Class DatabaseDialogTests

    ' Opens the dialog as the main window does (myRM, myUICult and the culture set), not modal.
    Private Shared Function OpenDialog(ByVal culture As String) As frmDatabase
        ' Each dialog test starts from a fresh database copy, so saves made by one test never
        ' reach another.
        TestDatabase.UseFreshCopy()
        TestDatabase.UseCulture(culture)
        Dim dialog As New frmDatabase
        ' Show rather than ShowDialog keeps the test in control while the dialog is open.
        dialog.Show()
        Pump()
        Return dialog
    End Function

    ' Presses the Delete key on a selected row.
    Private Shared Sub PressDelete(ByVal grid As DataGridView, ByVal row As Integer)
        ' Selected is set after CurrentCell, because moving the current cell can reset the
        ' selection.
        grid.CurrentCell = grid.Rows(row).Cells(1)
        grid.Rows(row).Selected = True
        PressKey(grid, Keys.Delete)
    End Sub

    Private Shared Sub PressKey(ByVal grid As DataGridView, ByVal key As Keys)
        ' OnKeyDown is protected, so it is invoked by reflection; the call dispatches to the
        ' grid's own override, which handles the key as a real press would without needing focus.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(key)})
        Pump()
    End Sub

    ' Types a pollutant into the grid's new-row line, as the keyboard does.
    Private Shared Sub TypePollutant(ByVal grid As DataGridView, ByVal name As String)
        ' The index is taken once, because typing into the new-row line turns it into a data row
        ' and NewRowIndex moves down.
        Dim newRow As Integer = grid.NewRowIndex
        TypeInto(grid, newRow, "NameDataGridViewComboBoxColumn", name)
        TypeInto(grid, newRow, "KhDataGridViewTextBoxColumn", "0.05")
    End Sub

    ' Saves with OK, the question answered Yes.
    Private Shared Sub SaveWithOK(ByVal dialog As frmDatabase)
        ' The answer is registered before the click, so the confirmation question shown on OK is
        ' answered Yes.
        TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
        dialog.cmdOK.PerformClick()
        Pump()
    End Sub

    ' The pollutants that are not built in, as "ID name" in the given language, from the database.
    Private Shared Function OwnPollutants(ByVal column As String) As String()
        ' Rows with IDs up to 60 are the built-in pollutants.
        Dim stored As New TransSimDataSet.tblPollutantDataTable
        Call New tblPollutantTableAdapter().Fill(stored)
        ' The first Select is DataTable.Select with a filter and sort; the second is a LINQ
        ' projection to strings such as "61 Testol".
        Return stored.Select("ID>60", "ID").Select(Function(r) String.Join(" ", r("ID"), r(column))).ToArray()
    End Function

    <Theory>
    <InlineData("de-CH")>
    <InlineData("fr-CH")>
    Public Sub BuiltInPollutantsAreKept_ANewOneGetsTheNextID_OneInUseIsKept(ByVal culture As String)
        Dim dialog As frmDatabase = OpenDialog(culture)
        TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
        Dim grid As DataGridView = dialog.dgvPollutant
        ' A built-in row is read-only, and the Delete key below must not remove it either.
        Assert.True(grid.Rows(0).ReadOnly)
        PressDelete(grid, 0)
        Assert.Equal(60, dialog.TblPollutantBindingSource.Count)

        ' The help buttons stand over their columns.
        For Each pair In {Tuple.Create(dialog.btnHelp_KH, dialog.KhDataGridViewTextBoxColumn), Tuple.Create(dialog.btnHelp_Koc, dialog.KocDataGridViewTextBoxColumn), Tuple.Create(dialog.btnHelp_Kd, dialog.KdDataGridViewTextBoxColumn)}
            ' The column rectangle is relative to the grid, so grid.Left is added to compare it
            ' with the button's Left in the parent's coordinates.
            Dim column As Rectangle = grid.GetColumnDisplayRectangle(pair.Item2.Index, False)
            Assert.True(pair.Item1.Visible)
            Assert.InRange(pair.Item1.Left, grid.Left + column.Left, grid.Left + column.Right)
        Next

        TypePollutant(grid, "Testol")
        TypePollutant(grid, "Zweitol")
        SaveWithOK(dialog)
        ' New names are stored in the column of the dialog's language.
        Dim language As String = If(culture = "de-CH", "Deutsch", "Francais")
        Assert.Equal({"61 Testol", "62 Zweitol"}, OwnPollutants(language))
        Dim stored As New TransSimDataSet.tblPollutantDataTable
        Call New tblPollutantTableAdapter().Fill(stored)
        Assert.Equal(0.05, stored.FindByID(61).Kh)
        TestDatabase.CloseQuietly(dialog)

        ' After a pollutant is deleted, a new one gets an ID that no other holds.
        stored.FindByID(61).Delete()
        Call New tblPollutantTableAdapter().Update(stored)
        ' No OpenDialog here, so no fresh copy: the rows saved above stay.
        dialog = New frmDatabase
        dialog.Show()
        Pump()
        TypePollutant(dialog.dgvPollutant, "Drittol")
        SaveWithOK(dialog)
        ' The new pollutant gets 63 rather than 61 or 62: 61 rows remain, and count plus one would
        ' give 62, which Zweitol already holds.
        Assert.Equal({"62 Zweitol", "63 Drittol"}, OwnPollutants(language))
        TestDatabase.CloseQuietly(dialog)

        ' Once a model uses pollutant 62, the dialog keeps it as well.
        Dim contamination As New TransSimDataSet.tblContaminationDataTable
        Dim contaminationAdapter As New tblContaminationTableAdapter()
        contaminationAdapter.Fill(contamination)
        ' Model 41's contamination now refers to pollutant 62.
        contamination.FindByID(41).IDPollutant = 62
        contaminationAdapter.Update(contamination)
        dialog = New frmDatabase
        dialog.Show()
        Pump()
        TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
        ' Row 60 is the first non-built-in row, 62 Zweitol; 60 built-in plus 2 own rows give the
        ' 62 expected afterwards.
        PressDelete(dialog.dgvPollutant, 60)
        Assert.Equal(62, dialog.TblPollutantBindingSource.Count)
        TestDatabase.CloseQuietly(dialog)
    End Sub

    <Theory>
    <InlineData("de-CH")>
    <InlineData("fr-CH")>
    Public Sub ASiteTypedIntoTheNewRowLineIsSaved_ARefusedPostcodeKeepsItsCell(ByVal culture As String)
        Dim dialog As frmDatabase = OpenDialog(culture)
        dialog.DBTabControl.SelectedTab = dialog.tabPrecipitation
        Pump()
        Dim grid As DataGridView = dialog.dgvSites
        ' "abc" is refused: the cell stays in edit mode and the error provider's message quotes
        ' the decimal-separator text.
        TypeInto(grid, grid.NewRowIndex, "colPostcode", "abc")
        Assert.True(grid.IsCurrentCellInEditMode)
        Assert.Equal("colPostcode", grid.CurrentCell.OwningColumn.Name)
        Assert.Contains(myRM.GetString("strDecimalSeparator"), dialog.myErrProvider.GetError(grid))
        grid.EditingControl.Text = "3000"
        ' ProcessDialogKey is protected; a Tab through it commits the corrected postcode and moves
        ' on as the keyboard would.
        GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {Keys.Tab})
        Pump()
        ' After the commit, the row being filled is no longer at NewRowIndex, so its index is
        ' taken from the current cell.
        For Each cell In {Tuple.Create("colMunicipality", "Bern"), Tuple.Create("colSite", "Bern"), Tuple.Create("colPrecipitation", "1000")}
            TypeInto(grid, grid.CurrentCell.RowIndex, cell.Item1, cell.Item2)
        Next
        TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
        dialog.cmdOK.PerformClick()
        Pump()
        Dim stored As New TransSimDataSet.tblPrecipitationDataTable
        Call New tblPrecipitationTableAdapter().Fill(stored)
        Assert.Equal({"3000 Bern Bern 1000"}, stored.Select("Postcode='3000'").Select(Function(r) String.Join(" ", r("Postcode"), r("Municipality"), r("Site"), r("Precipitation"))).ToArray())
        ' The total row count pins that only the one typed site was stored, and nothing from the
        ' refused edit.
        Assert.Equal(14, stored.Rows.Count)
        TestDatabase.CloseQuietly(dialog)
    End Sub

    <Theory>
    <InlineData("de-CH")>
    <InlineData("fr-CH")>
    Public Sub ASoilTypesValueIsChangedAndSaved(ByVal culture As String)
        Dim dialog As frmDatabase = OpenDialog(culture)
        dialog.DBTabControl.SelectedTab = dialog.tabSoilType
        Pump()
        Dim grid As DataGridView = dialog.dgvSoiltype
        ' The row is still being edited when OK is clicked.
        TypeInto(grid, 0, "POROSITYDataGridViewTextBoxColumn", CStr(0.31))
        TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
        dialog.cmdOK.PerformClick()
        Pump()
        Dim stored As New TransSimDataSet.tblSoilTypeDataTable
        Call New tblSoilTypeTableAdapter().Fill(stored)
        Assert.Equal(0.31, stored.FindByID(1).POROSITY)
        ' Row 2 keeps its shipped value; only the edited row changes.
        Assert.Equal(0.35, stored.FindByID(2).POROSITY)
        TestDatabase.CloseQuietly(dialog)
    End Sub

    <Theory>
    <InlineData("de-CH")>
    <InlineData("fr-CH")>
    Public Sub CancelLeavesTheDatabaseAsItWas(ByVal culture As String)
        Dim dialog As frmDatabase = OpenDialog(culture)
        dialog.DBTabControl.SelectedTab = dialog.tabSoilType
        Pump()
        TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
        TypeInto(dialog.dgvSoiltype, 0, "POROSITYDataGridViewTextBoxColumn", CStr(0.32))
        ' Moving to another row commits the edit into the bound data, so Cancel has to discard a
        ' change that is already in the dataset, not just an open cell edit.
        dialog.dgvSoiltype.CurrentCell = dialog.dgvSoiltype.Rows(1).Cells(0)
        Pump()
        dialog.cmdCancel.PerformClick()
        Pump()
        Assert.False(dialog.Visible)
        Dim stored As New TransSimDataSet.tblSoilTypeDataTable
        Call New tblSoilTypeTableAdapter().Fill(stored)
        ' The shipped value is still in the database after Cancel.
        Assert.Equal(0.3, stored.FindByID(1).POROSITY)
        TestDatabase.CloseQuietly(dialog)
    End Sub

    <Fact>
    Public Sub RowsNothingWasTypedIntoAreDroppedOnOK_AndTheDialogOpensAgainWithAllItsRows()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim asked As List(Of String) = Nothing
            Dim rowsSeenAgain As Integer() = Nothing
            ' The menu opens the dialog modally and PerformClick does not return until it closes,
            ' so a timer acts inside the modal loop.
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialog As frmDatabase = Application.OpenForms.OfType(Of frmDatabase).FirstOrDefault()
                                       ' Until the dialog is shown, the timer keeps ticking and
                                       ' each tick returns early.
                                       If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                       ' Stopped before acting, so that later ticks do not run
                                       ' this code again while OK is handled.
                                       timer.Stop()
                                       ' asked is still Nothing on the first opening, and the
                                       ' second opening only records what the dialog shows.
                                       If asked Is Nothing Then
                                           ' Keys take the current cell to the pollutants' new-row line and back.
                                           dialog.dgvPollutant.CurrentCell = dialog.dgvPollutant.Rows(0).Cells(1)
                                           Pump()
                                           PressKey(dialog.dgvPollutant, Keys.Control Or Keys.End)
                                           PressKey(dialog.dgvPollutant, Keys.Control Or Keys.Home)
                                           ' The sites' new-row line is edited without a keystroke; its empty postcode is refused.
                                           dialog.DBTabControl.SelectedTab = dialog.tabPrecipitation
                                           Pump()
                                           dialog.dgvSites.CurrentCell = dialog.dgvSites.Rows(dialog.dgvSites.NewRowIndex).Cells("colPostcode")
                                           Pump()
                                           ' BeginEdit puts the new-row line into editing without
                                           ' any typed text; moving away then leaves its empty
                                           ' postcode.
                                           dialog.dgvSites.BeginEdit(True)
                                           dialog.dgvSites.CurrentCell = dialog.dgvSites.Rows(1).Cells("colPostcode")
                                           Pump()
                                           ' The list returned here is asserted empty below: with
                                           ' nothing typed, OK must ask no question.
                                           asked = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
                                       Else
                                           rowsSeenAgain = {dialog.dgvPollutant.Rows.Count, dialog.dgvSites.Rows.Count}
                                       End If
                                       dialog.cmdOK.PerformClick()
                                   End Sub
            ' The timer is started before each click, because the Tick handler stops it.
            For i As Integer = 1 To 2
                timer.Start()
                main.DatenbankToolStripMenuItem.PerformClick()
                Pump()
            Next
            Assert.Empty(asked)
            Assert.Empty(OwnPollutants("Deutsch"))
            ' 61 is the 60 pollutants plus the grid's new-row line, which Rows.Count includes; no
            ' empty row was added.
            Assert.Equal({61, 13}, rowsSeenAgain)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Theory>
    <InlineData("de-CH")>
    <InlineData("fr-CH")>
    Public Sub AfterTheDialogTheMainWindowListsShowTheChanges(ByVal culture As String)
        Dim main As frmMain = TestDatabase.OpenMainWindow(culture)
        Try
            ' While the modal dialog is open, a timer adds a pollutant and a site in it and closes it with OK.
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialog As frmDatabase = Application.OpenForms.OfType(Of frmDatabase).FirstOrDefault()
                                       If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                       timer.Stop()
                                       ' The rows are added directly to the dialog's dataset
                                       ' rather than typed into the grids.
                                       Dim pollutant As DataRow = dialog.TransSimDataSet.tblPollutant.NewRow()
                                       pollutant("ID") = 61
                                       pollutant("Deutsch") = "Testol"
                                       pollutant("Francais") = "Testol"
                                       dialog.TransSimDataSet.tblPollutant.Rows.Add(pollutant)
                                       Dim site As DataRow = dialog.TransSimDataSet.tblPrecipitation.NewRow()
                                       site("Postcode") = "3999"
                                       site("Municipality") = "Testdorf"
                                       site("Site") = "Testdorf"
                                       site("Precipitation") = "1234"
                                       dialog.TransSimDataSet.tblPrecipitation.Rows.Add(site)
                                       TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
                                       dialog.cmdOK.PerformClick()
                                   End Sub
            timer.Start()
            main.DatenbankToolStripMenuItem.PerformClick()
            Pump()
            ' GetItemText yields the displayed text of each bound item.
            Assert.Contains("Testol", main.ContaminantNameComboBox.Items.Cast(Of Object).Select(Function(item) main.ContaminantNameComboBox.GetItemText(item)))
            ' A site's entry is a longer summary, so it is matched by containing the municipality
            ' rather than by equality.
            Assert.Contains(main.PrecipitationComboBox.Items.Cast(Of Object).Select(Function(item) main.PrecipitationComboBox.GetItemText(item)), Function(text) text.Contains("Testdorf"))
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

End Class
