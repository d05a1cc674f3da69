' Menu handlers on the main form create, import, export and delete TransSim models held in the
' typed dataset and its database. Import parses a line-based, comma-separated text file into a
' TransSimModel; GetNewModelID then creates the tblModel row, and AddNewModel writes the layer,
' groundwater, contamination, contamination-layer and scenario rows under that ID. Creating an
' empty model runs the same two steps without a file. Export walks the same tables for the
' selected model and writes them in the order import reads them back, and deletion removes the
' dependent rows before the model row. Option Compare Text makes the string comparisons here, such
' as "#FALSE#" and the Select Case tests, case-insensitive.
Option Compare Text
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a new empty TransSim model to the database.<br/>
    ''' The name of the empty model is <b>myRM.GetString("strNewModel")</b>.<br/>
    ''' The description of the empty model is <b>myRM.GetString("strModelDescription")</b>.
    ''' </summary>
    ''' <remarks>
    ''' Emulate the code in <see cref="ModellImportierenToolStripMenuItem_Click">Import Model</see> as far as needed!
    ''' </remarks>
    Private Sub NeuesModellToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuesModellToolStripMenuItem.Click
        ' The model keeps whatever defaults TransSimModel gives it, apart from the resource-based
        ' name and description set below.
        Dim newModel As New TransSimModel
        Dim newModelID As Long
        With newModel
            .ModelName = myRM.GetString("strNewModel")
            .ModelDescription = myRM.GetString("strModelDescription")
        End With
        ' The ID must exist before AddNewModel runs, because every child row it adds carries
        ' newModel.ModelID.
        newModelID = Me.GetNewModelID(newModel.ModelName, newModel.ModelDescription)
        newModel.ModelID = newModelID
        Me.AddNewModel(newModel)
        Me.PopulateTree(newModelID)
    End Sub
    ''' <summary>
    ''' Opens the dialog in the last folder used and hands the chosen file to ImportFile.
    ''' </summary>
    Private Sub ModellImportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModellladenToolStripMenuItem.Click
        With OpenFileDialog1
            .Filter = myRM.GetString("strFileFilter")
            .InitialDirectory = My.MySettings.Default.strModelDirectory
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.ImportFile(.FileName)
                ' Reached after a parse error too, because ImportFile catches and reports those
                ' itself; the folder is remembered for the next import or export.
                My.MySettings.Default.strModelDirectory = Path.GetDirectoryName(.FileName)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Retieves the next available model ID from the database.<br/>
    ''' A new empty TransSim model is added to the database, its name will be <i>newName</i> and its description will be <i>newDescription</i>.
    ''' </summary>
    ''' <returns>The ID of the added empty model.</returns>
    Private Function GetNewModelID(ByVal newName As String, ByVal newDescription As String) As Long
        ' Creates the row under a provisional unique name, saves and reloads, finds the row again
        ' by that name to learn the ID the database kept, and then renames it to the plain name.
        Dim newRow As TransSimDataSet.tblModelRow = CType(Me.TransSimDataSet.tblModel.NewRow, TransSimDataSet.tblModelRow)
        ' Appending "___" and the current time makes the name distinct from existing rows, so the
        ' Select below finds only this row.
        Dim provisionalName As String = newName & "___" & Now()
        newRow.ModelName = provisionalName
        newRow.ModelDescription = newDescription
        ' getNextModelID returns the largest loaded ID plus one, so tblModel must already be
        ' filled.
        newRow.ID = Me.getNextModelID
        Me.TransSimDataSet.tblModel.Rows.Add(newRow)
        Me.TblModelBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.TransSimDataSet)
        ' The refill replaces the local rows with what the database stored, including the ID it
        ' kept for the new row.
        Me.TblModelTableAdapter.Fill(Me.TransSimDataSet.tblModel)
        ' Single quotes are doubled so the name stays one literal inside the filter; index 0 takes
        ' the first match.
        Dim newModelID As Long = CType(Me.TransSimDataSet.tblModel.Select("ModelName='" & provisionalName.Replace("'", "''") & "'")(0).Item("ID"), Long)
        ' InStr is 1-based, so subtracting 1 gives the length before "___"; for "Model A___…"
        ' InStr returns 8 and Substring(0, 7) gives "Model A". The last three arguments repeat the
        ' row's current values, which the adapter's update matches against. If newName itself
        ' contains "___", the name is cut at that first occurrence.
        Me.TblModelTableAdapter.Update(provisionalName.Substring(0, (InStr(provisionalName, "___", CompareMethod.Text) - 1)), newDescription, newModelID, provisionalName, newDescription, newModelID)
        Me.Validate()
        Me.TblModelBindingSource.EndEdit()
        ' Saving and refilling again lets the dataset show the renamed row.
        Me.TableAdapterManager.UpdateAll(Me.TransSimDataSet)
        Me.TblModelTableAdapter.Fill(Me.TransSimDataSet.tblModel)
        Return newModelID
    End Function
    ''' <summary>
    ''' Adds a new TransSim model to the database. The ID for the model is retrieved using the GetNewModelID function.
    ''' </summary>
    ''' <remarks>Used in routine ModellImportierenToolStripMenuItem_Click.</remarks>
    Private Sub AddNewModel(ByVal myModel As TransSimModel)
        ' Progress steps 6 to 9 continue ImportFile's steps 0 to 5; they are set only while the
        ' bar is visible, which ImportFile arranges and the empty-model path does not.
        If myProgressBar.Visible = True Then myProgressBar.Value = 6
        ' Values follow tblLayer's column order: model ID, depth, foc, Kd, K, soil type, then a
        ' new layer ID. With zero layers the loop is skipped.
        For i As Integer = 0 To myModel.NumberOfLayers - 1
            Me.TransSimDataSet.tblLayer.Rows.Add(New Object() {myModel.ModelID, myModel.LayerDepth(i), myModel.LayerFoc(i), myModel.LayerKd(i), myModel.LayerK(i), myModel.LayerSoilType(i), getNextLayerID})
            ' Each row is saved, accepted and reloaded inside the loop so that getNextLayerID on
            ' the next pass sees the row just written and returns a new ID.
            Me.TblLayerTableAdapter.Update(Me.TransSimDataSet.tblLayer)
            Me.TransSimDataSet.tblLayer.AcceptChanges()
            Me.TblLayerTableAdapter.Fill(Me.TransSimDataSet.tblLayer)
        Next
        If myProgressBar.Visible = True Then myProgressBar.Value = 7
        Me.TblLayerTableAdapter.Update(Me.TransSimDataSet.tblLayer)
        Me.TransSimDataSet.tblLayer.AcceptChanges()
        Me.TblLayerTableAdapter.Fill(Me.TransSimDataSet.tblLayer)
        ' Values go in tblGroundwater's column order. Export and delete later find this row with
        ' ID equal to the model ID.
        Me.TransSimDataSet.tblGroundwater.Rows.Add(myModel.GroundwaterIndex, 0, myModel.GroundwaterFoc, myModel.GroundwaterKd, myModel.GroundwaterMixZone, myModel.GroundwaterWk, myModel.ModelID, myModel.GroundwaterV)
        Me.TblGroundwaterTableAdapter.Update(Me.TransSimDataSet.tblGroundwater)
        Me.TransSimDataSet.tblGroundwater.AcceptChanges()
        ' The groundwater velocity text box is filled directly from the model instead of through a
        ' refill.
        Me.GWvTextBox.Text = myModel.GroundwaterV.ToString
        Me.TblGroundwaterTableAdapter.Fill(Me.TransSimDataSet.tblGroundwater)
        ' Column order is precipitation, area, pollutant ID, model ID; export and delete find this
        ' row by ID equal to the model ID.
        Me.TransSimDataSet.tblContamination.Rows.Add(myModel.ContaminationPrecipitation, myModel.ContaminationArea, myModel.ContaminantIndex, myModel.ModelID)
        Me.TblContaminationTableAdapter.Update(Me.TransSimDataSet.tblContamination)
        Me.TransSimDataSet.tblContamination.AcceptChanges()
        Me.TblContaminationTableAdapter.Fill(Me.TransSimDataSet.tblContamination)
        For i As Integer = 0 To myModel.NumberOfContaminations - 1
            ' Column order is model ID, from, to, concentration, type, new ID. The file lists type
            ' before concentration, so the order differs from ImportFile.
            Me.TransSimDataSet.tblContaminationLayers.Rows.Add(New Object() {myModel.ModelID, myModel.ContaminationFrom(i), myModel.ContaminationTo(i), myModel.ContaminationConcentration(i), myModel.ContaminationType(i), getNextContLayerID})
            ' Saved per row for the same reason as the layers: getNextContLayerID must see the
            ' previous row.
            Me.TblContaminationLayersTableAdapter.Update(Me.TransSimDataSet.tblContaminationLayers)
            Me.TransSimDataSet.tblContaminationLayers.AcceptChanges()
            Me.TblContaminationLayersTableAdapter.Fill(Me.TransSimDataSet.tblContaminationLayers)
        Next
        If myProgressBar.Visible = True Then myProgressBar.Value = 8
        Me.TblContaminationLayersTableAdapter.Update(Me.TransSimDataSet.tblContaminationLayers)
        ' Values follow tblScenario's column order, with the model ID second to last. Export and
        ' delete find the row by ID equal to the model ID.
        Me.TransSimDataSet.tblScenario.Rows.Add(New Object() {myModel.Precipitation, myModel.Infiltration, myModel.ScenarioTime, myModel.ScenarioXobs, myModel.ScenarioYobs, myModel.ScenarioZobs, myModel.ScenarioPrecision, myModel.ScenarioPreferentialFlux, myModel.ScenarioPFInfiltration, myModel.ScenarioPFSoil, myModel.ScenarioPFLayerType, myModel.ScenarioPFFluxFoc, myModel.ScenarioPFFluxKd, myModel.DiffusionUpwards, "", myModel.ScenarioType, myModel.ModelID, VariantType.Null})
        Me.TblScenarioTableAdapter.Update(Me.TransSimDataSet.tblScenario)
        Me.TransSimDataSet.tblScenario.AcceptChanges()
        Me.TblScenarioTableAdapter.Fill(Me.TransSimDataSet.tblScenario)
        If myProgressBar.Visible = True Then myProgressBar.Value = 9
        ' A final save of every table sends any change still pending.
        Me.TableAdapterManager.UpdateAll(Me.TransSimDataSet)
    End Sub
    ''' <summary>
    ''' Sorts all current rows by ID and takes the last one, so the result is the maximum plus one;
    ''' with IDs 3, 7 and 12 it returns 13. On an empty table UBound is -1 and the index throws.
    ''' </summary>
    Private Function getNextModelID() As Long
        Dim myRows As DataRow() = Me.TransSimDataSet.tblModel.Select("1=1", "ID")
        Return CType(myRows(UBound(myRows))("ID"), Long) + 1
    End Function
    ''' <summary>
    ''' Same maximum-plus-one rule for tblLayer, so it depends on the per-row refill in AddNewModel.
    ''' </summary>
    Private Function getNextLayerID() As Long
        Dim myRows As DataRow() = Me.TransSimDataSet.tblLayer.Select("1=1", "ID")
        Return CType(myRows(UBound(myRows))("ID"), Long) + 1
    End Function
    ''' <summary>
    ''' Same maximum-plus-one rule for tblContaminationLayers.
    ''' </summary>
    Private Function getNextContLayerID() As Long
        Dim myRows As DataRow() = Me.TransSimDataSet.tblContaminationLayers.Select("1=1", "ID")
        Return CType(myRows(UBound(myRows))("ID"), Long) + 1
    End Function
    ''' <summary>
    ''' The file is read in a fixed line order: layer count; one line per layer; a groundwater line;
    ''' contamination count; one line per contamination; pollutant name; area and precipitation;
    ''' precipitation and infiltration; a scenario line; an optional preferential-flow or diffusion
    ''' line; then the description up to the end.
    ''' </summary>
    Private Sub ImportFile(ByVal myFilename As String)
        myProgressBar.Minimum = 0
        myProgressBar.Maximum = 10
        myProgressBar.Visible = True
        myStatusLabel.Text = myRM.GetString("strLoading")
        ' DoEvents lets the progress bar and status text show before the blocking read starts.
        Application.DoEvents()
        ' The reader is opened outside the Try, so a file that cannot be opened raises to the
        ' caller instead of showing the message box below.
        Dim myStreamReader As New StreamReader(myFilename, System.Text.Encoding.UTF8)
        Try
            Application.UseWaitCursor = True
            Dim newModel As New TransSimModel
            Dim data() As String
            ' The model name is the file name up to ".trs"; for "Site.trs" InStr returns 5 and
            ' Substring(0, 4) gives "Site". Without ".trs" the name keeps its default.
            If InStr(myFilename, ".trs", CompareMethod.Text) > 0 Then
                newModel.ModelName = Path.GetFileName(myFilename).Substring(0, InStr(Path.GetFileName(myFilename), ".trs", CompareMethod.Text) - 1)
            End If
            ' The first line holds the layer count; text that is not a whole number throws and
            ' ends in the Catch below.
            newModel.initializeLayers(CType(myStreamReader.ReadLine(), Integer))
            Dim rowsArray() As DataRow
            For i As Integer = 0 To newModel.NumberOfLayers - 1
                data = myStreamReader.ReadLine().Split(","c)
                ' The quoted soil code becomes a single-quoted filter literal, so "GW" gives
                ' USCS='GW'. If no soil type matches, rowsArray(0) throws.
                rowsArray = Me.TransSimDataSet.Tables("tblSoilType").Select("USCS=" & data(0).Replace("""", "'"))
                newModel.LayerSoilType(i) = CType(rowsArray(0).Item("ID"), Integer)
                newModel.LayerDepth(i) = CType(data(1).Replace("""", ""), Double)
                newModel.LayerFoc(i) = CType(data(2).Replace("""", ""), Double)
                newModel.LayerKd(i) = CType(data(3).Replace("""", ""), Double)
                newModel.LayerK(i) = CType(data(4).Replace("""", ""), Double)
            Next i
            myProgressBar.Value = 1
            data = myStreamReader.ReadLine().Split(","c)
            ' The groundwater line reads soil code, velocity, foc, Kd, mixing zone and Wk, the
            ' same order export writes.
            rowsArray = Me.TransSimDataSet.Tables("tblSoilType").Select("USCS=" & data(0).Replace("""", "'"))
            newModel.GroundwaterIndex = CType(rowsArray(0).Item("ID"), Integer)
            newModel.GroundwaterV = CType(data(1).Replace("""", ""), Double)
            newModel.GroundwaterFoc = CType(data(2).Replace("""", ""), Double)
            newModel.GroundwaterKd = CType(data(3).Replace("""", ""), Double)
            newModel.GroundwaterMixZone = CType(data(4).Replace("""", ""), Double)
            newModel.GroundwaterWk = CType(data(5).Replace("""", ""), Double)
            ' The next line holds the number of contamination lines that follow.
            newModel.InitializeContamination(CType(myStreamReader.ReadLine, Integer))
            myProgressBar.Value = 2
            For i As Integer = 0 To newModel.NumberOfContaminations - 1
                data = myStreamReader.ReadLine().Split(","c)
                newModel.ContaminationFrom(i) = CType(data(0).Replace("""", ""), Double)
                newModel.ContaminationTo(i) = CType(data(1).Replace("""", ""), Double)
                newModel.ContaminationType(i) = CType(data(2).Replace("""", ""), Integer)
                newModel.ContaminationConcentration(i) = CType(data(3).Replace("""", ""), Double)
            Next i
            myProgressBar.Value = 3
            ' Deutsch is the default; only a UI culture starting with "fr" switches the lookup to
            ' the Francais column.
            Dim strLanguage As String = "Deutsch"
            Select Case myUICult.Substring(0, 2)
                Case "de"
                    strLanguage = "Deutsch"
                Case "fr"
                    strLanguage = "Francais"
            End Select
            ' The whole line is the pollutant name, and its double quotes become single quotes so
            ' it forms a filter literal such as Deutsch='X'.
            Dim pollutant As String = myStreamReader.ReadLine().Replace("""", "'")
            rowsArray = Me.TransSimDataSet.tblPollutant.Select(strLanguage & "=" & pollutant)
            ' A missing pollutant is the only lookup here that raises its own message; a missing
            ' soil type fails with an index error instead.
            If rowsArray.Length = 0 Then
                Throw New Exception(myRM.GetString("strErrPollutantNotInDB") & ": " & pollutant)
            Else
                newModel.ContaminantIndex = CType(rowsArray(0).Item("ID"), Integer)
            End If
            data = myStreamReader.ReadLine().Split(","c)
            ' These two fields are converted without removing quotes, matching export, which
            ' writes them unquoted.
            newModel.ContaminationArea = CType(data(0), Double)
            newModel.ContaminationPrecipitation = CType(data(1), Double)
            data = myStreamReader.ReadLine().Split(","c)
            newModel.Precipitation = CType(data(0).Replace("""", ""), Double)
            newModel.Infiltration = CType(data(1).Replace("""", ""), Double)
            ' Scenario line order is time, scenario type, X, Y and Z observation points, then the
            ' precision flag.
            data = myStreamReader.ReadLine().Split(","c)
            newModel.ScenarioTime = CType(data(0).Replace("""", ""), Double)
            newModel.ScenarioType = CType(data(1).Replace("""", ""), Integer)
            newModel.ScenarioXobs = CType(data(2).Replace("""", ""), Double)
            newModel.ScenarioYobs = CType(data(3).Replace("""", ""), Double)
            newModel.ScenarioZobs = CType(data(4).Replace("""", ""), Double)
            ' Only "#FALSE#" (export writes a space before it) gives False; any other value,
            ' "#TRUE#" included, gives True.
            If Trim(data(5).Replace("""", "")) = "#FALSE#" Then
                newModel.ScenarioPrecision = False
            Else
                newModel.ScenarioPrecision = True
            End If
            myProgressBar.Value = 4
            ' This line is a preferential-flow line, a diffusion flag or the first description
            ' line, depending on what export wrote for the scenario type.
            data = myStreamReader.ReadLine().Split(","c)
            ' Five fields that start with a number mark the current preferential-flow line; a
            ' description line with commas in it is not one.
            If data.GetUpperBound(0) = 4 AndAlso IsNumeric(data(0)) Then 'model with preferential flow current variant
                newModel.ScenarioPreferentialFlux = True
                newModel.ScenarioPFInfiltration = CType(data(0).Replace("""", ""), Double)
                newModel.ScenarioPFSoil = CType(data(1).Replace("""", ""), Double)
                rowsArray = Me.TransSimDataSet.Tables("tblSoilType").Select("USCS=" & data(2).Replace("""", "'"))
                newModel.ScenarioPFLayerType = CType(rowsArray(0).Item("ID"), Integer)
                newModel.ScenarioPFFluxFoc = CType(data(3).Replace("""", ""), Double)
                newModel.ScenarioPFFluxKd = CType(data(4).Replace("""", ""), Double)
            Else 'model with preferential flow older variant or without preferential flow
                ' When the line is neither flag, it is the start of the description; Join restores
                ' the commas that Split removed.
                Select Case data(0)
                    Case "#TRUE#"
                        newModel.DiffusionUpwards = True
                    Case "#FALSE#"
                        newModel.DiffusionUpwards = False
                    Case Else
                        newModel.ModelDescription = String.Join(",", data) & Environment.NewLine
                End Select
            End If
            ' Everything left in the file is appended to the description, because export writes it
            ' last; the line end export writes after it is dropped.
            newModel.ModelDescription = (newModel.ModelDescription & myStreamReader.ReadToEnd()).TrimEnd(ControlChars.Cr, ControlChars.Lf)
            ' The file is closed before the slower database work; the Dispose in Finally also
            ' covers failures.
            myStreamReader.Close()

            myProgressBar.Value = 5
            myStatusLabel.Text &= ", update database"
            Application.DoEvents()
            ' Same two steps as creating an empty model: obtain the ID, then write the child rows
            ' under it.
            Dim newModelID As Long = Me.GetNewModelID(newModel.ModelName, newModel.ModelDescription)
            newModel.ModelID = newModelID
            Me.AddNewModel(newModel)

            Me.PopulateTree(newModelID)
            If myProgressBar.Visible Then myProgressBar.Value = 10
            ' Selects the last child of the second node under the first root, where the new model
            ' is expected to sit after PopulateTree.
            Me.myTreeView.SelectedNode = Me.myTreeView.Nodes(0).Nodes(1).Nodes(Me.myTreeView.Nodes(0).Nodes(1).Nodes.Count - 1)
        Catch ex As Exception
            ' Any failure ends the import with a message; rows written before a later failure stay
            ' in the database.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Finally
            myStreamReader.Dispose()
            Application.UseWaitCursor = False
        End Try
        ' Runs after both success and failure, so the bar and status text are always reset.
        myProgressBar.Visible = False
        myStatusLabel.Text = ""
    End Sub
    Private Sub ModellExportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModellExportierenToolStripMenuItem.Click
        With Me.SaveFileDialog1
            .InitialDirectory = My.MySettings.Default.strModelDirectory
            .Filter = myRM.GetString("strFileFilter")
            .FileName = Me.ModelNameTextBox.Text
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' False overwrites any existing file; UTF-8 matches the encoding import reads
                ' with.
                Dim myStreamWriter As New StreamWriter(.FileName, False, System.Text.Encoding.UTF8)
                Try

                    With Me
                        ' The binding-source filter is used only to count the rows, and it stays
                        ' set after export.
                        .TblLayerBindingSource.Filter = "IDModel=" & CStr(selectedModel)
                        Dim numberOfLayers As Integer = .TblLayerBindingSource.Count
                        myStreamWriter.WriteLine(numberOfLayers)
                        ' Layers are written in increasing depth order.
                        Dim layerRows As DataRow() = .TransSimDataSet.Tables("tblLayer").Select("IDModel=" & CStr(selectedModel), "LayerDepth")
                        'don't use the binding source anymore because the sorting cannot be controlled
                        For Each layerRow As DataRow In layerRows
                            Dim SoilTypeRows As DataRow() = .TransSimDataSet.Tables("tblSoilType").Select("ID=" & CStr(CType(layerRow("IDSoilType"), Integer)))
                            ' Column 0 of the soil type row is written quoted, since import looks
                            ' the soil type up by its USCS code.
                            myStreamWriter.Write("""" & SoilTypeRows(0).Item(0).ToString & """, ")
                            myStreamWriter.Write(CStr(CType(layerRow("LayerDepth"), Double)) & ", ")
                            ' A missing foc, Kd or K is written as 0 so each layer line keeps five
                            ' fields.
                            If IsDBNull(layerRow("LayerFoc")) Then
                                myStreamWriter.Write("0, ")
                            Else
                                myStreamWriter.Write(CStr(CType(layerRow("LayerFoc"), Double)) & ", ")
                            End If
                            If IsDBNull(layerRow("LayerKd")) Then
                                myStreamWriter.Write("0, ")
                            Else
                                myStreamWriter.Write(CStr(CType(layerRow("LayerKd"), Double)) & ", ")
                            End If
                            If IsDBNull(layerRow("LayerK")) Then
                                myStreamWriter.WriteLine("0")
                            Else
                                myStreamWriter.WriteLine(CType(layerRow("LayerK"), Double))
                            End If
                        Next
                        ' A single groundwater line is expected, found by ID equal to the model
                        ' ID.
                        Dim groundwaterRows As DataRow() = .TransSimDataSet.Tables("tblGroundwater").Select("ID=" & CStr(selectedModel))
                        For Each groundwaterRow As DataRow In groundwaterRows
                            Dim SoilTypeRows As DataRow() = .TransSimDataSet.Tables("tblSoilType").Select("ID=" & CStr(CType(groundwaterRow("IDSoilType"), Integer)))
                            myStreamWriter.Write("""" & SoilTypeRows(0).Item(0).ToString & """, ")
                            myStreamWriter.Write(CStr(CType(groundwaterRow("GWv"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(groundwaterRow("GWFoc"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(groundwaterRow("GWKd"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(groundwaterRow("GWMixZone"), Double)) & ", ")
                            myStreamWriter.WriteLine(CType(groundwaterRow("GWWk"), Double))
                        Next
                        .TblContaminationLayersBindingSource.Filter = "IDModel=" & CStr(selectedModel)
                        Dim numberOfContaminations As Integer = .TblContaminationLayersBindingSource.Count
                        myStreamWriter.WriteLine(numberOfContaminations)
                        ' Contaminations are written in increasing ContFrom order.
                        Dim contaminationRows As DataRow() = .TransSimDataSet.Tables("tblContaminationLayers").Select("IDModel=" & CStr(selectedModel), "ContFrom")
                        'don't use the binding source anymore because the sorting cannot be controlled
                        For Each contaminationRow As DataRow In contaminationRows
                            myStreamWriter.Write(CStr(CType(contaminationRow("ContFrom"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(contaminationRow("ContTo"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(contaminationRow("IDConcType"), Integer)) & ", ")
                            myStreamWriter.WriteLine(CType(contaminationRow("ContConcValue"), Double))
                        Next
                        ' Only the first contamination row's pollutant and area lines match what
                        ' import reads.
                        Dim contRows As DataRow() = .TransSimDataSet.Tables("tblContamination").Select("ID=" & CStr(selectedModel))
                        For Each contRow As DataRow In contRows
                            Dim pollutantRows As DataRow() = .TransSimDataSet.Tables("tblPollutant").Select("ID=" & CStr(CType(contRow("IDPollutant"), Integer)))
                            ' The pollutant name goes on its own quoted line, in the column of the
                            ' UI language that import looks it up in. Import reads the whole line as
                            ' the lookup value.
                            myStreamWriter.WriteLine("""" & pollutantRows(0).Item(CStr(IIf(myUICult.Substring(0, 2) = "fr", "Francais", "Deutsch"))).ToString & """")
                            ' Area comes before precipitation, the order import reads at that
                            ' point.
                            myStreamWriter.Write(CStr(CType(contRow("ContArea"), Double)) & ", ")
                            myStreamWriter.WriteLine(CType(contRow("ContPrecipitation"), Double))
                        Next
                        Dim scenarioRows As DataRow() = .TransSimDataSet.Tables("tblScenario").Select("ID=" & CStr(selectedModel))
                        For Each scenarioRow As DataRow In scenarioRows
                            ' Precipitation and infiltration make one line, then the scenario line
                            ' follows.
                            myStreamWriter.Write(CStr(CType(scenarioRow("ScePrecipitaton"), Double)) & ", ")
                            myStreamWriter.WriteLine(CType(scenarioRow("SceInfiltration"), Double))
                            myStreamWriter.Write(CStr(CType(scenarioRow("SceTime"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(scenarioRow("IDSceType"), Integer)) & ", ")
                            myStreamWriter.Write(CStr(CType(scenarioRow("SceXobs"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(scenarioRow("SceYobs"), Double)) & ", ")
                            myStreamWriter.Write(CStr(CType(scenarioRow("SceZobs"), Double)) & ", ")
                            ' Import trims the flag and treats anything but "#FALSE#" as True.
                            If CType(scenarioRow("ScePrecision"), Boolean) Then
                                myStreamWriter.WriteLine("#TRUE#")
                            Else
                                myStreamWriter.WriteLine("#FALSE#")
                            End If
                            ' Scenario type 0 writes a five-field preferential-flow line only when
                            ' preferential flux is set; otherwise no line is written, and the
                            ' description follows directly. Other types write the diffusion flag,
                            ' which import detects by its exact text.
                            If CType(scenarioRow("IDSceType"), Integer) = 0 Then
                                If CType(scenarioRow("ScePreferentialFlux"), Boolean) Then
                                    myStreamWriter.Write(CStr(CType(scenarioRow("ScePFInfiltration"), Double)) & ", ")
                                    myStreamWriter.Write(CStr(CType(scenarioRow("ScePFSoil"), Double)) & ", ")
                                    Dim SoilTypeRows As DataRow() = .TransSimDataSet.Tables("tblSoilType").Select("ID=" & CStr(CType(scenarioRow("ScePFLayerName"), Integer)))
                                    myStreamWriter.Write("""" & SoilTypeRows(0).Item(0).ToString & """, ")
                                    myStreamWriter.Write(CStr(CType(scenarioRow("ScePFFluxFoc"), Double)) & ", ")
                                    myStreamWriter.WriteLine(CType(scenarioRow("ScePFFluxKd"), Double))
                                End If
                            Else
                                If CType(scenarioRow("SceDiffusionUpwards"), Boolean) Then
                                    myStreamWriter.WriteLine("#TRUE#")
                                Else
                                    myStreamWriter.WriteLine("#FALSE#")
                                End If
                            End If
                        Next
                        ' Column 1 of the model row is written last; import appends everything
                        ' from here to the end of the file to the description.
                        myStreamWriter.WriteLine(.TransSimDataSet.Tables("tblModel").Select("ID=" & CStr(selectedModel))(0).Item(1).ToString)
                    End With
                Finally
                    myStreamWriter.Dispose()
                End Try
                ' Reached only when writing succeeded, because an exception skips it after the
                ' Finally.
                My.MySettings.Default.strModelDirectory = Path.GetDirectoryName(.FileName)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Does nothing when the selected node has no Tag; tags below intIndexEigeneModelle mark
    ''' example models, which are never deleted.
    ''' </summary>
    Private Sub ModellLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModellLöschenToolStripMenuItem.Click
        If Not (Me.myTreeView.SelectedNode.Tag Is Nothing) Then
            If CType(Me.myTreeView.SelectedNode.Tag, Integer) < Me.intIndexEigeneModelle Then
                'selectierter Node ist vom Ordner Beispielmodelle
                MsgBox(myRM.GetString("strExampleNoDelete"), MsgBoxStyle.Information, My.Application.Info.Title)
            Else
                If MsgBox(myRM.GetString("strDeleteModel") & " '" & Me.ModelNameTextBox.Text & "' (ID=" & CStr(selectedModel) & ") ", MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                    ' The deleting flag is raised around the deletion and reset after the tree
                    ' rebuild.
                    deleting = True
                    With Me.TransSimDataSet
                        ' Child rows are marked deleted before the model row, the reverse of the
                        ' order AddNewModel inserts them.
                        Dim scenarioRows As DataRow() = .Tables("tblScenario").Select("ID=" & CStr(selectedModel))
                        For Each scenRow As DataRow In scenarioRows
                            scenRow.Delete()
                        Next
                        Dim contLayerRows As DataRow() = .Tables("tblContaminationLayers").Select("IDModel=" & CStr(selectedModel))
                        For Each contLayerRow As DataRow In contLayerRows
                            contLayerRow.Delete()
                        Next
                        Dim contRows As DataRow() = .Tables("tblContamination").Select("ID=" & CStr(selectedModel))
                        For Each contRow As DataRow In contRows
                            contRow.Delete()
                        Next
                        Dim gwRows As DataRow() = .Tables("tblGroundwater").Select("ID=" & CStr(selectedModel))
                        For Each gwRow As DataRow In gwRows
                            gwRow.Delete()
                        Next
                        Dim layerRows As DataRow() = .Tables("tblLayer").Select("IDModel=" & CStr(selectedModel))
                        For Each layerRow As DataRow In layerRows
                            layerRow.Delete()
                        Next
                        Dim modelRows As DataRow() = .Tables("tblModel").Select("ID=" & CStr(selectedModel))
                        For Each modelRow As DataRow In modelRows
                            modelRow.Delete()
                        Next
                    End With
                    ' One call sends all marked deletions to the database.
                    Me.TableAdapterManager.UpdateAll(Me.TransSimDataSet)
                    ' The tree is rebuilt with 0, since the deleted model's ID no longer exists.
                    Me.PopulateTree(0)
                    deleting = False
                End If
            End If
        End If
    End Sub
    Private Sub MnuItem_Beenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
