' Turns the form's fields and dataset rows into a TransSimModel and runs the simulation on it.
' CmdSimulate_Click first sizes the model's layer and contamination arrays from the row counts for
' selectedModel. GetParameters then fills them through the same row filters, so the sizing has to
' come first. A click during a run only sets calculationStop. Afterwards, results go to frmGraph
' if profiles were produced, and the mouse handlers pick the button image from the simulating
' flag.
Option Compare Text
Partial Public Class frmMain

    ''' <summary>
    ''' Copies layers, groundwater and contamination layers from TransSimDataSet filtered by
    ''' IDModel, and the scenario values from the form's controls. The layer and contamination
    ''' arrays must already hold as many entries as the matching rows, which CmdSimulate_Click
    ''' arranges.
    ''' </summary>
    Public Sub GetParameters(ByRef myModel As TransSimModel, ByVal IDModel As Integer)

        Dim myIndex As Integer = 0

        With myModel
            ' General
            .ModelName = ModelNameTextBox.Text

            ' Soil
            Dim dRows() As DataRow = TransSimDataSet.Tables("tblLayer").Select("IDModel=" & IDModel, "LayerDepth")
            For Each myRow As DataRow In dRows
                .LayerSoilType(myIndex) = CInt(myRow("IDSoilType"))
                .LayerDepth(myIndex) = CDbl(myRow("LayerDepth"))
                ' LayerFoc kann DBNull sein
                If IsDBNull(myRow("LayerFoc")) Then
                    ' A missing foc, Kd or K is passed on as 0.
                    .LayerFoc(myIndex) = 0
                Else
                    .LayerFoc(myIndex) = CDbl(myRow("LayerFoc"))
                End If
                ' LayerKd kann DBNull sein
                If IsDBNull(myRow("LayerKd")) Then
                    .LayerKd(myIndex) = 0
                Else
                    .LayerKd(myIndex) = CDbl(myRow("LayerKd"))
                End If
                ' LayerK kann DBNull sein
                If IsDBNull(myRow("LayerK")) Then
                    .LayerK(myIndex) = 0
                Else
                    .LayerK(myIndex) = CDbl(myRow("LayerK"))
                End If

                myIndex += 1
            Next
            ' Groundwater
            dRows = TransSimDataSet.Tables("tblGroundwater").Select("ID=" & IDModel)
            For Each myRow As DataRow In dRows
                .GroundwaterIndex = myRow("IDSoilType")
                .GroundwaterI = GWi.Text 'grundwasserI
                ' GwFoc kann DBNull sein
                If IsDBNull(myRow("GWFoc")) Then
                    .GroundwaterFoc = 0
                Else
                    .GroundwaterFoc = CDbl(myRow("GWFoc"))
                End If
                ' GwKd kann DBNull sein
                If IsDBNull(myRow("GWKd")) Then
                    .GroundwaterKd = 0
                Else
                    .GroundwaterKd = CDbl(myRow("GWKd"))
                End If
                ' GWMixZone kann DBNull sein
                If IsDBNull(myRow("GWMixZone")) Then
                    ' Unlike the other groundwater fields, a missing mix zone becomes -1 rather
                    ' than 0.
                    .GroundwaterMixZone = -1
                Else
                    .GroundwaterMixZone = CDbl(myRow("GWMixZone"))
                End If
                ' GWWk kann DBNull sein
                If IsDBNull(myRow("GWWk")) Then
                    .GroundwaterWk = 0
                Else
                    .GroundwaterWk = CDbl(myRow("GWWk"))
                End If
            Next

            ' Contamination
            myIndex = 0
            ' The pollutant name is looked up in the column for the UI language: a "de" prefix
            ' gives Deutsch, "fr" gives Francais, and any other prefix keeps the Deutsch default.
            ' Substring needs myUICult to have at least two characters.
            Dim strLanguage As String = "Deutsch"
            Select Case myUICult.Substring(0, 2)
                Case "de"
                    strLanguage = "Deutsch"
                Case "fr"
                    strLanguage = "Francais"
            End Select
            ' Single quotes in the name are doubled for the filter syntax, so l'eau becomes
            ' 'l''eau'. At least one row must match, or dRows(0) below throws
            ' IndexOutOfRangeException.
            dRows = TransSimDataSet.Tables("tblPollutant").Select(strLanguage & "='" & Me.ContaminantNameComboBox.Text.Replace("'", "''") & "'")
            .Contaminant = ContaminantNameComboBox.Text  'contaminant 
            .ContaminantIndex = CInt(dRows(0)("ID"))
            .ContaminationArea = CDbl(ContAreaTextBox.Text)
            .ContaminationPrecipitation = CDbl(ContPrecipitationTextBox.Text)

            ' Contamination layers are stored in ContFrom order, starting again at index 0.
            dRows = TransSimDataSet.Tables("tblContaminationLayers").Select("IDModel=" & IDModel, "ContFrom")
            For Each myRow As DataRow In dRows
                .ContaminationFrom(myIndex) = CDbl(myRow("ContFrom"))
                .ContaminationTo(myIndex) = CDbl(myRow("ContTo"))
                .ContaminationConcentration(myIndex) = CDbl(myRow("ContConcValue"))
                .ContaminationType(myIndex) = CInt(myRow("IDConCType"))
                myIndex += 1
            Next

            ' Scenario parameters
            .ScenarioDescription = PrecipitationComboBox.Text
            .Precipitation = CDbl(ScePrecipitationTextBox.Text)
            .Infiltration = CDbl(SceInfiltrationTextBox.Text)
            .ScenarioTime = CDbl(SceTimeTextBox.Text)
            .ScenarioType = CInt(SceTypeComboBox.SelectedValue)
            ' Upward diffusion is read from the check box only for scenario type 1; any other type
            ' forces False.
            If .ScenarioType = 1 Then
                .DiffusionUpwards = SceDiffusionUpwardsCheckBox.Checked
            Else
                .DiffusionUpwards = False
            End If

            .ScenarioXobs = CDbl(SceXobsTextBox.Text)
            .ScenarioYobs = CDbl(SceYobsTextBox.Text)
            .ScenarioZobs = CDbl(SceZobsTextBox.Text)
            .ScenarioPrecision = ScePrecisionCheckBox.Checked
            .ScenarioPreferentialFlux = ScePreferentialFluxCheckBox.Checked
            ' The preferential-flow fields may be left empty. Empty text becomes 0, and any other
            ' text goes through CDbl.
            If ScePFInfiltrationTextBox.Text = "" Then
                .ScenarioPFInfiltration = 0
            Else
                .ScenarioPFInfiltration = CDbl(ScePFInfiltrationTextBox.Text)
            End If
            If ScePFSoilTextBox.Text = "" Then
                .ScenarioPFSoil = 0
            Else
                .ScenarioPFSoil = CDbl(ScePFSoilTextBox.Text)
            End If
            .ScenarioPFLayerType = CInt(ScePFLayerNameComboBox.SelectedValue)
            If ScePFFluxFocTextBox.Text = "" Then
                .ScenarioPFFluxFoc = 0
            Else
                .ScenarioPFFluxFoc = CDbl(ScePFFluxFocTextBox.Text)
            End If
            If ScePFFluxKdTextBox.Text = "" Then
                .ScenarioPFFluxKd = 0
            Else
                .ScenarioPFFluxKd = CDbl(ScePFFluxKdTextBox.Text)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Starts a run of the selected model, or stops the run that goes on (Simulation checks
    ''' calculationStop), then shows the results window with that run.
    ''' </summary>
    Private Sub CmdSimulate_Click(sender As Object, e As EventArgs) Handles cmdSimulate.Click
        If simulating Then
            calculationStop = True
            Exit Sub
        End If
        simulating = True
        calculationStop = False
        ' Image index 13 is used while a run goes on and 10 when idle, the same pairs the mouse
        ' handlers below choose from.
        cmdSimulate.ImageIndex = 13
        myModelData = New TransSimModel
        ' The array sizes come from the same IDModel filters that GetParameters uses, so each row
        ' gets a slot.
        myModelData.initializeLayers(TransSimDataSet.tblLayer.Select("IDModel=" & selectedModel).Length)
        myModelData.InitializeContamination(TransSimDataSet.tblContaminationLayers.Select("IDModel=" & selectedModel).Length)
        GetParameters(myModelData, selectedModel)
        myModelData.ModelID = selectedModel
        mySimulationData = New SimulationData
        Try
            Simulation.Simulate(myModelData, TransSimDataSet.tblPollutant, TransSimDataSet.tblSoilType, myProgressBar, myStatusLabel, mySimulationData)
        Finally
            ' Runs even if Simulate throws, so the button can start a new run afterwards.
            simulating = False
            cmdSimulate.ImageIndex = 10
        End Try
        ' A stopped run is shown as well (the info box marks it); a run that ended on an error message has no profiles.
        If mySimulationData.gConcProfilesCtot IsNot Nothing Then
            ' Closing the default frmGraph instance disposes the old window. The next reference
            ' creates a new one, which receives this run's data before Show.
            frmGraph.Close()
            frmGraph.myModelData = myModelData
            frmGraph.mySimulationData = mySimulationData
            frmGraph.Show()
        End If
    End Sub

    Private Sub CmdSimulate_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdSimulate.MouseMove
        ' The hover image is 13 while simulating and 11 otherwise; MouseLeave restores 12 or 10.
        cmdSimulate.ImageIndex = If(simulating, 13, 11)
    End Sub

    Private Sub CmdSimulate_MouseLeave(sender As Object, e As EventArgs) Handles cmdSimulate.MouseLeave
        cmdSimulate.ImageIndex = If(simulating, 12, 10)
    End Sub

End Class
