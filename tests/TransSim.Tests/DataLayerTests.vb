Imports TransSim.TransSimDataSetTableAdapters

''' <summary>The typed dataset and its table adapters on a fresh copy of the shipped database.</summary>
Public Class DataLayerTests

    Private Shared Function NewManager() As TableAdapterManager
        ' Every table adapter is set so that UpdateAll can write changes in any table of the
        ' dataset; InsertUpdateDelete sends all inserts first, then updates, then deletes.
        Return New TableAdapterManager With {
            .tblConcTypeTableAdapter = New tblConcTypeTableAdapter(),
            .tblContaminationLayersTableAdapter = New tblContaminationLayersTableAdapter(),
            .tblContaminationTableAdapter = New tblContaminationTableAdapter(),
            .tblGroundwaterTableAdapter = New tblGroundwaterTableAdapter(),
            .tblLayerTableAdapter = New tblLayerTableAdapter(),
            .tblModelTableAdapter = New tblModelTableAdapter(),
            .tblPollutantNameTableAdapter = New tblPollutantNameTableAdapter(),
            .tblPollutantTableAdapter = New tblPollutantTableAdapter(),
            .tblPrecipitationTableAdapter = New tblPrecipitationTableAdapter(),
            .tblScenarioTableAdapter = New tblScenarioTableAdapter(),
            .tblScenarioTypeTableAdapter = New tblScenarioTypeTableAdapter(),
            .tblSoilTypeTableAdapter = New tblSoilTypeTableAdapter(),
            .UpdateOrder = TableAdapterManager.UpdateOrderOption.InsertUpdateDelete}
    End Function

    ' Fills the tables of one model the way frmMain reads them.
    Private Shared Function ReadModelTables(ByVal m As TableAdapterManager) As TransSimDataSet
        ' Only the tables that the model tests change or read back are filled, so these six
        ' adapters are the only ones whose rows take part in the later UpdateAll calls.
        Dim ds As New TransSimDataSet()
        m.tblModelTableAdapter.Fill(ds.tblModel)
        m.tblLayerTableAdapter.Fill(ds.tblLayer)
        m.tblGroundwaterTableAdapter.Fill(ds.tblGroundwater)
        m.tblContaminationTableAdapter.Fill(ds.tblContamination)
        m.tblContaminationLayersTableAdapter.Fill(ds.tblContaminationLayers)
        m.tblScenarioTableAdapter.Fill(ds.tblScenario)
        ' Marks every filled row Unchanged, so that the only pending changes are the ones a test
        ' makes afterwards.
        ds.AcceptChanges()
        Return ds
    End Function

    <Fact>
    Public Sub EveryAdapterFillsFromTheShippedDatabase()
        TestDatabase.UseFreshCopy()
        Dim m As TableAdapterManager = NewManager()
        Dim ds As New TransSimDataSet()
        ' Exact counts pin the shipped database; soil types and precipitation sites are checked
        ' only by a lower bound, so rows added there do not break the test.
        Assert.Equal(2, m.tblModelTableAdapter.Fill(ds.tblModel))
        Assert.Equal(8, m.tblLayerTableAdapter.Fill(ds.tblLayer))
        Assert.True(m.tblSoilTypeTableAdapter.Fill(ds.tblSoilType) >= 11)
        Assert.Equal(2, m.tblGroundwaterTableAdapter.Fill(ds.tblGroundwater))
        Assert.Equal(2, m.tblContaminationTableAdapter.Fill(ds.tblContamination))
        Assert.Equal(8, m.tblContaminationLayersTableAdapter.Fill(ds.tblContaminationLayers))
        Assert.Equal(60, m.tblPollutantTableAdapter.Fill(ds.tblPollutant))
        Assert.Equal(60, m.tblPollutantNameTableAdapter.Fill(ds.tblPollutantName))
        Assert.Equal(4, m.tblConcTypeTableAdapter.Fill(ds.tblConcType))
        Assert.Equal(2, m.tblScenarioTableAdapter.Fill(ds.tblScenario))
        Assert.Equal(2, m.tblScenarioTypeTableAdapter.Fill(ds.tblScenarioType))
        Assert.True(m.tblPrecipitationTableAdapter.Fill(ds.tblPrecipitation) > 1)

        ' The rows read as the program reads them: typed, by name and by position.
        Assert.Equal("1: Per", ds.tblModel.FindByID(41).ModelName)
        ' IDPollutant is typed as Long, hence 16L rather than 16.
        Assert.Equal(16L, ds.tblContamination.FindByID(41).IDPollutant)
        ' Reading by ordinal 4 ties this assertion to the column order of tblPollutant, while the
        ' next line reads a name by column name.
        Assert.Equal("Tetrachlorethen (Per)", ds.tblPollutant.FindByID(16).Item(4))
        Assert.Equal("Chlorbenzol", ds.tblPollutant.FindByID(22).Item("Deutsch"))
        Assert.Equal(0.754, ds.tblPollutant.FindByID(16).Kh)
        Assert.Equal("GW", ds.tblSoilType.FindByID(1).USCS)
        ' PERMEABILI is not read as a Double through its typed property, so it is converted before
        ' comparing.
        Assert.Equal(0.005, CDbl(ds.tblSoilType.FindByID(1).PERMEABILI))
        Assert.Equal(1.44, ds.tblGroundwater.FindByID(41).GWv)
        Assert.Equal("1", ds.tblScenario.FindByID(42).ScePFLayerName)
        Assert.False(ds.tblScenario.FindByID(42).ScePrecision)
        Assert.Equal(1L, ds.tblScenario.FindByID(41).IDSceType)
        ' Of the 8 layers filled above, 5 belong to model 42.
        Assert.Equal(5, ds.tblLayer.Select("IDModel=42").Length)
    End Sub

    <Fact>
    Public Sub UpdateAllWritesInsertsUpdatesAndDeletesOfAModel()
        TestDatabase.UseFreshCopy()
        Dim m As TableAdapterManager = NewManager()
        Dim ds As TransSimDataSet = ReadModelTables(m)

        ' Insert: a model with its rows, added by position as AddNewModel adds them.
        ds.tblModel.Rows.Add("Test", "Beschreibung", 43)
        ' Rows added by position must follow the table's column order exactly; the first value is
        ' the owning model's ID, 43.
        ds.tblLayer.Rows.Add(New Object() {43, 2.0, 0.001, 0.0, 0.0, 5, 9})
        ds.tblLayer.Rows.Add(New Object() {43, 4.0, 0.002, 0.0, 0.0, 3, 10})
        ds.tblGroundwater.Rows.Add(1, 0, 0.001, 0.0, 5.0, 0.0, 43, 1.0)
        ' The 14 is read back later as IDPollutant and the 43 as the row's ID.
        ds.tblContamination.Rows.Add(0.0, 100.0, 14, 43)
        ds.tblContaminationLayers.Rows.Add(New Object() {43, 0.0, 1.0, 50.0, 0, 9})
        ' The read-back below expects ScePreferentialFlux True, ScePFLayerName "3" and Site 1, so
        ' these values depend on the order of the table's columns.
        ds.tblScenario.Rows.Add(New Object() {1000.0, 0.3, 50.0, 10.0, 0.0, 2.0, False, True, 0.1, 0.2, 3, 0.0, 0.0, False, "", 0, 43, VariantType.Null})
        ' Seven rows were added: 1 model, 2 layers, 1 groundwater, 1 contamination, 1
        ' contamination layer and 1 scenario.
        Assert.True(m.UpdateAll(ds) >= 7)
        ' After a successful UpdateAll, no rows are left pending.
        Assert.False(ds.HasChanges)

        ds = ReadModelTables(m)
        Assert.Equal("Test", ds.tblModel.FindByID(43).ModelName)
        Assert.Equal(2, ds.tblLayer.Select("IDModel=43").Length)
        Assert.Equal(14L, ds.tblContamination.FindByID(43).IDPollutant)
        Assert.True(ds.tblScenario.FindByID(43).ScePreferentialFlux)
        Assert.Equal("3", ds.tblScenario.FindByID(43).ScePFLayerName)
        Assert.Equal(1L, CLng(ds.tblScenario.FindByID(43)("Site")))

        ' Update: edited values of the model's rows.
        ds.tblModel.FindByID(43).ModelName = "Test 2"
        ds.tblGroundwater.FindByID(43).GWv = 2.5
        ds.tblLayer.Select("ID=10")(0)("LayerDepth") = 6.0
        ' GetChanges on a typed table must return the typed table type.
        Assert.IsType(Of TransSimDataSet.tblLayerDataTable)(ds.tblLayer.GetChanges())
        ' Three rows were edited (model, groundwater, layer), so exactly 3 rows are written.
        Assert.Equal(3, m.UpdateAll(ds))

        ds = ReadModelTables(m)
        Assert.Equal("Test 2", ds.tblModel.FindByID(43).ModelName)
        Assert.Equal(2.5, ds.tblGroundwater.FindByID(43).GWv)
        Assert.Equal(6.0, CDbl(ds.tblLayer.Select("ID=10")(0)("LayerDepth")))

        ' Delete: every row of the model, children marked first as the program does.
        For Each tableName As String In New String() {"tblScenario", "tblContamination", "tblGroundwater", "tblModel"}
            ' Select(...)(0) assumes each of these tables holds exactly one row with ID 43; an
            ' empty result would throw.
            ds.Tables(tableName).Select("ID=43")(0).Delete()
        Next
        For Each row As DataRow In ds.tblLayer.Select("IDModel=43")
            row.Delete()
        Next
        ds.tblContaminationLayers.Select("IDModel=43")(0).Delete()
        ' 7 deletes: 4 single rows, 2 layers and 1 contamination layer, matching the 7 rows
        ' inserted above.
        Assert.Equal(7, m.UpdateAll(ds))

        ds = ReadModelTables(m)
        Assert.Null(ds.tblModel.FindByID(43))
        Assert.Empty(ds.tblLayer.Select("IDModel=43"))
        Assert.Empty(ds.tblContaminationLayers.Select("IDModel=43"))
        Assert.Null(ds.tblScenario.FindByID(43))
        ' Only the two shipped models remain.
        Assert.Equal(2, ds.tblModel.Rows.Count)
    End Sub

    <Fact>
    Public Sub ModelAdapterUpdateByValuesRenamesAModel()
        TestDatabase.UseFreshCopy()
        Dim adapter As New tblModelTableAdapter()
        Dim ds As New TransSimDataSet()
        adapter.Fill(ds.tblModel)
        Dim description As String = ds.tblModel.FindByID(42).ModelDescription

        ' The first three arguments are the new name, description and ID; the last three are the
        ' original values that the stored row must match for the update to hit it, so 1 row is
        ' affected.
        Assert.Equal(1, adapter.Update("Neu", description, 42, "2: CB", description, 42))
        ' The original values must match: a stale name changes nothing.
        Assert.Equal(0, adapter.Update("Anders", description, 42, "2: CB", description, 42))

        adapter.Fill(ds.tblModel)
        Assert.Equal("Neu", ds.tblModel.FindByID(42).ModelName)
        Assert.Equal(description, ds.tblModel.FindByID(42).ModelDescription)
    End Sub

    <Fact>
    Public Sub FillByGivesEachSiteItsSummary()
        TestDatabase.UseFreshCopy()
        Dim sites As New TransSimDataSet.tblPrecipitationDataTable()
        ' FillBy is a different query from Fill and supplies the Summary column checked below.
        Assert.True(New tblPrecipitationTableAdapter().FillBy(sites) > 1)

        ' Site 1, the precipitation entered by hand, comes first.
        Assert.Equal(1L, CLng(sites.Rows(0)("ID")))
        For Each site As DataRow In sites.Rows
            Dim summary As String = CStr(site("Summary"))
            Assert.Contains(CStr(site("Municipality")), summary)
            ' Site 1 carries no postcode or precipitation to look for, so only its municipality is
            ' checked.
            If CLng(site("ID")) <> 1 Then
                Assert.Contains(CStr(site("Postcode")), summary)
                ' The expected text is built with CStr, so it follows the current culture's number
                ' formatting.
                Assert.Contains(CStr(site("Precipitation")) & " mm/a", summary)
            End If
        Next
    End Sub

End Class
