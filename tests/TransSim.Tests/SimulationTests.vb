Imports System.Resources
Imports TransSim.TransSimDataSetTableAdapters

''' <summary>
''' Runs Simulation.Simulate on the example models of the shipped database (41: Per, diffusion;
''' 42: chlorobenzene, infiltration), read through the real adapters and put into a TransSimModel
''' the way frmMain's simulate button does it (array sizes from the model's rows, then the fields
''' of GetParameters).
''' </summary>
<Collection("Simulation")>
Public Class SimulationTests

    Private Const PER As Integer = 41
    Private Const CB As Integer = 42

    ''' <summary>
    ''' The data is filled once and shared by every test of the class. The Simulation collection
    ''' keeps its classes from running in parallel, which also protects the module-level values that
    ''' Run and Data set.
    ''' </summary>
    Private Shared myData As TransSimDataSet

    Private Shared Function Data() As TransSimDataSet
        ' A fresh database is copied before the first fill so the adapters read the example
        ' models. This also sets the resource manager that the run's messages and these tests'
        ' status checks both read.
        If myData Is Nothing Then
            TestDatabase.UseFreshCopy()
            myRM = New ResourceManager("TransSim.Resources", GetType(Globals).Assembly)
            Dim ds As New TransSimDataSet
            Call New tblLayerTableAdapter().Fill(ds.tblLayer)
            Call New tblGroundwaterTableAdapter().Fill(ds.tblGroundwater)
            Call New tblContaminationTableAdapter().Fill(ds.tblContamination)
            Call New tblContaminationLayersTableAdapter().Fill(ds.tblContaminationLayers)
            Call New tblScenarioTableAdapter().Fill(ds.tblScenario)
            Call New tblPollutantTableAdapter().Fill(ds.tblPollutant)
            Call New tblSoilTypeTableAdapter().Fill(ds.tblSoilType)
            myData = ds
        End If
        Return myData
    End Function

    ''' <summary>The model as GetParameters fills it from the rows and the form fields bound to them.</summary>
    Private Shared Function ModelFromDatabase(ByVal IDModel As Integer) As TransSimModel
        Dim ds As TransSimDataSet = Data()
        Dim m As New TransSimModel
        ' Layers are ordered by depth and slabs by their top, because position i in the model's
        ' arrays must be the i-th layer or slab from the surface.
        Dim layers() As DataRow = ds.tblLayer.Select("IDModel=" & IDModel, "LayerDepth")
        Dim slabs() As DataRow = ds.tblContaminationLayers.Select("IDModel=" & IDModel, "ContFrom")
        ' The arrays are sized before any element is set.
        m.initializeLayers(layers.Length)
        m.InitializeContamination(slabs.Length)
        m.ModelID = IDModel
        For i As Integer = 0 To layers.Length - 1
            m.LayerSoilType(i) = CInt(layers(i)("IDSoilType"))
            m.LayerDepth(i) = CDbl(layers(i)("LayerDepth"))
            ' A missing Foc, Kd or K becomes 0.
            m.LayerFoc(i) = If(IsDBNull(layers(i)("LayerFoc")), 0, CDbl(layers(i)("LayerFoc")))
            m.LayerKd(i) = If(IsDBNull(layers(i)("LayerKd")), 0, CDbl(layers(i)("LayerKd")))
            m.LayerK(i) = If(IsDBNull(layers(i)("LayerK")), 0, CDbl(layers(i)("LayerK")))
        Next
        Dim gw As DataRow = ds.tblGroundwater.FindByID(IDModel)
        Dim gwSoil As TransSimDataSet.tblSoilTypeRow = ds.tblSoilType.FindByID(CInt(gw("IDSoilType")))
        m.GroundwaterIndex = CInt(gw("IDSoilType"))
        ' GWi, as frmMain derives it from the velocity (m/d) and the aquifer's soil type.
        m.GroundwaterI = CDbl(gw("GWv")) / (24 * 3600) * gwSoil.POROSITY / gwSoil.PERMEABILI
        m.GroundwaterFoc = If(IsDBNull(gw("GWFoc")), 0, CDbl(gw("GWFoc")))
        m.GroundwaterKd = If(IsDBNull(gw("GWKd")), 0, CDbl(gw("GWKd")))
        ' A missing mixing zone becomes -1 rather than 0.
        m.GroundwaterMixZone = If(IsDBNull(gw("GWMixZone")), -1, CDbl(gw("GWMixZone")))
        m.GroundwaterWk = If(IsDBNull(gw("GWWk")), 0, CDbl(gw("GWWk")))
        Dim cont As DataRow = ds.tblContamination.FindByID(IDModel)
        m.ContaminantIndex = CInt(cont("IDPollutant"))
        m.Contaminant = CStr(ds.tblPollutant.FindByID(m.ContaminantIndex)("Deutsch"))
        m.ContaminationArea = CDbl(cont("ContArea"))
        m.ContaminationPrecipitation = CDbl(cont("ContPrecipitation"))
        For i As Integer = 0 To slabs.Length - 1
            m.ContaminationFrom(i) = CDbl(slabs(i)("ContFrom"))
            m.ContaminationTo(i) = CDbl(slabs(i)("ContTo"))
            m.ContaminationConcentration(i) = CDbl(slabs(i)("ContConcValue"))
            m.ContaminationType(i) = CInt(slabs(i)("IDConcType"))
        Next
        Dim sce As DataRow = ds.tblScenario.FindByID(IDModel)
        m.Precipitation = CDbl(sce("ScePrecipitaton"))
        m.Infiltration = CDbl(sce("SceInfiltration"))
        m.ScenarioTime = CDbl(sce("SceTime"))
        m.ScenarioType = CInt(sce("IDSceType"))
        ' Upward diffusion only counts for scenario type 1; any other type leaves it False
        ' whatever the row says.
        m.DiffusionUpwards = m.ScenarioType = 1 AndAlso CBool(sce("SceDiffusionUpwards"))
        m.ScenarioXobs = CDbl(sce("SceXobs"))
        m.ScenarioYobs = CDbl(sce("SceYobs"))
        m.ScenarioZobs = CDbl(sce("SceZobs"))
        m.ScenarioPrecision = False   ' the check box on the calculation tab starts unchecked
        m.ScenarioPreferentialFlux = CBool(sce("ScePreferentialFlux"))
        m.ScenarioPFInfiltration = CDbl(sce("ScePFInfiltration"))
        m.ScenarioPFSoil = CDbl(sce("ScePFSoil"))
        ' The macropore soil type is the one the scenario holds by its ID.
        m.ScenarioPFLayerType = CInt(sce("ScePFLayerName"))
        m.ScenarioPFFluxFoc = CDbl(sce("ScePFFluxFoc"))
        m.ScenarioPFFluxKd = CDbl(sce("ScePFFluxKd"))
        Return m
    End Function

    ''' <summary>
    ''' One simulation is run into a new SimulationData with a throwaway progress bar, and the
    ''' status label's final text is handed back through status.
    ''' </summary>
    Private Shared Function Run(ByVal m As TransSimModel, Optional ByRef status As String = Nothing) As SimulationData
        Dim result As New SimulationData
        Dim label As New ToolStripStatusLabel
        ' calculationStop is a shared stop flag. It is cleared before each run so that a value
        ' left set cannot end this run early.
        calculationStop = False
        Simulation.Simulate(m, Data().tblPollutant, Data().tblSoilType, New ToolStripProgressBar, label, result)
        status = label.Text
        Return result
    End Function

    ''' <summary>The example model with one contamination slab of the given total concentration.</summary>
    Private Shared Function WithSlab(ByVal IDModel As Integer, ByVal fromDepth As Double, ByVal toDepth As Double, ByVal total As Double) As TransSimModel
        ' Every slab of the example is replaced by a single slab of type Total, so each test
        ' controls exactly where the contaminant starts and how much there is.
        Dim m As TransSimModel = ModelFromDatabase(IDModel)
        m.InitializeContamination(1)
        m.ContaminationFrom(0) = fromDepth
        m.ContaminationTo(0) = toDepth
        m.ContaminationType(0) = ContaminantTypes.Total
        m.ContaminationConcentration(0) = total
        Return m
    End Function

    ''' <summary>Every series and profile value is finite and not below -tolerance.</summary>
    Private Shared Sub AssertFiniteNonNegative(ByVal d As SimulationData, Optional ByVal tolerance As Double = 0)
        ' The four series and all four profile arrays are flattened into one list. With the
        ' default tolerance of 0, any negative value fails.
        Dim series As New List(Of Double)
        series.AddRange(d.gConcGW0) : series.AddRange(d.gConcGWSource) : series.AddRange(d.gConcGW_Array) : series.AddRange(d.gFlux)
        For Each p As Double(,) In {d.gConcProfilesCtot, d.gConcProfilesCs, d.gConcProfilesCw, d.gConcProfilesCa}
            series.AddRange(p.Cast(Of Double))
        Next
        For Each v As Double In series
            Assert.False(Double.IsNaN(v) OrElse Double.IsInfinity(v))
            Assert.True(v >= -tolerance, "negative value " & v)
        Next
    End Sub

    ''' <summary>The sample index at which the groundwater concentration first exceeds the level.</summary>
    Private Shared Function Arrival(ByVal d As SimulationData, ByVal level As Double) As Integer
        ' This returns -1 when the level is never exceeded; a higher index means a later arrival.
        Return Array.FindIndex(d.gConcGW0, Function(c) c > level)
    End Function

    ''' <summary>
    ''' The balance identity is checked to six decimals and the loss is bounded: with maxLossPercent
    ''' 3, a loss of -2.5 % passes and one of 3.1 % fails.
    ''' </summary>
    Private Shared Sub AssertMassAddsUp(ByVal d As SimulationData, ByVal maxLossPercent As Double)
        Assert.True(d.mass0 > 0)
        Assert.Equal(d.mass0 + d.massRain - d.massInsat - d.massFlux, d.massLoss, 6)
        Assert.True(Math.Abs(d.massLossPercent) < maxLossPercent, "mass loss " & d.massLossPercent & " %")
    End Sub

    ''' <summary>
    ''' The chlorobenzene example is run as given (infiltration, type 0), then again with four times
    ''' the organic carbon in every layer.
    ''' </summary>
    <Fact>
    Public Sub Infiltration_ReachesGroundwater_AndStrongerSorptionArrivesLater()
        Dim m As TransSimModel = ModelFromDatabase(CB)
        Assert.Equal(0, m.ScenarioType)
        Dim status As String = Nothing
        Dim d As SimulationData = Run(m, status)
        Assert.DoesNotContain(myRM.GetString("strErrorInfiltration"), status)
        AssertFiniteNonNegative(d)
        AssertMassAddsUp(d, 3)
        Assert.True(d.massFlux > 0 AndAlso d.gConcGW0.Max() > 0 AndAlso d.gFlux.Max() > 0)
        ' Below the site the mixing zone dilutes; downstream the plume is thinner still.
        Assert.True(d.gConcGWSource.Max() < d.gConcGW0.Max())
        Assert.True(d.gConcGW_Array.Max() <= d.gConcGWSource.Max())

        Dim sorbing As TransSimModel = ModelFromDatabase(CB)
        For i As Integer = 0 To sorbing.NumberOfLayers - 1
            sorbing.LayerFoc(i) *= 4
        Next
        Dim ds As SimulationData = Run(sorbing)
        AssertFiniteNonNegative(ds)
        ' The level is 1 % of the base run's peak; for a peak of 2.0 that is 0.02.
        Dim level As Double = 0.01 * d.gConcGW0.Max()
        Assert.True(Arrival(d, level) >= 0)
        ' The sorbing run either never reaches that level or reaches it at a later sample.
        Assert.True(Arrival(ds, level) < 0 OrElse Arrival(ds, level) > Arrival(d, level))
    End Sub

    ''' <summary>
    ''' The Per example (diffusion, type 1) is run without and with upward diffusion, and then as an
    ''' infiltration scenario.
    ''' </summary>
    <Fact>
    Public Sub Diffusion_WithAndWithoutUpwardDiffusion_DiffersFromInfiltration()
        Dim m As TransSimModel = ModelFromDatabase(PER)
        Assert.Equal(1, m.ScenarioType)
        m.DiffusionUpwards = False
        Dim closed As SimulationData = Run(m)
        AssertFiniteNonNegative(closed)
        AssertMassAddsUp(closed, 3)
        Assert.True(closed.massFlux > 0 AndAlso closed.gConcGW0.Max() > 0)

        Dim open As TransSimModel = ModelFromDatabase(PER)
        open.DiffusionUpwards = True
        Dim up As SimulationData = Run(open)
        AssertFiniteNonNegative(up)
        ' Vapour leaving through the surface is not in the balance: less stays and less reaches the groundwater.
        Assert.True(up.massInsat < closed.massInsat)
        Assert.True(up.massFlux < closed.massFlux)
        ' With vapour leaving, the balance ends with a positive loss.
        Assert.True(up.massLoss > 0)

        Dim infiltration As TransSimModel = ModelFromDatabase(PER)
        infiltration.ScenarioType = 0
        infiltration.DiffusionUpwards = False
        Dim water As SimulationData = Run(infiltration)
        AssertFiniteNonNegative(water)
        ' Changing the scenario type changes both gNt and the flux into the groundwater.
        Assert.NotEqual(closed.gNt, water.gNt)
        Assert.NotEqual(closed.massFlux, water.massFlux)
    End Sub

    <Fact>
    Public Sub PreferentialFlow_RunsBothDomains_AndChangesTheBreakthrough()
        ' This is the baseline run of the same example without preferential flow, used to compare
        ' breakthrough.
        Dim matrix As SimulationData = Run(ModelFromDatabase(CB))
        Dim m As TransSimModel = ModelFromDatabase(CB)
        m.ScenarioPreferentialFlux = True
        m.ScenarioPFInfiltration = 0.8
        m.ScenarioPFSoil = 0.1
        m.ScenarioPFFluxFoc = 0.008     ' sorbing macropore walls keep the pore water below solubility
        m.ContaminationFrom(0) = 0      ' the first slab reaches up to the surface, where the rain enters both domains
        Dim status As String = Nothing
        Dim d As SimulationData = Run(m, status)
        ' The status is the assert's message, so if the run is refused the failure shows the
        ' reason its profiles are Nothing.
        Assert.True(d.gConcProfilesCtot IsNot Nothing, status)
        AssertFiniteNonNegative(d)
        AssertMassAddsUp(d, 3)
        Assert.True(d.massFlux > 0 AndAlso d.gConcGW0.Max() > 0)
        ' Most of the recharge bypasses the matrix, so the breakthrough is not the matrix-only one.
        Assert.NotEqual(Arrival(matrix, 0.01 * matrix.gConcGW0.Max()), Arrival(d, 0.01 * matrix.gConcGW0.Max()))
    End Sub

    <Fact>
    Public Sub Precision_RefinesTheGrid_AndSolubilityIsReported()
        Dim m As TransSimModel = ModelFromDatabase(CB)
        ' A 10-year scenario keeps both runs short.
        m.ScenarioTime = 10
        Dim coarse As SimulationData = Run(m)
        m.ScenarioPrecision = True
        Dim fine As SimulationData = Run(m)
        ' Both runs use the same model object and differ only in the Precision flag, so the step
        ' must shrink by exactly a factor of 5.
        Assert.Equal(coarse.gDX / 5, fine.gDX, 12)
        ' gNx is one less than the number of steps down to the deepest layer's bottom; for a
        ' bottom at 5 m and gDX 0.02 that is 250 - 1 = 249.
        Assert.Equal(CInt(m.LayerDepth(m.NumberOfLayers - 1) / fine.gDX) - 1, fine.gNx)
        Assert.True(fine.gDT < coarse.gDT)
        AssertFiniteNonNegative(fine)
        AssertMassAddsUp(fine, 3)

        ' Rain at or above solubility: the run stops with its message and leaves the data empty.
        Dim rain As TransSimModel = ModelFromDatabase(CB)
        ' The rain concentration is set exactly to the pollutant's solubility, the lowest value
        ' the refusal covers.
        rain.ContaminationPrecipitation = Data().tblPollutant.FindByID(rain.ContaminantIndex).Solubility
        Dim status As String = Nothing
        Dim none As SimulationData = Run(rain, status)
        Assert.Equal(myRM.GetString("strErrorSolubilityRainfall"), status)
        ' A refused run leaves its series Nothing, and with preferential flow added below, the
        ' profiles stay Nothing too.
        Assert.Null(none.gConcGW0)
        rain.ScenarioPreferentialFlux = True
        rain.ScenarioPFInfiltration = 0.2
        rain.ScenarioPFSoil = 0.1
        none = Run(rain, status)
        Assert.Equal(myRM.GetString("strErrorSolubilityRainfall"), status)
        Assert.Null(none.gConcProfilesCtot)

        ' With preferential flow an initial pore water above solubility is refused with a message.
        Dim pure As TransSimModel = ModelFromDatabase(CB)
        pure.ScenarioPreferentialFlux = True
        pure.ScenarioPFInfiltration = 0.2
        pure.ScenarioPFSoil = 0.1
        ' A total of 100000 in the first slab puts its pore water above solubility.
        pure.ContaminationConcentration(0) = 100000
        Run(pure, status)
        Assert.Equal(myRM.GetString("strErrorSolubility"), status)
    End Sub

    <Fact>
    Public Sub PurePhase_IsDissolvedByTheRain_CrossesEqualLayersUnchanged_AndStaysInItsOwnNode()
        TestDatabase.AnswerMessageBoxes(DialogResult.OK)   ' the hint that the run starts with pure phase
        ' Rain through a pure phase at the surface leaves it saturated: in a year it takes at least q·t·Csol away.
        Dim surface As TransSimModel = WithSlab(CB, 0, 0.5, 3000)
        surface.ScenarioTime = 1
        Dim d As SimulationData = Run(surface)
        Dim csol As Double = Data().tblPollutant.FindByID(surface.ContaminantIndex).Solubility
        Dim rho As Double = Data().tblSoilType.FindByID(surface.LayerSoilType(0)).DENSITY
        ' This is the dissolved mass per m² in the nodes of the top 0.5 m: the drop in Ctot from
        ' the first to the last profile column, times gDX and the soil's density.
        Dim dissolved As Double = Enumerable.Range(0, CInt(0.5 / d.gDX)).Sum(Function(i) (d.gConcProfilesCtot(i, 0) - d.gConcProfilesCtot(i, CInt(d.gNumberOfPoints))) * d.gDX * rho)
        ' The lower bound is q·t·Csol, where q is the Precipitation over 1000 times the
        ' Infiltration share.
        Assert.True(dissolved >= surface.Precipitation / 1000 * surface.Infiltration * surface.ScenarioTime * csol, "dissolved " & dissolved & " g/m2")

        ' A layer split into two equal ones changes nothing: water and vapour cross the interface as inside a layer.
        For Each layering In {Tuple.Create(CB, 1.0, 2.0, 2.5), Tuple.Create(PER, 0.5, 1.0, 1.5)}
            Dim results As New List(Of Double())
            For Each bottom As Double In {layering.Item3, layering.Item4}
                Dim m As TransSimModel = WithSlab(layering.Item1, layering.Item2, layering.Item2 + 0.5, 3000)
                m.ScenarioTime = 5
                ' The second layer takes the first layer's soil type and Foc, so moving the
                ' interface between them only moves where a layer boundary lies.
                m.LayerSoilType(1) = m.LayerSoilType(0)
                m.LayerFoc(1) = m.LayerFoc(0)
                m.LayerDepth(0) = bottom
                d = Run(m)
                Assert.True(d.gConcGW0.Max() > 0)
                ' The pore water profiles and the groundwater series of each layering are joined
                ' into one array so they can be compared value by value.
                results.Add(d.gConcProfilesCw.Cast(Of Double).Concat(d.gConcGW0).ToArray())
            Next
            Assert.Equal(results(0).Length, results(1).Length)
            ' The difference is relative, but measured against at least 1. A value of 0.5 that is
            ' off by 1e-10 gives 1e-10, well under the 1e-9 bound.
            Dim worst As Double = results(0).Zip(results(1), Function(a, b) Math.Abs(a - b) / Math.Max(1, Math.Abs(a))).Max()
            Assert.True(worst < 0.000000001, "the split layers differ by " & worst)
        Next

        ' Only the top node of a less sorbing layer holds pure phase: it stays pure after the first step, alone.
        Dim singleNode As TransSimModel = WithSlab(CB, 1.5, 2.05, 2 * csol)
        singleNode.LayerFoc(0) = 0.02
        singleNode.LayerFoc(1) = 0.002
        d = Run(singleNode)
        ' This is the node at 2 m, which the test expects to be the top node of the less sorbing
        ' layer.
        Dim node As Integer = CInt(2 / d.gDX)
        ' The equality is exact: the pore water there equals the solubility itself, both in the
        ' initial profile and after the first step.
        Assert.Equal({csol, csol}, {d.gConcProfilesCw(node, 0), d.gConcProfilesCw(node, 1)})
        ' The nodes above and below it stay under solubility after the first step.
        Assert.True(d.gConcProfilesCw(node - 1, 1) < csol AndAlso d.gConcProfilesCw(node + 1, 1) < csol)
    End Sub

    <Fact>
    Public Sub Erf_MatchesKnownValuesOnBothSidesOfOne()
        ' ErfTotal is checked against erf at 0.5, 1.5 and -2, which covers arguments below and
        ' above 1 and a negative one; Erf and Erf0_1 must agree at 0.9.
        Assert.Equal(0.520499877813047, Simulation.ErfTotal(0.5), 12)
        Assert.Equal(0.966105146475311, Simulation.ErfTotal(1.5), 12)
        Assert.Equal(-0.995322265018953, Simulation.ErfTotal(-2), 12)
        Assert.Equal(Simulation.Erf(0.9), Simulation.Erf0_1(0.9), 12)
    End Sub

    <Fact>
    Public Sub InitialProfile_PartitionsEveryConcentrationType()
        ' For every concentration type from 0 to 3, the initial profile must follow the partition
        ' rules at every node.
        For concType As Integer = 0 To 3
            Dim m As TransSimModel = ModelFromDatabase(PER)
            ' A 0.1-year scenario is enough, since only the first profile column is checked.
            m.ScenarioTime = 0.1
            For i As Integer = 0 To m.NumberOfContaminations - 1
                m.ContaminationType(i) = concType
            Next
            Dim d As SimulationData = Run(m)
            Dim pollutant As TransSimDataSet.tblPollutantRow = Data().tblPollutant.FindByID(m.ContaminantIndex)
            Dim contaminated As Integer = 0
            For i As Integer = 0 To d.gNx
                Dim cw As Double = d.gConcProfilesCw(i, 0)
                If cw > 0 Then contaminated += 1
                ' The gas phase follows Henry's law, Ca = Kh·Cw, compared to nine decimals.
                Assert.Equal(pollutant.Kh * cw, d.gConcProfilesCa(i, 0), 9)
                ' WhichLayer puts node i in the first layer whose bottom lies more than half a
                ' step below the node. With gDX 0.1 and a bottom at 1.0, node 9 (0.9 < 0.95) is in
                ' that layer and node 10 is in the next.
                Assert.Equal(Simulation.WhichLayer(i), Array.FindIndex(m.LayerDepth, Function(z) i * d.gDX < z - d.gDX / 2))
                Dim k As Integer = Simulation.WhichLayer(i)
                ' The sorbed phase is Cs = Foc·Koc·Cw, using the Foc of the node's own layer.
                Assert.Equal(m.LayerFoc(k) * pollutant.Koc * cw, d.gConcProfilesCs(i, 0), 9)
            Next
            ' The number of nodes with pore water above zero must equal CInt of the last slab's
            ' bottom over gDX; for 1.5 m and gDX 0.1 that is 15.
            Assert.Equal(CInt(m.ContaminationTo(m.NumberOfContaminations - 1) / d.gDX), contaminated)
        Next
    End Sub


End Class
