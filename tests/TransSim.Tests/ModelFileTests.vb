Imports System.Reflection
Imports TransSim.TransSimDataSetTableAdapters

''' <summary>New model, import, export round trip, delete and restore through frmMain's own code.</summary>
Public Class ModelFileTests

    ' The model's rows of the six model tables as stored in the database, one line per row with the
    ' columns the model file carries (no IDs), in the order export writes them.
    Private Shared Function StoredModel(ByVal id As Long) As List(Of String)
        ' A new dataset is filled from the database, so the lines show what was written, whatever
        ' the window's dataset holds.
        Dim ds As New TransSimDataSet()
        Call New tblModelTableAdapter().Fill(ds.tblModel)
        Call New tblLayerTableAdapter().Fill(ds.tblLayer)
        Call New tblGroundwaterTableAdapter().Fill(ds.tblGroundwater)
        Call New tblContaminationTableAdapter().Fill(ds.tblContamination)
        Call New tblContaminationLayersTableAdapter().Fill(ds.tblContaminationLayers)
        Call New tblScenarioTableAdapter().Fill(ds.tblScenario)
        Dim lines As New List(Of String)
        Dim add = Sub(rows As DataRow(), columns As String())
                      For Each r As DataRow In rows
                          ' Values are written with the invariant culture, so decimals use a dot
                          ' and booleans read True or False in every test culture.
                          lines.Add(String.Join("|", columns.Select(Function(c) Convert.ToString(r(c), Globalization.CultureInfo.InvariantCulture))))
                      Next
                  End Sub
        add(ds.tblModel.Select("ID=" & id), {"ModelDescription"})
        ' Layers are sorted by depth and contamination layers by their start, so the order of the
        ' lines does not depend on the row IDs.
        add(ds.tblLayer.Select("IDModel=" & id, "LayerDepth"), {"IDSoilType", "LayerDepth", "LayerFoc", "LayerKd", "LayerK"})
        add(ds.tblGroundwater.Select("ID=" & id), {"IDSoilType", "GWv", "GWFoc", "GWKd", "GWMixZone", "GWWk"})
        add(ds.tblContaminationLayers.Select("IDModel=" & id, "ContFrom"), {"ContFrom", "ContTo", "IDConcType", "ContConcValue"})
        add(ds.tblContamination.Select("ID=" & id), {"IDPollutant", "ContArea", "ContPrecipitation"})
        add(ds.tblScenario.Select("ID=" & id), {"ScePrecipitaton", "SceInfiltration", "SceTime", "IDSceType", "SceXobs", "SceYobs", "SceZobs", "ScePrecision", "ScePreferentialFlux", "SceDiffusionUpwards"})
        Return lines
    End Function

    Private Shared Sub ImportFile(ByVal main As frmMain, ByVal fileName As String)
        ' ImportFile is a private method of the form, so it is invoked by name through reflection
        ' with the path of the file.
        GetType(frmMain).GetMethod("ImportFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {fileName})
    End Sub

    Private Shared Function OwnModels(ByVal main As frmMain) As String()
        Return main.myTreeView.Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    <Fact>
    Public Sub NewModelIsAnOwnModelWithOneSoilAndOneContaminationLayer()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.NeuesModellToolStripMenuItem.PerformClick()
            Assert.Equal({"Neues Modell"}, OwnModels(main))
            ' The tag of the selected node holds the new model's ID, 43, the next ID after the
            ' examples 41 and 42.
            Assert.Equal(43L, CLng(main.myTreeView.SelectedNode.Tag))
            ' One line per stored row: description, one layer, groundwater, one contamination
            ' layer, contamination and scenario, with the defaults of a new model.
            Assert.Equal({"Beschreibung des neuen Modells", "1|1|0|0|0", "1|1|0|0|1|0", "0|1|0|1", "1|1|0", "1000|1|1|0|0|0|0|False|False|False"}, StoredModel(43).ToArray())
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub ImportReadsLayersAndPreferentialFlow_AndRefusesAnUnknownPollutant()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "TransSimFiles_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            ' {0} takes the pollutant name. The template has three layers, two contamination
            ' layers, a preferential flow line after the scenario line, and a two-line
            ' description.
            Dim body As String = "3" & vbLf & """SM"", 1.5, 0.004, 0.1, 0" & vbLf & """GP"", 4, 0.002, 0, 0" & vbLf & """CL"", 7.5, 0.01, 0.5, 0" & vbLf &
                """GW"", 3.5, 0.001, 0.2, 4, 0.01" & vbLf & "2" & vbLf & "0, 1, 0, 150" & vbLf & "1, 2.5, 0, 60" & vbLf & """{0}""" & vbLf &
                "120, 0.5" & vbLf & "1100, 0.3" & vbLf & "50, 0, 30, 2, 3, #TRUE#" & vbLf & "20, 0.5, ""GM"", 0.003, 0.1" & vbLf & "Von Hand, drei Schichten" & vbLf & "zweite Zeile" & vbLf
            File.WriteAllText(Path.Combine(folder, "Hand.trs"), String.Format(body, "Tetrachlorethen (Per)"))
            File.WriteAllText(Path.Combine(folder, "Unbekannt.trs"), String.Format(body, "Unbekannt"))
            ImportFile(main, Path.Combine(folder, "Hand.trs"))
            Assert.Equal({"Hand"}, OwnModels(main))
            ' Soil names are stored as IDs (SM 7, GP 2, CL 10, GW 1), the pollutant as 16, and the
            ' flag for preferential flow is True.
            Assert.Equal({"Von Hand, drei Schichten" & vbLf & "zweite Zeile", "7|1.5|0.004|0.1|0", "2|4|0.002|0|0", "10|7.5|0.01|0.5|0",
                          "1|3.5|0.001|0.2|4|0.01", "0|1|0|150", "1|2.5|0|60", "16|120|0.5", "1100|0.3|50|0|30|2|3|True|True|False"}, StoredModel(43).ToArray())
            Dim scenario As New TransSimDataSet.tblScenarioDataTable
            Call New tblScenarioTableAdapter().Fill(scenario)
            With scenario.FindByID(43)
                ' The preferential flow line is stored in its own scenario columns, and its soil
                ' name GM is stored as the text "3".
                Assert.Equal({20.0, 0.5, 0.003, 0.1}, { .ScePFInfiltration, .ScePFSoil, .ScePFFluxFoc, .ScePFFluxKd})
                Assert.Equal("3", .ScePFLayerName)
            End With

            ' Without preferential flow the description follows the scenario line, commas and all.
            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            File.WriteAllText(Path.Combine(folder, "Ohne.trs"), String.Format(body, "Tetrachlorethen (Per)").Replace("20, 0.5, ""GM"", 0.003, 0.1" & vbLf, "").Replace("Von Hand,", "Von Hand, ohne Makroporen,"))
            ImportFile(main, Path.Combine(folder, "Ohne.trs"))
            Assert.Equal({"Hand", "Ohne"}, OwnModels(main))
            Assert.Equal("Von Hand, ohne Makroporen, drei Schichten" & vbLf & "zweite Zeile", StoredModel(44).First())
            ' Without the preferential flow line, that flag is stored as False.
            Assert.Equal("1100|0.3|50|0|30|2|3|True|False|False", StoredModel(44).Last())

            ' A file with an unknown pollutant adds no own model and stores no rows under the next
            ' ID, 45.
            ImportFile(main, Path.Combine(folder, "Unbekannt.trs"))
            Assert.Equal({"Hand", "Ohne"}, OwnModels(main))
            Assert.Empty(StoredModel(45))
        Finally
            TestDatabase.CloseQuietly(main)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub AnExampleWrittenAsExportWritesIt_ImportsBackToTheSameModel()
        ' Export writes only through its SaveFileDialog, so the test writes the file of example 2 as
        ' export writes it in French (the pollutant under its French name), then imports it.
        Dim main As frmMain = TestDatabase.OpenMainWindow("fr-CH")
        Dim fileName As String = Path.Combine(Path.GetTempPath(), "TransSim_" & Guid.NewGuid().ToString("N"), "2 CB.trs")
        Directory.CreateDirectory(Path.GetDirectoryName(fileName))
        Try
            Dim lines As String() = {"5", """ML"", 2, 0.008, 0, 0", """ML"", 3, 0.006, 0, 0", """GM"", 6, 0.004, 0, 0", """GM"", 8, 0.002, 0, 0",
                """GP"", 12, 0.002, 0, 0", """GW"", 2.9, 0.001, 0, 5, 0", "5", "1, 1.5, 0, 400", "1.5, 2, 0, 350", "2, 3, 0, 220", "3, 4, 0, 40",
                "4, 5.5, 0, 20", """Chlorobenzène""", "200, 0", "1200, 0.2", "100, 0, 25, 0, 2.5, #FALSE#",
                main.TransSimDataSet.tblModel.FindByID(42).ModelDescription}
            ' The file is written as UTF-8 so that the accented French pollutant name reads back
            ' intact.
            File.WriteAllLines(fileName, lines, Text.Encoding.UTF8)
            ImportFile(main, fileName)
            Assert.Equal({"2 CB"}, OwnModels(main))
            ' The imported model matches example 2 row by row in every column the file carries.
            Assert.Equal(StoredModel(42), StoredModel(43))
        Finally
            TestDatabase.CloseQuietly(main)
            Directory.Delete(Path.GetDirectoryName(fileName), True)
        End Try
    End Sub

    <Fact>
    Public Sub DeletingAnExampleIsRefused_DeletingAnOwnModelRemovesAllItsRows()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.NeuesModellToolStripMenuItem.PerformClick()
            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            ' Deleting an example does nothing: all ten stored rows of example 1 remain.
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(0).Nodes(0)
            main.ModellLöschenToolStripMenuItem.PerformClick()
            Assert.Equal(10, StoredModel(41).Count)

            ' The own model is now the only entry of its group; deleting it removes it from the
            ' tree and all its rows from the database.
            main.myTreeView.SelectedNode = main.myTreeView.Nodes(0).Nodes(1).Nodes(0)
            main.ModellLöschenToolStripMenuItem.PerformClick()
            Assert.Empty(OwnModels(main))
            Assert.Empty(StoredModel(43))
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub RestoringTheExamplesBringsBackTheirStoredData()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            ' The stored lines of both examples are taken before any change, to compare against
            ' after the restore.
            Dim shipped As New List(Of String)(StoredModel(41).Concat(StoredModel(42)))
            With main.TransSimDataSet
                .tblModel.FindByID(42).ModelDescription = "geändert"
                .tblGroundwater.FindByID(41).GWv = 9
                .tblContamination.FindByID(42).IDPollutant = 3
                .tblScenario.FindByID(41).SceTime = 77
                .tblLayer.Select("IDModel=42")(0).Delete()
                .tblContaminationLayers.Select("IDModel=41")(0)("ContConcValue") = 1.0
            End With
            ' The changes are written to the database, so that the restore has stored rows to put
            ' back and not only edits in the dataset.
            main.TableAdapterManager.UpdateAll(main.TransSimDataSet)
            Assert.NotEqual(shipped, StoredModel(41).Concat(StoredModel(42)).ToList())

            TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            ' The restore asks a question, answered Yes, and afterwards both examples match the
            ' earlier lines exactly.
            main.BeispielmodelleWiederherstellenToolStripMenuItem.PerformClick()
            Assert.Equal(shipped, StoredModel(41).Concat(StoredModel(42)).ToList())
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

End Class
