' Shows the results of one simulation run for one model and lets the user print or export them. On
' load the form fills the data tables and filters them to the model's ID, and builds the info box
' text. InitChart then visits every chart area: SetSeries and DrawProfiles raise or lower the
' shared extremes myTimeMin and myConcMax, and FormatChartArea must run after them because it
' reads those values for the axes. Printing is driven by the print document's events: BeginPrint
' resets the page counter, the row position and the printed flags; QueryPageSettings chooses the
' orientation of each page; and PrintPage lays out the labels, the grids and the chart.
' PrintDataGridView keeps nRowPos from one page to the next so that a long grid continues where it
' stopped. The two public data fields must be set before the form loads, and with Option Compare
' Text every string comparison below ignores case.
Option Compare Text

Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports ExcelLibrary.SpreadSheet
Imports System.IO

''' <summary>
''' The caller assigns mySimulationData and myModelData before showing the form; every chart, text,
''' print and export routine reads them and none of them replaces them.
''' </summary>
Public Class frmGraph
#Region "Declarations"
    ''' <summary>
    ''' Simulation results: the time arrays are read at indexes 0 to gNumberOfPoints, and the
    ''' profile arrays at depth node 0 to gNx by a time column.
    ''' </summary>
    Public mySimulationData As Globals.SimulationData
    ''' <summary>
    ''' Model inputs used here: ModelID for the grid filters, ScenarioTime to scale the time axes
    ''' and the legend labels, and the last LayerDepth entry as the profile depth.
    ''' </summary>
    Public myModelData As Globals.TransSimModel

    ''' <summary>
    ''' Largest concentration among the drawn profiles. DrawProfiles resets it, SetProfileSeries
    ''' raises it, and FormatChartArea uses it as the profile X-axis maximum.
    ''' </summary>
    Private myConcMax As Double = 0.0
    ''' <summary>
    ''' Starts huge so that the first time series replaces it with its smallest X value; it is only
    ''' ever lowered after that.
    ''' </summary>
    Private myTimeMin As Double = 1.0e99

    ''' <summary>
    ''' Decided again on page 1 of each print job: True puts the grids beside the chart on one page,
    ''' False moves the grids to the following pages.
    ''' </summary>
    Private PrintOnSinglePage As Boolean = True
    ''' <summary>
    ''' Page counter of the current print job; 1 selects landscape and the chart, and 2 adds the
    ''' groundwater block.
    ''' </summary>
    Private nPageNo As Integer = 1
    ''' <summary>
    ''' Index of the next grid row to print; it survives between PrintPage calls so a grid can
    ''' continue on a new page.
    ''' </summary>
    Private nRowPos As Integer = 0
    ''' <summary>
    ''' Set once every row of a grid is out, so later pages skip that grid; reset by BeginPrint.
    ''' </summary>
    Private dgvSoilHasBeenPrinted As Boolean = False
    Private dgvContHasBeenPrinted As Boolean = False
#End Region
#Region "Form"
    ''' <summary>
    ''' Load form's data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each table is filled before it is used: tblSoilType must be loaded before RepaintAll
        ' looks up the groundwater soil type by ID.
        Me.TblConcTypeTableAdapter.Fill(Me.TransSimDataSet.tblConcType)
        Me.TblSoilTypeTableAdapter.Fill(Me.TransSimDataSet.tblSoilType)
        Me.TblLayerTableAdapter.Fill(Me.TransSimDataSet.tblLayer)
        Me.TblContaminationLayersTableAdapter.Fill(Me.TransSimDataSet.tblContaminationLayers)
        Me.TblGroundwaterTableAdapter.Fill(Me.TransSimDataSet.tblGroundwater)
        ' The layer and contamination tables are keyed by IDModel, while the groundwater table is
        ' keyed by its own ID, which is compared with the model ID.
        TblLayerBindingSource.Filter = "IDModel=" & myModelData.ModelID
        TblGroundwaterBindingSource.Filter = "ID=" & myModelData.ModelID
        TblContaminationLayersBindingSource.Filter = "IDModel=" & myModelData.ModelID
        Me.ToolStripStatusLabel1.Width = Me.Width - 20
        ' Selecting the first entry raises SelectedIndexChanged if the index changes, which draws
        ' the profiles from gConcProfilesCtot and sets the profile axis title from the combo item.
        Me.ToolStripComboBoxConcentration.SelectedIndex = 0
        ' The handlers are attached here, once per form, so that printing and preview both go
        ' through BeginPrint, QueryPageSettings and PrintPage.
        AddHandler Me.myPrintDocument.PrintPage, AddressOf PrintPage
        AddHandler Me.myPrintDocument.BeginPrint, AddressOf BeginPrint
        AddHandler Me.myPrintDocument.QueryPageSettings, AddressOf QueryPageSettings
        Me.InitChart()
        Me.InitInfoBox()

        ' Margins are in hundredths of an inch, so 50 leaves half an inch on each side of the
        ' landscape page.
        Me.myPageSetupDialog.Document.DefaultPageSettings.Landscape = True
        Me.myPageSetupDialog.Document.DefaultPageSettings.Margins.Left = 50
        Me.myPageSetupDialog.Document.DefaultPageSettings.Margins.Right = 50
        Me.myPageSetupDialog.Document.DefaultPageSettings.Margins.Bottom = 50
        Me.myPageSetupDialog.Document.DefaultPageSettings.Margins.Top = 50
        Me.myPageSetupDialog.Document.DocumentName = "TransSim 2 results - " & _
                    Me.myModelData.ModelName

        ' Each header box is emptied and its RTF is inserted at the caret, so the RTF becomes the
        ' whole content; AlignRTB then centres it.
        Me.rtbTiefe.Text = ""
        Me.rtbTiefe.SelectedRtf = Globals.myRM.GetString("strRTFDepth")
        AlignRTB(Me.rtbTiefe)
        Me.rtbfoc1.Text = ""
        Me.rtbfoc1.SelectedRtf = "{\rtf1 f{\sub OC}\par (-)}"
        AlignRTB(Me.rtbfoc1)
        Me.rtbKd1.Text = ""
        Me.rtbKd1.SelectedRtf = "{\rtf K{\sub d}\par (-)}"
        AlignRTB(Me.rtbKd1)
        Me.rtbk1.Text = ""
        Me.rtbk1.SelectedRtf = "{\rtf1 k\par (s{\super -1})}"
        AlignRTB(Me.rtbk1)
        Me.rtbMischzone.Text = ""
        Me.rtbMischzone.SelectedRtf = Globals.myRM.GetString("strRTFMixingZone")
        AlignRTB(Me.rtbMischzone)
        Me.rtbFoc.Text = ""
        Me.rtbFoc.SelectedRtf = "{\rtf1 f{\sub OC}\par (-)}"
        AlignRTB(Me.rtbFoc)
        Me.rtbV.Text = ""
        Me.rtbV.SelectedRtf = Globals.myRM.GetString("strRTFVelocity")
        AlignRTB(Me.rtbV)
        Me.rtbKd.Text = ""
        Me.rtbKd.SelectedRtf = "{\rtf K{\sub d}\par (-)}"
        AlignRTB(Me.rtbKd)
        Me.rtbk.Text = ""
        Me.rtbk.SelectedRtf = "{\rtf1 {\center k\par (s{\super -1})}}"
        AlignRTB(Me.rtbk)
        Me.rtbVon.Text = ""
        Me.rtbVon.SelectedRtf = Globals.myRM.GetString("strRTFFrom")
        AlignRTB(Me.rtbVon)
        Me.rtbBis.Text = ""
        Me.rtbBis.SelectedRtf = Globals.myRM.GetString("strRTFTo")
        AlignRTB(Me.rtbBis)
        Me.rtbConc.Text = ""
        Me.rtbConc.SelectedRtf = Globals.myRM.GetString("strRTFConcentration")
        AlignRTB(Me.rtbConc)
        Me.rtbUnit.Text = ""
        Me.rtbUnit.SelectedRtf = Globals.myRM.GetString("strRTFUnit")
        AlignRTB(Me.rtbUnit)
        Me.txtNone.Select()
        Me.ToolStripStatusLabel1.Text = Globals.myRM.GetString("strStatusStripGraph")
        Me.RepaintAll()
    End Sub

    ''' <summary>
    ''' Selects all of the text and centres it. Alignment applies only to the current selection, so
    ''' this must run after the RTF has been inserted.
    ''' </summary>
    Private Sub AlignRTB(ByVal myRTB As RichTextBoxEx)
        myRTB.SelectionStart = 0
        myRTB.SelectionLength = Len(myRTB.Text)
        myRTB.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Public so that other code can refresh the form after the model changes. It rebuilds the
    ''' chart and the info text, then ends pending edits, refills the three tables and filters them
    ''' again to the model.
    ''' </summary>
    Public Sub RepaintAll()
        InitChart()
        InitInfoBox()

        ' The layer grid is unbound while its table is refilled and filtered, and bound again
        ' afterwards.
        Me.dgvUG.DataSource = Nothing
        Me.TblLayerBindingSource.EndEdit()
        Me.TblLayerTableAdapter.Fill(Me.TransSimDataSet.tblLayer)
        TblLayerBindingSource.Filter = "IDModel=" & myModelData.ModelID
        Me.dgvUG.DataSource = TblLayerBindingSource
        Me.dgvUG.Refresh()
        TblGroundwaterBindingSource.EndEdit()
        Me.TblGroundwaterTableAdapter.Fill(Me.TransSimDataSet.tblGroundwater)
        TblGroundwaterBindingSource.Filter = "ID=" & myModelData.ModelID
        TblContaminationLayersBindingSource.EndEdit()
        Me.TblContaminationLayersTableAdapter.Fill(Me.TransSimDataSet.tblContaminationLayers)
        TblContaminationLayersBindingSource.Filter = "IDModel=" & myModelData.ModelID
        Me.dgvVU.Refresh()
        Me.dgvUG.Parent.Refresh()
        ' GroundwaterIndex must match a tblSoilType ID; if it does not, FindByID returns Nothing
        ' and reading USCS throws.
        Me.txtGWTyp.Text = TransSimDataSet.tblSoilType.FindByID(myModelData.GroundwaterIndex).USCS
    End Sub

    ''' <summary>
    ''' Builds the run summary in German or French from the first two letters of the UI culture.
    ''' Under any other culture lblModel and myInfoBox keep the text they had before.
    ''' </summary>
    Private Sub InitInfoBox()
        ' Option Compare Text makes "DE" match as well; myUICult needs at least two characters for
        ' Substring.
        If Globals.myUICult.Substring(0, 2) = "de" Then
            Me.lblModel.Text = "TransSim 2.1 Ergebnisse: " & myModelData.ModelName
            Dim lTS As TimeSpan = mySimulationData.gSimulationTime
            ' Now is turned into a string in the current culture's date and time format.
            myInfoBox.Text = Now & vbCrLf
            ' Whole hours, days included, and milliseconds in three digits: 26 h 3 min 4 s 5 ms reads
            ' "26h:3m:4.005 s".
            myInfoBox.Text &= "  Rechenzeit: " & String.Format("{0}h:{1}m:{2}.{3:000} s", Int(lTS.TotalHours), lTS.Minutes, lTS.Seconds, lTS.Milliseconds)
            ' A run stopped by the user gets a note on the time line; otherwise only the line
            ' break is added.
            If Globals.calculationStop = True Then
                myInfoBox.Text &= " (abgebrochen)" & vbCrLf
            Else
                myInfoBox.Text &= vbCrLf
            End If
            myInfoBox.Text &= "    Schichten: " & myModelData.NumberOfLayers & vbCrLf
            myInfoBox.Text &= "    Schadstoff: " & myModelData.Contaminant & " auf " & _
                myModelData.ContaminationArea & " m2" & vbCrLf
            ' Only one of the two lines appears: a scenario description takes the place of the
            ' precipitation line.
            If Not myModelData.ScenarioDescription = "" Then
                myInfoBox.Text &= "    Standort: " & myModelData.ScenarioDescription & vbCrLf
            Else
                myInfoBox.Text &= "    Niederschlag: " & myModelData.Precipitation & " mm/a" & vbCrLf
            End If
            ' ScenarioType 0 means infiltration; any other value is reported as diffusion.
            If myModelData.ScenarioType = 0 Then
                myInfoBox.Text &= "    Infiltration für "
            Else
                myInfoBox.Text &= "    Diffusion für "
            End If
            myInfoBox.Text &= myModelData.ScenarioTime & " Jahr"
            ' The plural ending is added unless ScenarioTime converts to exactly "1"; a value of 2
            ' gives "2 Jahre" and 1 gives "1 Jahr".
            If Not CStr(myModelData.ScenarioTime) = "1" Then myInfoBox.Text &= "e"
            myInfoBox.Text &= vbCrLf
            myInfoBox.Text &= "  Beobachtung bei: X=" & myModelData.ScenarioXobs & _
                " m, Y=" & myModelData.ScenarioYobs & " m, Z=" & _
                myModelData.ScenarioZobs & " m" & vbCrLf
            myInfoBox.Text &= "  Massenbilanz: " & vbCrLf
            ' "0.00e0" keeps three significant digits: 12345 prints as "1.23e4" and 0.00123 as
            ' "1.23e-3".
            myInfoBox.Text &= "    Masse zu Beginn = " & _
                mySimulationData.mass0.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Masse im Niederschlag = " & _
                mySimulationData.massRain.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Masse in der ungesättigten Zone = " & _
                mySimulationData.massInsat.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Massenfluss (unges.->ges.) = " & _
                mySimulationData.massFlux.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Massenverlust = " & _
                mySimulationData.massLoss.ToString("0.00e0") & " g"
            ' Two decimals: a value of 3.14159 prints as "3.14%".
            myInfoBox.Text &= " (" & mySimulationData.massLossPercent.ToString("0.00") & "%)"
        ElseIf Globals.myUICult.Substring(0, 2) = "fr" Then
            Me.lblModel.Text = "TransSim 2.1 Résultats: " & myModelData.ModelName
            Dim lTS As TimeSpan = mySimulationData.gSimulationTime
            myInfoBox.Text = Now & vbCrLf
            myInfoBox.Text &= "  Temps de calcul: " & String.Format("{0}h:{1}m:{2}.{3:000} s", Int(lTS.TotalHours), lTS.Minutes, lTS.Seconds, lTS.Milliseconds)
            If Globals.calculationStop = True Then
                myInfoBox.Text &= " (opération interrompue)" & vbCrLf
            Else
                myInfoBox.Text &= vbCrLf
            End If
            myInfoBox.Text &= "    Couches: " & myModelData.NumberOfLayers & vbCrLf
            myInfoBox.Text &= "    Polluant: " & myModelData.Contaminant & " sur " & _
                myModelData.ContaminationArea & " m2" & vbCrLf
            If Not myModelData.ScenarioDescription = "" Then
                myInfoBox.Text &= "    Localité: " & myModelData.ScenarioDescription & vbCrLf
            Else
                myInfoBox.Text &= "    Précipitations: " & myModelData.Precipitation & " mm/a" & vbCrLf
            End If
            If myModelData.ScenarioType = 0 Then
                myInfoBox.Text &= "    Infiltration pendant "
            Else
                myInfoBox.Text &= "    Diffusion pendant "
            End If
            myInfoBox.Text &= myModelData.ScenarioTime & " an"
            If Not CStr(myModelData.ScenarioTime) = "1" Then myInfoBox.Text &= "s"
            myInfoBox.Text &= vbCrLf
            myInfoBox.Text &= "  Observation à: X=" & myModelData.ScenarioXobs & _
                " m, Y=" & myModelData.ScenarioYobs & " m, Z=" & _
                myModelData.ScenarioZobs & " m" & vbCrLf
            myInfoBox.Text &= "  Bilan de masse: " & vbCrLf
            myInfoBox.Text &= "    Masse au début = " & mySimulationData.mass0.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Masse dans les précipitations = " & mySimulationData.massRain.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Masse dans la zone insaturée = " & mySimulationData.massInsat.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Flux massique (insat.->sat.) = " & mySimulationData.massFlux.ToString("0.00e0") & " g" & vbCrLf
            myInfoBox.Text &= "    Perte de masse = " & mySimulationData.massLoss.ToString("0.00e0") & " g"
            myInfoBox.Text &= " (" & mySimulationData.massLossPercent.ToString("0.00") & "%)"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every series from mySimulationData and formats each area. Calling it again replaces
    ''' the series, but myTimeMin keeps its earlier value.
    ''' </summary>
    Private Sub InitChart()
        With Me.myChart
            ' Clears every series, profiles included; the ChartProfil case draws the profiles
            ' again.
            .Series.Clear()
            .AntiAliasing = AntiAliasingStyles.All
            .TextAntiAliasingQuality = TextAntiAliasingQuality.High
            .BackColor = Color.Transparent
            .BackSecondaryColor = Color.Transparent
            .BackHatchStyle = ChartHatchStyle.DashedHorizontal
            .BackGradientStyle = GradientStyle.DiagonalRight
            .BorderColor = Color.Transparent
            .BorderDashStyle = ChartDashStyle.DashDotDot
            .BorderWidth = 1
            ' Areas are visited in the designer's order: ChartGW0, ChartFlux, ChartSource,
            ' ChartTransfer, ChartProfil. myTimeMin is never reset here, so every time axis starts
            ' at the smallest X seen in any time series so far.
            For Each myArea As ChartArea In .ChartAreas
                Select Case myArea.Name
                    Case "ChartProfil"
                        ' The profiles drawn here always come from gConcProfilesCtot; the combo
                        ' box handler switches to the other concentration arrays.
                        DrawProfiles(myChart, mySimulationData.gConcProfilesCtot)
                        ' Runs after DrawProfiles so that myConcMax already covers the new
                        ' profiles.
                        FormatChartArea(myArea)
                        myArea.AxisY.Title = Globals.myRM.GetString("strChartAxisDepth")
                    Case "ChartGW0"
                        Dim mySeries As Series = SetSeries(mySimulationData.gConcGW0, 0.0)
                        .Series.Add(mySeries)
                        mySeries.Legend = "LegendGW0"
                        mySeries.ChartArea = "ChartGW0"
                        mySeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
                        mySeries.Name = Globals.myRM.GetString("strLegendGW0")
                        myChart.Legends(mySeries.Legend).LegendStyle = DataVisualization.Charting.LegendStyle.Row
                        ' ElementPosition values are percentages of the chart: the legend spans
                        ' the area's width, 15 high, starting 10 above the area's top.
                        myChart.Legends(mySeries.Legend).Position = New ElementPosition(myArea.Position.X, myArea.Position.Y - 10, myArea.Position.Width, 15)

                        ' FormatChartArea runs after SetSeries so that myTimeMin already includes
                        ' this series' first X value.
                        FormatChartArea(myArea)
                        myArea.AxisX.Title = Globals.myRM.GetString("strChartAxisTime")
                    Case "ChartSource"
                        Dim mySeries As Series = SetSeries(mySimulationData.gConcGWSource, 0.0)
                        .Series.Add(mySeries)
                        mySeries.Legend = "LegendSource"
                        mySeries.ChartArea = "ChartSource"
                        mySeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
                        mySeries.Name = Globals.myRM.GetString("strLegendSource")
                        ' This legend sits 11 above its area instead of 10.
                        myChart.Legends(mySeries.Legend).Position = New ElementPosition(myArea.Position.X, myArea.Position.Y - 11, myArea.Position.Width, 15)
                        FormatChartArea(myArea)
                        myArea.AxisX.Title = Globals.myRM.GetString("strChartAxisTime")
                    Case "ChartFlux"
                        Dim mySeries As Series = SetSeries(mySimulationData.gFlux, 0.0)
                        .Series.Add(mySeries)
                        mySeries.Legend = "LegendFlux"
                        mySeries.ChartArea = "ChartFlux"
                        mySeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
                        mySeries.Name = Globals.myRM.GetString("strLegendFlux")
                        myChart.Legends(mySeries.Legend).Position = New ElementPosition(myArea.Position.X, myArea.Position.Y - 10, myArea.Position.Width, 15)
                        FormatChartArea(myArea)
                        myArea.AxisX.Title = Globals.myRM.GetString("strChartAxisTime")
                        myArea.AxisY.Title = Globals.myRM.GetString("strChartAxisFlux")
                    Case "ChartTransfer"
                        ' The transfer curve is shifted along the time axis by dblDelay, so its
                        ' first point is at X = dblDelay.
                        Dim mySeries As Series = SetSeries(mySimulationData.gConcGW_Array, mySimulationData.dblDelay)
                        .Series.Add(mySeries)
                        mySeries.Legend = "LegendTransfer"
                        mySeries.ChartArea = "ChartTransfer"
                        mySeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
                        mySeries.Name = Globals.myRM.GetString("strLegendTransfer")
                        myChart.Legends(mySeries.Legend).Position = New ElementPosition(myArea.Position.X, myArea.Position.Y - 10, myArea.Position.Width, 15)
                        FormatChartArea(myArea)
                        myArea.AxisX.Title = Globals.myRM.GetString("strChartAxisTime")
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets the axes from the shared extremes, so SetSeries or DrawProfiles must have run for this
    ''' area first.
    ''' </summary>
    Private Sub FormatChartArea(ByVal myArea As ChartArea)
        myArea.Area3DStyle.Enable3D = False
        ' The minimum is set to 0 first; time charts then overwrite it with myTimeMin, while
        ' profile charts keep 0.
        myArea.AxisX.Minimum = 0.0
        If Not myArea.Name = "ChartProfil" Then
            ' Time areas take 45 percent of the chart width and show Y labels in scientific
            ' notation, such as "1.2E-03".
            myArea.AxisX.Minimum = myTimeMin
            myArea.AxisY.LabelStyle.Format = "0.0E+00"
            myArea.Position.Width = 45.0
        Else
            myArea.AxisX.Maximum = myConcMax
            ' The depth axis ends at the deepest layer and is reversed, so depth grows downward;
            ' profile points reach exactly this depth at node gNx.
            myArea.AxisY.Maximum = myModelData.LayerDepth(myModelData.NumberOfLayers - 1)
            myArea.AxisY.IsReversed = True
            myArea.AxisX.LabelStyle.Format = "0.0E+00"
            ' The profile area takes 75 percent of the width and 32 percent of the height.
            myArea.Position.Width = 75.0
            myArea.Position.Height = 32.0
        End If
        ' User cursors stay off; MyChart_MouseDown reports the clicked value in the status bar
        ' instead.
        myArea.CursorX.IsUserEnabled = False
        myArea.CursorY.IsUserEnabled = False
    End Sub

    ''' <summary>
    ''' returns a TimeSeries from the given double array.
    ''' </summary>
    ''' <param name="myData"></param>
    ''' <param name="Xoffset"></param>
    ''' <remarks></remarks>
    Private Function SetSeries(ByRef myData As Double(), ByVal Xoffset As Double) As DataVisualization.Charting.Series
        ' X is ScenarioTime × index / gNumberOfPoints + Xoffset. With ScenarioTime 10, 100 points
        ' and no offset, index 25 lands at X = 2.5 and index 100 at X = 10.
        Dim mySeries As New DataVisualization.Charting.Series
        With mySeries
            ' This adds gNumberOfPoints + 1 points (index 0 to gNumberOfPoints inclusive), so
            ' myData needs at least that many entries. With no points the series stays empty and
            ' myTimeMin is left untouched.
            If mySimulationData.gNumberOfPoints > 0 Then
                For myIndex As Integer = 0 To mySimulationData.gNumberOfPoints
                    .Points.AddXY(myModelData.ScenarioTime * myIndex / mySimulationData.gNumberOfPoints + Xoffset, myData(myIndex))
                Next
                ' With Xoffset 0 the first point is at X = 0, so the first time series lowers
                ' myTimeMin to 0. A transfer series with dblDelay = -2 would lower it further to
                ' -2.
                If Not .Points.FindMinByValue("X", 0) Is Nothing Then
                    If .Points.FindMinByValue("X", 0).XValue < myTimeMin Then myTimeMin = .Points.FindMinByValue("X", 0).XValue
                End If
            End If
        End With
        Return mySeries
    End Function

    ''' <summary>
    ''' returns a profile series (2D) from the given double array.
    ''' </summary>
    ''' <param name="myData"></param>
    ''' <param name="j"></param>
    ''' <remarks></remarks>
    Private Function SetProfileSeries(ByRef myData As Double(,), ByVal j As Integer) As DataVisualization.Charting.Series
        ' Each point plots the concentration at one depth node for time column j against depth.
        ' With a deepest layer of 5 m and gNx 50, node 10 sits at 1 m.
        Dim mySeries As New DataVisualization.Charting.Series
        With mySeries
            If mySimulationData.gNx > 0 Then
                For myIndex As Integer = 0 To mySimulationData.gNx
                    .Points.AddXY(myData(myIndex, j), myModelData.LayerDepth(myModelData.NumberOfLayers - 1) / mySimulationData.gNx * myIndex)
                Next
                ' myConcMax only rises here, so after DrawProfiles it holds the largest value of
                ' all 11 profiles.
                If Not .Points.FindMaxByValue("X", 0) Is Nothing Then
                    If .Points.FindMaxByValue("X", 0).XValue > myConcMax Then
                        myConcMax = .Points.FindMaxByValue("X", 0).XValue
                    End If
                End If
            End If
        End With
        Return mySeries
    End Function

    ''' <summary>
    ''' Draws 11 profiles at time columns 0, iStep, …, 10 × iStep. With 105 points iStep is 10,
    ''' which gives columns 0 to 100; with fewer than 10 points iStep is 0, so all 11 profiles use
    ''' column 0.
    ''' </summary>
    Private Sub DrawProfiles(ByRef myChart As Chart, ByRef myData As Double(,))
        ' One colour per profile, indexed by ii from 0 to 10, so the array must hold 11 names.
        Dim myColors As String() = {"Black", "Gold", "DarkGreen", "Aqua", "Magenta", _
                                    "DeepSkyBlue", "DarkGoldenrod", "Pink", "Navy", "Lime", "Red"}
        Dim iStep As Integer
        '1st remove old profiles
        For i As Integer = myChart.Series.Count - 1 To 0 Step -1
            If myChart.Series(i).ChartArea = "ChartProfil" Then
                myChart.Series.RemoveAt(i)
            End If
        Next

        ' Reset to a tiny positive value so the maximum reflects only the profiles drawn now.
        myConcMax = 1E-99
        iStep = Int(mySimulationData.gNumberOfPoints / 10)
        For ii As Integer = 0 To 10
            Dim mySeries As DataVisualization.Charting.Series = SetProfileSeries(myData, iStep * ii)
            myChart.Series.Add(mySeries)
            mySeries.Legend = "LegendProfil"
            mySeries.ChartArea = "ChartProfil"
            mySeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
            ' The first profile, at time zero, is drawn thicker than the others.
            If ii = 0 Then
                mySeries.BorderWidth = 3
            Else
                mySeries.BorderWidth = 1
            End If
            ' The label is a tenth of ScenarioTime per step: with ScenarioTime 20, ii = 3 gives "6
            ' " plus the years text. Series names in one chart must be distinct.
            mySeries.Name = (ii * myModelData.ScenarioTime / 10) & " " & Globals.myRM.GetString("strLegendYears")
            mySeries.Color = Color.FromName(myColors(ii))
        Next
    End Sub

    ''' <summary>
    ''' Prints through the printer dialog, landscape by default; the printer chosen there becomes
    ''' the document's printer.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Me.myPrintDocument.DefaultPageSettings.Landscape = True
        If Me.PrintDialog1.ShowDialog = DialogResult.OK Then
            Me.myPrintDocument.PrinterSettings = Me.PrintDialog1.PrinterSettings
            Me.myPrintDocument.Print()
        End If
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Any exception from the dialog or from rendering the pages is shown as a message
            ' instead of propagating.
            ' Mono's preview leaves its own controller on the document; the one used for printing is put back. Its
            ' status window stays hidden among the open forms, where it would keep the program running when it ends.
            Dim myPrintController As System.Drawing.Printing.PrintController = Me.myPrintDocument.PrintController
            Me.myPrintPreviewDialog.ShowDialog()
            Me.myPrintDocument.PrintController = myPrintController
            ' ToList copies the hidden forms first because disposing them changes
            ' Application.OpenForms while it is being enumerated. Every hidden form of the
            ' application is disposed, not only the preview's.
            For Each myForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) Not f.Visible).ToList()
                myForm.Dispose()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog edits the print document's default settings, which FrmGraph_Load set to landscape
    ''' with 50 margins.
    ''' </summary>
    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        Try
            Me.myPageSetupDialog.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
#Region "Printing"
    ''' <summary>
    ''' Runs at the start of every job, preview or print, so each one begins on page 1 at grid row 0
    ''' with both grids still to print.
    ''' </summary>
    Private Sub BeginPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        nPageNo = 1
        nRowPos = 0
        dgvSoilHasBeenPrinted = False
        dgvContHasBeenPrinted = False

    End Sub

    ''' <summary>
    ''' Page 1 holds the chart and is landscape; later pages, which hold only grids, are portrait.
    ''' </summary>
    Private Sub QueryPageSettings(ByVal sender As Object, ByVal ev As System.Drawing.Printing.QueryPageSettingsEventArgs)
        If nPageNo = 1 Then
            ev.PageSettings.Landscape = True
            ' Mono's preview draws a page of the paper's width by height whatever Landscape says: it takes the paper
            ' turned, which is the same landscape page.
            If myPrintDocument.PrintController.IsPreview Then
                ' In preview the paper's width and height are swapped, and Landscape is turned off
                ' so the page is not turned a second time.
                ev.PageSettings.PaperSize = New System.Drawing.Printing.PaperSize(ev.PageSettings.PaperSize.PaperName, ev.PageSettings.PaperSize.Height, ev.PageSettings.PaperSize.Width)
                ev.PageSettings.Landscape = False
            End If
        Else
            ev.PageSettings.Landscape = False
        End If
    End Sub

    ''' <summary>
    ''' Called once per page until HasMorePages stays False. State between calls lives in nPageNo,
    ''' nRowPos and the two printed flags.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim iTop As Integer
        iTop = ev.MarginBounds.Top

        If nPageNo = 1 Then
            ' Each grid row is taken as 25 hundredths of an inch, and 450 are kept for the labels
            ' and the groundwater block. With a margin height of 750 there are 300 left, so up to
            ' 12 rows in both grids together fit on one page.
            If (dgvUG.Rows.Count + dgvVU.Rows.Count) * 25 > ev.MarginBounds.Height - 450 Then
                PrintOnSinglePage = False
            Else
                PrintOnSinglePage = True
            End If
            ' PrintLabel returns the control's height, so iTop moves down by exactly that much.
            iTop += PrintLabel(Me.lblModel, iTop, ev)
            iTop += PrintLabel(Me.myInfoBox, iTop, ev)
            iTop += 10
        End If

        If PrintOnSinglePage Then
            ' In single-page mode the soil grid, the groundwater block and the contamination grid
            ' run down the left side while the chart fills the right.
            iTop = PrintDataGridView(ev.MarginBounds.Left, iTop, Me.dgvUG.Width, Me.dgvUG, ev) + 20
            iTop = PrintGW(iTop, ev)

            iTop = PrintDataGridView(ev.MarginBounds.Left, iTop, Me.dgvVU.Width, Me.dgvVU, ev)

            'Print Chart
            Me.myChart.Printing.PrintPaint(ev.Graphics, New System.Drawing.Rectangle(ev.MarginBounds.Left + txtK.Left + txtK.Width + 5, ev.MarginBounds.Top + Me.lblModel.Height, ev.MarginBounds.Width - Me.myInfoBox.Width, ev.MarginBounds.Height))
        Else
            ' On the first page of the multi-page layout only the labels and the chart are
            ' printed; the chart starts just right of txtK, the rightmost groundwater field.
            If nPageNo = 1 Then
                'Print Chart
                Me.myChart.Printing.PrintPaint(ev.Graphics, New System.Drawing.Rectangle(ev.MarginBounds.Left + txtK.Left + txtK.Width + 5, ev.MarginBounds.Top + Me.lblModel.Height, ev.MarginBounds.Width - Me.myInfoBox.Width, ev.MarginBounds.Height))
                ' Asks for another page and stops here, so the grids start on page 2.
                ev.HasMorePages = True
                nPageNo += 1
                Exit Sub
            ElseIf nPageNo = 2 Then
                ' Only page 2 carries the groundwater block; the pages after it continue the grids
                ' straight from the top margin.
                iTop = PrintGW(iTop, ev)
            End If
            ' When PrintDataGridView runs out of room it sets HasMorePages and leaves nRowPos at
            ' the next row; leaving here lets the next page resume that grid.
            If dgvSoilHasBeenPrinted = False Then
                iTop = PrintDataGridView(ev.MarginBounds.Left, iTop, Me.dgvUG.Width, Me.dgvUG, ev) + 20
                If ev.HasMorePages Then Exit Sub
            End If
            If dgvContHasBeenPrinted = False Then
                ' The contamination grid follows on the same page once the soil grid is finished,
                ' with no extra gap.
                iTop = PrintDataGridView(ev.MarginBounds.Left, iTop, Me.dgvVU.Width, Me.dgvVU, ev)
                If ev.HasMorePages Then Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Prints the soil grid's caption and its column headings. The headings share one top edge, and
    ''' only the last one's height moves nTop down.
    ''' </summary>
    Private Function PrintUGHeader(ByVal nTop As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Integer
        'the full label will not be printed in the remaining pages of the print document
        Dim myText As String = Me.Label1.Text
        ' nRowPos above 0 means the grid is resuming on a new page, so the caption gets the
        ' continued text; the label text is put back straight after drawing.
        If nRowPos > 0 Then Me.Label1.Text &= Globals.myRM.GetString("strContinued")
        nTop += PrintLabel(Me.Label1, nTop, ev)
        Me.Label1.Text = myText
        PrintLabel(Me.lblUGtyp, nTop, ev)
        PrintRichTextBox(Me.rtbTiefe, nTop, ev)
        PrintRichTextBox(Me.rtbfoc1, nTop, ev)
        PrintRichTextBox(Me.rtbKd1, nTop, ev)
        nTop += PrintRichTextBox(Me.rtbk1, nTop, ev)
        Return nTop
    End Function

    ''' <summary>
    ''' Prints two rows: the groundwater headings, then 10 lower the boxed values, and returns the
    ''' position 20 below the values.
    ''' </summary>
    Private Function PrintGW(ByVal nTop As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Integer
        nTop += PrintLabel(Me.Label2, nTop, ev)
        PrintLabel(Me.lblGWTyp, nTop, ev)
        PrintRichTextBox(Me.rtbMischzone, nTop, ev)
        PrintRichTextBox(Me.rtbV, nTop, ev)
        PrintRichTextBox(Me.rtbFoc, nTop, ev)
        PrintRichTextBox(Me.rtbKd, nTop, ev)
        nTop += PrintRichTextBox(Me.rtbk, nTop, ev)
        nTop += 10
        PrintTextBox(Me.txtGWTyp, nTop, ev)
        PrintTextBox(Me.txtMischzone, nTop, ev)
        PrintTextBox(Me.txtV, nTop, ev)
        PrintTextBox(Me.txtFoc, nTop, ev)
        PrintTextBox(Me.txtKd, nTop, ev)
        nTop += PrintTextBox(Me.txtK, nTop, ev) + 20
        Return nTop
    End Function

    ''' <summary>
    ''' Same pattern as PrintUGHeader for the contamination grid: a caption marked as continued when
    ''' nRowPos is above 0, then one row of headings.
    ''' </summary>
    Private Function PrintSchadstoff(ByVal nTop As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Integer
        'the full label will not be printed in the remaining pages of the print document
        Dim myText As String = Me.Label3.Text
        If nRowPos > 0 Then Me.Label3.Text &= Globals.myRM.GetString("strContinued")
        nTop += PrintLabel(Me.Label3, nTop, ev)
        Me.Label3.Text = myText
        PrintRichTextBox(Me.rtbVon, nTop, ev)
        PrintRichTextBox(Me.rtbBis, nTop, ev)
        PrintRichTextBox(Me.rtbConc, nTop, ev)
        nTop += PrintRichTextBox(Me.rtbUnit, nTop, ev)
        Return nTop
    End Function

    ''' <summary>
    ''' Draws at the label's on-form X offset from the left margin, clipped to the label's size, and
    ''' returns the on-screen height rather than a measured one.
    ''' </summary>
    Private Function PrintLabel(ByVal myLabel As Label, ByVal nTop As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Integer
        ev.Graphics.DrawString(myLabel.Text, myLabel.Font, Brushes.Black, New RectangleF(ev.MarginBounds.Left + myLabel.Left, nTop, myLabel.Width, myLabel.Height))
        Return myLabel.Height
    End Function

    ''' <summary>
    ''' The text is right-aligned in a rectangle whose height is measured for half the margin width,
    ''' while the grey frame uses the control's own height.
    ''' </summary>
    Private Function PrintTextBox(ByVal myTextBox As TextBox, ByVal nTop As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Integer
        Dim myFormat As New System.Drawing.StringFormat

        myFormat.Alignment = StringAlignment.Far
        ev.Graphics.DrawString(myTextBox.Text, myTextBox.Font, Brushes.Black, New RectangleF(ev.MarginBounds.Left + myTextBox.Left, nTop, myTextBox.Width, ev.Graphics.MeasureString(myTextBox.Text, myTextBox.Font, ev.MarginBounds.Width / 2).Height), myFormat)
        ev.Graphics.DrawRectangle(Pens.Gray, ev.MarginBounds.Left + myTextBox.Left, nTop, myTextBox.Width, myTextBox.Height)
        Return myTextBox.Height
    End Function

    ''' <summary>
    ''' Passes the whole text range and the page position to RichTextBoxEx.FormatRange, and advances
    ''' callers by the control's on-screen height.
    ''' </summary>
    Private Function PrintRichTextBox(ByVal myRTB As RichTextBoxEx, ByVal nTop As Integer, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) As Integer
        myRTB.FormatRange(False, ev, ev.MarginBounds.Left + myRTB.Left, nTop, 0, myRTB.TextLength)
        Return myRTB.Height
    End Function

    ''' <summary>
    ''' Prints one grid from row nRowPos on, starting at myTop, and returns the Y position after the
    ''' last row drawn. It stops early with HasMorePages set when the page is full.
    ''' </summary>
    Private Function PrintDataGridView(ByVal myLeft As Integer, ByVal myTop As Integer, ByVal myWidth As Integer, ByVal myGridView As DataGridView, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer
        ' Static, but it is assigned before each use, so it only carries the header height and
        ' then the row height.
        Static nTotalHeight As Integer
        Dim i As Integer
        ' VB arrays run from 0 to their bound, so these hold Columns.Count + 1 slots, one more
        ' than needed.
        Dim colPos(myGridView.Columns.Count) As Integer
        Dim ColWidths(myGridView.Columns.Count) As Integer
        Dim ColTypes As New ArrayList()
        Dim nTopOffset As Integer = myTop
        Dim nLeftOffset As Integer = myLeft

        Dim Btn As New Button()
        Dim ChkB As New CheckBox()
        Dim Image As Bitmap

        ' Only "dgvUG" gets the soil header; any other grid gets the contamination header and a 20
        ' gap.
        If myGridView.Name = "dgvUG" Then
            nTopOffset = PrintUGHeader(nTopOffset, e)
        Else
            nTopOffset = PrintSchadstoff(nTopOffset, e) + 20
        End If

        Dim RightAlign As New StringFormat()
        ' Text is right-aligned, vertically centered and cut with an ellipsis when it is too wide.
        RightAlign.Alignment = StringAlignment.Far
        RightAlign.LineAlignment = StringAlignment.Center
        RightAlign.Trimming = StringTrimming.EllipsisCharacter

        ColTypes.Clear()

        i = 0
        For Each GridCol As DataGridViewColumn In myGridView.Columns
            ' Overwritten on every column, so the header height used is the last column's text
            ' height plus 11.
            nTotalHeight = e.Graphics.MeasureString(GridCol.HeaderText, If(GridCol.InheritedStyle.Font, myGridView.Font)).Height + 11
            ' Column left edges add up: with widths 80 and 60 from a left of 50, the columns start
            ' at 50 and 130.
            colPos(i) = nLeftOffset
            ColWidths(i) = GridCol.Width
            ColTypes.Add(GridCol.GetType)
            nLeftOffset += GridCol.Width
            i += 1
        Next

        If myGridView.ColumnHeadersVisible Then
            i = 0
            For Each GridCol As DataGridViewColumn In myGridView.Columns
                e.Graphics.DrawString(GridCol.HeaderText, GridCol.InheritedStyle.Font, New SolidBrush(GridCol.InheritedStyle.ForeColor), New RectangleF(colPos(i), nTopOffset, ColWidths(i), nTotalHeight), RightAlign)
                i += 1
            Next
            nTopOffset += nTotalHeight

        End If
        ' Top rule of the table, drawn the full width of the grid on screen.
        e.Graphics.DrawLine(Pens.Gray, myLeft, nTopOffset, myLeft + myGridView.Width, nTopOffset)

        ' With the new-row placeholder the last row is skipped: 6 rows with AllowUserToAddRows
        ' prints rows 0 to 4.
        Dim TotalRows As Integer = If(myGridView.AllowUserToAddRows, 2, 1)
        ' Starts from nRowPos rather than 0, so a grid split over pages continues where it
        ' stopped.
        Do While nRowPos <= myGridView.Rows.Count - TotalRows

            'grab current row using nRowPos since it needs to persist for the next page as well
            Dim GridRow As DataGridViewRow = myGridView.Rows(nRowPos)
            ' Every row gets the height of row 0's second cell, so the grid needs at least two
            ' columns and a non-null value there.
            nTotalHeight = e.Graphics.MeasureString(myGridView.Rows(0).Cells(1).Value.ToString, myGridView.Rows(0).Cells(1).InheritedStyle.Font).Height
            'Need to check to see if this row will fit on the page
            If nTopOffset + nTotalHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then
                e.HasMorePages = True
                nPageNo += 1
                ' The flag stays False and nRowPos is not reset, so the next page resumes this
                ' grid at the same row.
                If myGridView.Name = "dgvUG" Then dgvSoilHasBeenPrinted = False
                If myGridView.Name = "dgvVU" Then dgvContHasBeenPrinted = False
                Return nTopOffset
            Else
                ' Cleared for each row that fits, so HasMorePages ends False once the last row is
                ' printed.
                e.HasMorePages = False
            End If

            i = 0
            For Each GridCell As DataGridViewCell In GridRow.Cells

                e.Graphics.DrawLine(Pens.Gray, colPos(i), nTopOffset, colPos(i), nTopOffset + nTotalHeight)
                ' Text and link cells print their value right-aligned and cut with an ellipsis;
                ' Value must not be Nothing for ToString.
                If ColTypes.Item(i) Is GetType(DataGridViewTextBoxColumn) OrElse ColTypes.Item(i) Is GetType(DataGridViewLinkColumn) Then
                    Using myBrush As New SolidBrush(GridCell.InheritedStyle.ForeColor)
                        e.Graphics.DrawString(GridCell.Value.ToString, GridCell.InheritedStyle.Font, myBrush, New RectangleF(colPos(i), nTopOffset, ColWidths(i), nTotalHeight), RightAlign)
                    End Using

                ElseIf ColTypes.Item(i) Is GetType(DataGridViewButtonColumn) Then
                    ' A hidden Button is sized to the cell, drawn to a bitmap, and the bitmap is
                    ' placed in the cell.
                    Btn.Text = GridCell.Value.ToString()
                    Btn.Size = New Size(ColWidths(i), nTotalHeight)
                    Image = New Bitmap(Btn.Width, Btn.Height)
                    Btn.DrawToBitmap(Image, New Rectangle(0, 0, Image.Width, Image.Height))
                    e.Graphics.DrawImage(Image, New Point(colPos(i), nTopOffset))
                ElseIf ColTypes.Item(i) Is GetType(DataGridViewCheckBoxColumn) Then
                    ' A 14 by 14 check box is drawn centred on a white bitmap the size of the
                    ' cell.
                    ChkB.Size = New Size(14, 14)
                    ChkB.Checked = CBool(GridCell.Value)
                    Image = New Bitmap(ColWidths(i), nTotalHeight)
                    Dim ImgGraph As Graphics = Graphics.FromImage(Image)
                    ImgGraph.FillRectangle(Brushes.White, New Rectangle(0, 0, Image.Width, Image.Height))
                    ChkB.DrawToBitmap(Image, New Rectangle((Image.Width - ChkB.Width) / 2, (Image.Height - ChkB.Height) / 2, ChkB.Width, ChkB.Height))
                    e.Graphics.DrawImage(Image, New Point(colPos(i), nTopOffset))
                ElseIf ColTypes.Item(i) Is GetType(DataGridViewComboBoxColumn) Then
                    ' FormattedValue is what CellFormatting produced, so the printout shows the
                    ' same name as the grid on screen.
                    If Not GridCell.Value Is Nothing Then
                        e.Graphics.DrawString(GridCell.FormattedValue.ToString, GridCell.InheritedStyle.Font, New SolidBrush(GridCell.InheritedStyle.ForeColor), New RectangleF(colPos(i), nTopOffset, ColWidths(i), nTotalHeight), RightAlign)
                    End If
                ElseIf ColTypes.Item(i) Is GetType(DataGridViewImageColumn) Then
                    Dim imageCell As DataGridViewImageCell = GridCell
                    Dim cellSize As New Rectangle(colPos(i), nTopOffset, ColWidths(i), nTotalHeight)
                    Dim imageSize As Size = CType(imageCell.Value, Image).Size
                End If

                i += 1
            Next
            nTopOffset += nTotalHeight

            ' Closes the row with a bottom line and a right edge; the left lines of the cells were
            ' drawn before their content.
            e.Graphics.DrawLine(Pens.Gray, myLeft, nTopOffset, myLeft + myGridView.Width, nTopOffset)
            e.Graphics.DrawLine(Pens.Gray, myLeft + myGridView.Width, nTopOffset, myLeft + myGridView.Width, nTopOffset - nTotalHeight)

            nRowPos += 1

        Loop
        ' After the last row the grid is marked done and nRowPos returns to 0 for the next grid.
        If myGridView.Name = "dgvUG" Then dgvSoilHasBeenPrinted = True
        If myGridView.Name = "dgvVU" Then dgvContHasBeenPrinted = True
        nRowPos = 0
        Return nTopOffset
    End Function
#End Region

    ''' <summary>
    ''' Writes two semicolon-separated files: one row per time point, then the 11 depth profiles in
    ''' a second file.
    ''' </summary>
    Private Sub ExportAlscsvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAlscsvToolStripMenuItem.Click
        Me.SaveFileDialog1.Filter = Globals.myRM.GetString("strFileFilterCSV")
        Me.SaveFileDialog1.FileName = Me.myModelData.ModelName
        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With Me.mySimulationData
                ' False overwrites any existing file instead of appending.
                Dim myStreamWriter = New StreamWriter(Me.SaveFileDialog1.FileName, False)
                myStreamWriter.WriteLine(Globals.myRM.GetString("strCSVHeader"))
                For n As Integer = 0 To .gNumberOfPoints
                    ' Times are in years: seconds (n × gTimeStep × gDT) divided by YEARINSECONDS,
                    ' the seconds in a 365.25-day year; e.g. 365 × 86400 s gives 0.9993 years. The
                    ' fifth column is the same time shifted by dblDelay. Numbers are converted
                    ' with the current culture, so under de or fr they carry a decimal comma;
                    ' fields are separated by semicolons.
                    myStreamWriter.WriteLine(n * .gTimeStep * .gDT / YEARINSECONDS & "; " & .gConcGW0(n) & "; " & .gFlux(n) & "; " & .gConcGWSource(n) & "; " & (n * .gTimeStep * .gDT / YEARINSECONDS + Me.mySimulationData.dblDelay) & "; " & .gConcGW_Array(n))
                Next
                myStreamWriter.Close()
                Dim myFileName = Me.SaveFileDialog1.FileName
                ' If the path contains a dot, the last four characters are dropped before the
                ' suffix, which suits a three-letter extension: "model.csv" becomes
                ' "model_profiles.csv".
                If InStr(1, myFileName, ".", CompareMethod.Text) > 0 Then
                    myFileName = myFileName.Substring(0, Len(myFileName) - 4) & "_profiles.csv"
                End If
                myStreamWriter = New StreamWriter(myFileName, False)
                myStreamWriter.WriteLine(Globals.myRM.GetString("strCSVHeaderProfile"))
                For j As Integer = 0 To 10
                    For i As Integer = 0 To .gNx
                        ' One line per time column and depth node, 11 × (gNx + 1) lines in all.
                        ' The columns are: time, depth i × gDX, Ctot, Cs, Cw, the time shifted by
                        ' dblDelay, and Ca last.
                        myStreamWriter.WriteLine(j * Int(.gNumberOfPoints / 10) * .gTimeStep * .gDT / YEARINSECONDS & "; " & i * .gDX & "; " & _
                                                .gConcProfilesCtot(i, j * Int(.gNumberOfPoints / 10)) & "; " & _
                                                .gConcProfilesCs(i, j * Int(.gNumberOfPoints / 10)) & "; " & _
                                                .gConcProfilesCw(i, j * Int(.gNumberOfPoints / 10)) & "; " & _
                                    (j * Int(.gNumberOfPoints / 10) * .gTimeStep * .gDT / YEARINSECONDS + Me.mySimulationData.dblDelay) _
                                                & "; " & _
                                                .gConcProfilesCa(i, j * Int(.gNumberOfPoints / 10)))
                    Next
                Next
                myStreamWriter.Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Writes a workbook with two sheets: the time series, then the profiles. Its cells hold
    ''' numbers rather than culture-formatted text.
    ''' </summary>
    Private Sub ExportAlsxmlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAlsxmlToolStripMenuItem.Click
        Me.SaveFileDialog1.Filter = Globals.myRM.GetString("strFileFilterXLS")
        Me.SaveFileDialog1.FileName = Me.myModelData.ModelName
        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With Me.mySimulationData
                Dim mySpreadsheet As New Workbook
                Dim myWorksheet As New Worksheet(Globals.myRM.GetString("strXLSSheetSoil"))
                myWorksheet.Cells(0, 0) = New Cell(Globals.myRM.GetString("strFileHeaderTime"))
                myWorksheet.Cells(0, 1) = New Cell(Globals.myRM.GetString("strFileHeaderConcPerc"))
                myWorksheet.Cells(0, 2) = New Cell(Globals.myRM.GetString("strFileHeaderFlux"))
                myWorksheet.Cells(0, 3) = New Cell(Globals.myRM.GetString("strFileHeaderConcGround"))
                myWorksheet.Cells(0, 4) = New Cell(Globals.myRM.GetString("strFileHeaderTime_Obs"))
                myWorksheet.Cells(0, 5) = New Cell(Globals.myRM.GetString("strFileHeaderConcGround_Obs"))
                For n As Integer = 0 To .gNumberOfPoints
                    ' The time and delayed-time columns use the same year conversion as the CSV
                    ' export.
                    myWorksheet.Cells(n + 1, 0) = New Cell(n * .gTimeStep * .gDT / YEARINSECONDS)
                    myWorksheet.Cells(n + 1, 1) = New Cell(.gConcGW0(n))
                    myWorksheet.Cells(n + 1, 2) = New Cell(.gFlux(n))
                    myWorksheet.Cells(n + 1, 3) = New Cell(.gConcGWSource(n))
                    myWorksheet.Cells(n + 1, 4) = New Cell(n * .gTimeStep * .gDT / YEARINSECONDS + Me.mySimulationData.dblDelay)
                    myWorksheet.Cells(n + 1, 5) = New Cell(.gConcGW_Array(n))
                Next
                mySpreadsheet.Worksheets.Add(myWorksheet)
                ' The profile sheet's name is fixed and does not come from the resource strings.
                myWorksheet = New Worksheet("Profile")
                myWorksheet.Cells(0, 0) = New Cell(Globals.myRM.GetString("strFileHeaderTime"))
                myWorksheet.Cells(0, 1) = New Cell(Globals.myRM.GetString("strFileHeaderDepth"))
                myWorksheet.Cells(0, 2) = New Cell("Ctot / mg/kg")
                myWorksheet.Cells(0, 3) = New Cell("Cs / mg/kg")
                myWorksheet.Cells(0, 4) = New Cell("Cw / mg/l")
                myWorksheet.Cells(0, 5) = New Cell("Ca / mg/l")
                For j As Integer = 0 To 10
                    For i As Integer = 0 To .gNx
                        ' Each time block takes gNx + 1 rows after the header: with gNx 50, j = 2
                        ' and i = 0 go to row 103.
                        myWorksheet.Cells(j * (.gNx + 1) + i + 1, 0) = New Cell(j * Int(.gNumberOfPoints / 10) * .gTimeStep * .gDT / YEARINSECONDS)
                        myWorksheet.Cells(j * (.gNx + 1) + i + 1, 1) = New Cell(i * .gDX)
                        myWorksheet.Cells(j * (.gNx + 1) + i + 1, 2) = New Cell(.gConcProfilesCtot(i, j * Int(.gNumberOfPoints / 10)))
                        myWorksheet.Cells(j * (.gNx + 1) + i + 1, 3) = New Cell(.gConcProfilesCs(i, j * Int(.gNumberOfPoints / 10)))
                        myWorksheet.Cells(j * (.gNx + 1) + i + 1, 4) = New Cell(.gConcProfilesCw(i, j * Int(.gNumberOfPoints / 10)))
                        myWorksheet.Cells(j * (.gNx + 1) + i + 1, 5) = New Cell(.gConcProfilesCa(i, j * Int(.gNumberOfPoints / 10)))
                    Next
                Next
                mySpreadsheet.Worksheets.Add(myWorksheet)
                mySpreadsheet.Save(Me.SaveFileDialog1.FileName)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Indexes 0 to 3 select Ctot, Cs, Cw and Ca; the profile axis title is then taken from the
    ''' selected item's text.
    ''' </summary>
    Private Sub ToolStripComboBoxConcentration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBoxConcentration.SelectedIndexChanged
        Select Case Me.ToolStripComboBoxConcentration.SelectedIndex
            Case 0
                DrawProfiles(myChart, Me.mySimulationData.gConcProfilesCtot)
            Case 1
                DrawProfiles(myChart, Me.mySimulationData.gConcProfilesCs)
            Case 2
                DrawProfiles(myChart, Me.mySimulationData.gConcProfilesCw)
            Case 3
                DrawProfiles(myChart, Me.mySimulationData.gConcProfilesCa)
        End Select
        myChart.ChartAreas("ChartProfil").AxisX.Title = ToolStripComboBoxConcentration.SelectedItem.ToString
    End Sub

    ''' <summary>
    ''' HitTest gives an area only when the click lands inside one; the pixel position is turned
    ''' into axis values and shown with each axis title.
    ''' </summary>
    Private Sub MyChart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles myChart.MouseDown
        Dim myHit As HitTestResult = myChart.HitTest(e.X, e.Y)
        If myHit.ChartArea IsNot Nothing Then
            Dim myX = myChart.ChartAreas(myHit.ChartArea.Name).AxisX.PixelPositionToValue(e.X)
            Dim myY = myChart.ChartAreas(myHit.ChartArea.Name).AxisY.PixelPositionToValue(e.Y)
            Me.ToolStripStatusLabel1.Text = myChart.ChartAreas(myHit.ChartArea.Name).AxisX.Title & "=" & GetFormat(myX) & " / " & myChart.ChartAreas(myHit.ChartArea.Name).AxisY.Title & "=" & GetFormat(myY)
        End If
    End Sub

    Private Sub FrmGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The height left for the two grids is the client height minus every fixed part, the
        ' caption and the frame border.
        Dim nClientHeight As Integer = Me.ClientSize.Height - Me.lblModel.Height - Me.myInfoBox.Height - Me.StatusStrip1.Height - Me.pnlUG.Height - Me.pnlGW.Height - Me.pnlVU.Height - Me.ToolStrip1.Height - SystemInformation.CaptionHeight - SystemInformation.FrameBorderSize.Height
        Dim nRowHeights As Integer = Me.dgvUG.RowTemplate.Height + 1
        ' With no soil rows the layout is left as it is.
        If dgvUG.RowCount = 0 Then Exit Sub
        ' If both grids do not fit, each gets half: with 300 available and 20 rows of 23, 460 is
        ' too much, so each grid gets 150.
        If dgvUG.RowCount * nRowHeights + dgvVU.RowCount * nRowHeights > nClientHeight Then
            dgvUG.Height = CInt(nClientHeight / 2)
            dgvVU.Height = CInt(nClientHeight / 2)
        Else
            dgvUG.Height = dgvUG.RowCount * nRowHeights
            dgvVU.Height = dgvVU.RowCount * nRowHeights
        End If
        ' The groundwater panel, the contamination panel and its grid are stacked directly below
        ' the soil grid.
        pnlGW.Top = dgvUG.Height + dgvUG.Top
        pnlVU.Top = pnlGW.Top + pnlGW.Height
        dgvVU.Top = pnlVU.Top + pnlVU.Height
    End Sub

    Private Sub Gridview_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvUG.CellFormatting, dgvVU.CellFormatting
        ' The soil type and concentration type columns show their names (USCS, ConcType).
        FormatComboBoxCell(CType(sender, DataGridView), e)
    End Sub

    Private Sub ToolStripPrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrintButton.Click
        ' Prints straight away with the current printer settings and no dialog, and only while the
        ' button is not shown as pressed.
        If Not ToolStripPrintButton.Pressed Then Me.myPrintDocument.Print()
    End Sub
    ''' <summary>
    ''' function to format the numbers (x-/y-axis) without exponentials
    ''' </summary>
    ''' <param name="myNumber"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFormat(ByVal myNumber As Double) As String
        ' The decimals depend on the magnitude: 0.0456 gives "0.0456", 0.5 gives "0.500", 5.5
        ' gives "5.50", 50 gives "50.0", 150 gives "150" and 1234 gives "1.234e03". Zero gives
        ' −Infinity, which takes the first branch, and a negative number gives NaN, which fails
        ' every test and ends in the last branch; both are shown in exponent form.
        Dim myLog = Log10(myNumber)
        If myLog < -3 Then
            Return myNumber.ToString("0.000e00")
        ElseIf myLog < -2 Then
            Return myNumber.ToString("0.00000")
        ElseIf myLog < -1 Then
            Return myNumber.ToString("0.0000")
        ElseIf myLog < 0 Then
            Return myNumber.ToString("0.000")
        ElseIf myLog < 1 Then
            Return myNumber.ToString("#.00")
        ElseIf myLog < 2 Then
            Return myNumber.ToString("#.0")
        ElseIf myLog < 3 Then
            Return myNumber.ToString("000")
        Else
            Return myNumber.ToString("0.000e00")
        End If

    End Function
End Class
