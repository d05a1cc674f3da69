Imports System.Math

Module Simulation

    ''' <summary>
    ''' These references are handed in by Simulate and shared by every routine here. The progress
    ''' bar and status label are written on each stored sample, and SimulationData receives every
    ''' result array.
    ''' </summary>
    Private Model As TransSimModel
    Private Pollutants As TransSimDataSet.tblPollutantDataTable
    Private SoilTypes As TransSimDataSet.tblSoilTypeDataTable
    Private ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Private myErrorStatus As System.Windows.Forms.ToolStripStatusLabel
    Private SimulationData As SimulationData

    ''' <summary>
    ''' Set when Calcul starts. The elapsed time measured from it drives the remaining-time estimate
    ''' and the stored total simulation time.
    ''' </summary>
    Private StartTime As Date


    ''' <summary>
    ''' Converts diffusion coefficients given per square centimetre into per square metre, in
    ''' DispersionDiffusionCoef, GrundwasserParameters and CalculFlux.
    ''' </summary>
    Private Const Cm2toM2 As Double = 0.0001
    ''' <summary>
    ''' Free-air and free-water diffusion coefficients before scaling. DispersionDiffusionCoef
    ''' multiplies each by the square root of a fixed molar mass over the pollutant's molar mass.
    ''' </summary>
    Private Const DaCONSTANT As Double = 0.26
    Private Const DwCONSTANT As Double = 0.000021
    Private Const Mw02Constant As Double = 32
    Private Const MwH2OConstant As Double = 18
    ''' <summary>
    ''' Default node spacing returned by Dx, unless some contamination slab is thinner than it.
    ''' </summary>
    Private Const PAS_DX As Double = 0.05
    ''' <summary>
    ''' Coefficients and clamp bounds for SoilPropertiesEvaluation and SoilPropertiesEvaluationFlux,
    ''' which estimate So, Sf, FK, H and eta from Ks when the soil table leaves them empty. FK is
    ''' kept between the min and max constants times porosity, and eta is kept between its own
    ''' bounds.
    ''' </summary>
    Private Const SoConstant1 As Double = 0.016
    Private Const SoConstant2 As Double = 0.22
    Private Const SfConstant1 As Double = 0.29
    Private Const SfConstant2 As Double = 0.19
    Private Const FKConstant1 As Double = 0.19
    Private Const FKConstant2 As Double = 0.102
    Private Const FKminConstant As Double = 0.2
    Private Const FKmaxConstant As Double = 0.95
    Private Const HConstant As Double = 1.3
    Private Const etaConstant1 As Double = 5.76
    Private Const etaConstant2 As Double = 0.76
    Private Const etaminConstant As Double = 1.09
    Private Const etamaxConstant As Double = 2.7

    ''' <summary>
    ''' Divisors that turn the longitudinal groundwater dispersivity into the lateral and vertical
    ''' ones in GWDispersivity.
    ''' </summary>
    Private Const COEF_DISPERSIVITY_Y As Double = 3.0
    Private Const COEF_DISPERSIVITY_Z As Double = 87.5

#Region "Simulation memory"
    ''' <summary>
    ''' Travel time to the observation distance, in years, copied from SimulationData at the end of
    ''' Calcul.
    ''' </summary>
    Private gDelay As Double
    Private gRainfall As Double
    Private gInfiltration As Double
    ''' <summary>
    ''' Per-second rate: gRainfall times gInfiltration divided by YEARINSECONDS. CalculFlux then
    ''' keeps only the matrix share.
    ''' </summary>
    Private gInfiltrationRate As Double   'effectively recharge
    Private gNumberOfLayer As Integer
    ''' <summary>
    ''' Layer bottoms measured from the surface, growing with index. Thicknesses are differences of
    ''' neighbours, as MeanPhi_w and MeanRw take them, and a node's depth i·Δx is compared with
    ''' these to pick its layer.
    ''' </summary>
    Private gDepth() As Double
    Private gLayerType() As Integer
    Private gKd() As Double
    Private gfoc() As Double
    Private gKs() As Double
    Private gn() As Double
    Private gRho() As Double
    Private gPhi_w() As Double
    ''' <summary>
    ''' Air-filled porosity: porosity minus the water content chosen in ReadLayerData.
    ''' </summary>
    Private gPhi_a() As Double
    Private gGamma() As Double
    Private gKu() As Double
    Private gSo() As Double
    Private gSf() As Double
    Private gFK() As Double
    Private gHsoil() As Double
    Private gEta() As Double
    Private gPollutantType As Integer
    ''' <summary>
    ''' Total-to-dissolved ratio per layer, Kd + φw/ρ + Kh·φa/ρ, from DistributionCoefficients.
    ''' Throughout the module Ctot = Kbw·Cw.
    ''' </summary>
    Private gKbw() As Double
    Private gKoc As Double
    Private gMW As Double
    Private gKh As Double
    Private gK() As Double    'first order degradation constant
    ''' <summary>
    ''' Phase concentration profiles indexed (node, column). Column 0 holds the initial state and
    ''' column s + 1 the profile at stored sample s; ConcentrationDim sizes them.
    ''' </summary>
    Private gCtot(,) As Double
    Private gCw(,) As Double
    Private gCs(,) As Double
    Private gCa(,) As Double
    Private gC_Rainfall As Double  'pollutant concentration inside the rainfall
    Private gCsolubility As Double
    Private gConcentrationProfile() As Double  'array containing the concentration profile
    ''' <summary>
    ''' Per contamination slab: how its value is to be read (total, sorbed, water or air), alongside
    ''' the value and its top and bottom depth.
    ''' </summary>
    Private gConcentrationType() As Integer
    Private gNumberOfConcentrations As Integer
    Private gFrom() As Double
    Private gTo() As Double
    ''' <summary>
    ''' First and last node of the pure-phase range. ConcentrationInitiale starts gIsol1 at gNx to
    ''' mean none found. The pure-phase solvers set gIsol1 to gNx + 1 once the range is used up, a
    ''' value no node index reaches.
    ''' </summary>
    Private gIsol1, gIsol2 As Integer
    Private gRw() As Double  'retardation factor
    ''' <summary>
    ''' Air retardation per layer, Kbw·ρ/(Kh·φa), set together with gRw by RetardationFactors.
    ''' </summary>
    Private gRa() As Double
    Private gDa, gDw As Double
    Private gDa_eff() As Double
    Private gDw_eff() As Double
    ''' <summary>
    ''' Per-layer water dispersion coefficient from HydrodynamicDispersivity: effective diffusion
    ''' plus dispersivity times pore velocity.
    ''' </summary>
    Private gDx() As Double
    Private gTimeInSeconds As Double  'Calculation time in seconds
    Private gTimeInYears As Double  'Calculation time in years
    Private gCalculType As Integer  'Determination du type de calcul (water or air)
    Private gXobs, gYobs, gZobs As Double
    ''' <summary>
    ''' Set only in the air scenario. True lets vapour leave through the surface (SurfaceV = 0);
    ''' False keeps the surface closed.
    ''' </summary>
    Private gDiffusionEnabled As Boolean
    ''' <summary>
    ''' When set, Dx divides the node spacing by five.
    ''' </summary>
    Private gPrecision As Boolean

    ''' <summary>
    ''' Selects the two-domain run in CalculFlux. Calcul honours it only when gCalculType is 0.
    ''' </summary>
    Private gFluxPreferentiel As Boolean

    ''' <summary>
    ''' gPercentInf is the share of recharge routed to the macropore domain. gPercentSoil is the
    ''' macropore soil's share used to weight concentrations and flows of the two domains.
    ''' </summary>
    Private gPercentInf As Double
    Private gPercentSoil As Double
    ''' <summary>
    ''' The gFlux* soil fields mirror the per-layer fields for the single macropore soil, which
    ''' applies at every depth.
    ''' </summary>
    Private gFluxInfiltrationRate As Double
    Private gFluxKs As Double
    Private gFluxn As Double
    Private gFluxRho As Double
    Private gFluxSo As Double
    Private gFluxSf As Double
    Private gFluxFK As Double
    Private gFluxHsoil As Double
    Private gFluxEta As Double
    Private gFluxPhi_w As Double
    Private gFluxPhi_a As Double
    Private gFluxfoc As Double
    Private gFluxKd As Double
    Private gFluxKbw As Double
    Private gFluxRw As Double
    Private gFluxDw_eff As Double
    Private gFluxDx As Double
    Private gFluxK As Double

    ''' <summary>
    ''' Explicit stencil weights for the macropore domain. CalculFlux builds them the same way
    ''' VWZ_Evaluation builds gV, gW and gZ.
    ''' </summary>
    Private gFluxV As Double
    Private gFluxW As Double
    Private gFluxZ As Double

    ''' <summary>
    ''' Water flow rates into groundwater over the source area, from the matrix and the macropore
    ''' domains. CalculFlux weights the two bottom concentrations by them.
    ''' </summary>
    Private gFMicro As Double
    Private gFMacro As Double
    ''' <summary>
    ''' Raised by CalculFlux in three cases: recharge reaches a conductivity, rainfall concentration
    ''' reaches solubility, or an initial node exceeds solubility. Calcul then ends without delay or
    ''' mass balance.
    ''' </summary>
    Private gSolubiliteDepassee As Boolean

    ''' <summary>
    ''' Node spacing and time step, fixed for the run by Dx and Dt. CalculFlux may shrink the step
    ''' further.
    ''' </summary>
    Private gDeltaX, gDeltaT As Double

    ''' <summary>
    ''' Per-layer weights on the left, centre and right neighbour in the explicit update CLx(i) =
    ''' V·C(i−1) + W·C(i) + Z·C(i+1).
    ''' </summary>
    Private gV() As Double
    Private gW() As Double
    Private gZ() As Double

    ''' <summary>
    ''' Aquifer gradient, conductivity, porosity and density. gGWA is the source area, and its
    ''' square root serves as the footprint width in the groundwater formulas.
    ''' </summary>
    Private gGWi As Double
    Private gGWKs As Double
    Private gGWn As Double
    Private gGWRho As Double
    Private gGWKd, gGWfoc As Double
    Private gGWA As Double
    ''' <summary>
    ''' gFcompare is the water flow rate into groundwater used for outputs. gVolGW is the
    ''' groundwater flow through the mixing zone; their ratio dilutes the bottom concentration into
    ''' gCgw0.
    ''' </summary>
    Private gFcompare, gVolGW As Double
    ''' <summary>
    ''' gGWk enters the exponential decay in TransferConstants. gVgw is the pore velocity: gradient
    ''' times conductivity over porosity.
    ''' </summary>
    Private gGWk, gVgw As Double
    ''' <summary>
    ''' gZs is the diffusion depth derived from groundwater parameters. gMixZone is the mixing
    ''' thickness; a value of −1 from the model means use gZs.
    ''' </summary>
    Private gZs, gMixZone As Double
    Private gCgw0 As Double  'Konzentration in der Grundwasserleiterschicht direkt unterhalb dem Schadstoffzonenfeld
    ''' <summary>
    ''' When True, the bottom node also loses mass each step through CwDiffusion or CaDiffusion.
    ''' </summary>
    Private gTransferDiffusion As Boolean

    ''' <summary>
    ''' Groundwater retardation, and the pollutant velocity gVgw/gRgw used for the delay.
    ''' </summary>
    Private gRgw, gVpol As Double

    ''' <summary>
    ''' Longitudinal, lateral and vertical groundwater dispersivities from GWDispersivity.
    ''' </summary>
    Private gGWax, gGWay, gGWaz As Double
    ''' <summary>
    ''' Attenuation product from TransferConstants. Outputs divide it by four, so a value of 4 means
    ''' the observation point sees the full source concentration.
    ''' </summary>
    Private gErrCoef As Double

    ''' <summary>
    ''' Per-node initial water concentrations of the matrix and macropore domains.
    ''' ConcentrationSelectFlux fills them for CalculFlux.
    ''' </summary>
    Private mCwMicroInit() As Double
    Private mCwMacroInit() As Double

    ''' <summary>
    ''' Number of stored samples planned by Calcul. The remaining-time estimate in the solvers
    ''' divides by it.
    ''' </summary>
    Private lngNumberOfPoints As Long

#End Region

#Region "New Soil-Air Simulation code"

    ''' <summary>
    ''' Native error function. ErfTotal calls it only when |x| is one or more.
    ''' </summary>
    Public Declare Function Erf Lib "MathLib.dll" Alias "erf" (ByVal x As Double) As Double

    ''' <summary>
    ''' Stores the references, resets the status text, loads every input into module fields and runs
    ''' Calcul synchronously. DoEvents calls inside the loops keep the window responsive.
    ''' </summary>
    Public Sub Simulate(ByVal myModel As TransSimModel, ByRef myPollutants As TransSimDataSet.tblPollutantDataTable, ByRef mySoilTypes As TransSimDataSet.tblSoilTypeDataTable, ByRef myProgressbar As ToolStripProgressBar, ByRef myStatus As ToolStripStatusLabel, ByRef mySimulationData As SimulationData)

        Model = myModel
        Pollutants = myPollutants
        SoilTypes = mySoilTypes
        ProgressBar = myProgressbar
        myErrorStatus = myStatus
        SimulationData = mySimulationData

        myStatus.Text = "" 'Reset the text inside the statusbar panel 2

        ' The four loaders only fill fields; all derived coefficients wait for Calcul.
        ' ReadLayerData, ReadLayerFluxData and ReadPollutantData look up SoilTypes and Pollutants,
        ' so those must be stored first, as above.
        ScenarioParameters(myModel)
        DescriptionParameters(myModel)
        ContaminationParameters(myModel)
        RainfallParameters(myModel)

        Calcul()

    End Sub

    ''' <summary>
    ''' Chooses and runs the solver. Water scenarios with preferential flow go to CalculFlux.
    ''' Otherwise Calcul checks recharge and rainfall concentration, derives all coefficients, grid
    ''' and sampling, and sets the initial profile. It then either hands off to a pure-phase solver
    ''' or steps the dissolved profile itself, storing bottom-node outflow and full profiles on each
    ''' sample. Every exit except a failed check or an error ends at L0, which stores the delay and
    ''' mass balance.
    ''' </summary>
    Public Sub Calcul()
        ' A runtime error jumps to L1, which reports it with the loop indices and skips the delay
        ' and mass balance.
        On Error GoTo L1
        Dim i, k, ii As Integer
        Dim j As Long
        Dim TimeStep As Long
        Dim SampleIndex As Integer
        Dim LayerBottomNode As Double
        Dim SurfaceV As Double
        Dim CwOut As Double

        Dim CurrentCalculType As Integer
        CurrentCalculType = Model.ScenarioType


        StartTime = Now

        SampleIndex = 0

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Preferential flow applies only to the water scenario; an air scenario ignores the flag.
        If gFluxPreferentiel = True And gCalculType = 0 Then

            CalculFlux()

            ' CalculFlux raises this flag when one of its checks fails. When it finishes or is
            ' stopped with the flag clear, control falls through to L0.
            If gSolubiliteDepassee = True Then GoTo L2

        Else

            ' Example: a precipitation of 800 becomes gRainfall 0.8; with gInfiltration 0.25 the
            ' recharge is 0.2 per year, which the division turns into a per-second rate.
            gInfiltrationRate = gRainfall * gInfiltration / YEARINSECONDS

            ' Recharge above any layer's saturated conductivity ends the run with a status message
            ' and no results.
            For k = 0 To gNumberOfLayer - 1
                If gInfiltrationRate > gKs(k) Then
                    myErrorStatus.Text = myRM.GetString("strErrorInfiltration")
                    System.Windows.Forms.Application.DoEvents()
                    GoTo L2
                End If
            Next

            'Checking C_Rainfall:

            If gC_Rainfall >= gCsolubility Then
                myErrorStatus.Text = myRM.GetString("strErrorSolubilityRainfall")
                System.Windows.Forms.Application.DoEvents()
                GoTo L2
            End If

            ' Order matters. DistributionCoefficients fills gKbw, which MeanRw, RetardationFactors
            ' and Dt read. DispersionDiffusionCoef fills gDw and gDw_eff, which
            ' HydrodynamicDispersivity, GrundwasserParameters and Dt read.
            DistributionCoefficients(gNumberOfLayer, gKd, gKh, gPhi_w, gPhi_a, gRho, gfoc, gKoc)
            DispersionDiffusionCoef(gMW, gn)
            ' Dispersion depends on the travel depth q·t/(mean Rw · mean φw), clamped to the
            ' profile depth inside HydrodynamicDispersivity.
            HydrodynamicDispersivity(gTimeInSeconds, MeanRw(gNumberOfLayer), gPhi_w, gInfiltrationRate, gDepth(gNumberOfLayer - 1), gDw_eff)
            ' Sets gFcompare, gVolGW, gTransferDiffusion, gVpol and gErrCoef, which every stored
            ' sample and the delay use.
            GrundwasserParameters(CurrentCalculType)

            ' Dx also sets gNx, and Dt sets gNt. Dt must therefore follow Dx, and both must
            ' precede ConcentrationDim.
            gDeltaX = Dx(gDepth(gNumberOfLayer - 1))
            gDeltaT = Dt(gTimeInSeconds, gDeltaX, CurrentCalculType)

            ' Stores at most about 1000 samples. Example: gNt 250000 gives TimeStep 250 and 1000
            ' points; gNt 2500 gives TimeStep Int(2.5) = 2 and 1250 points.
            If SimulationData.gNt < 1000 Then
                TimeStep = 1
                lngNumberOfPoints = SimulationData.gNt
            Else
                TimeStep = Int(SimulationData.gNt / 1000)
                lngNumberOfPoints = Int(SimulationData.gNt / TimeStep)
            End If

            SimulationData.gNumberOfPoints = lngNumberOfPoints
            SimulationData.gTimeStep = TimeStep
            SimulationData.gDT = gDeltaT
            SimulationData.gDX = gDeltaX

            ProgressBar.Maximum = lngNumberOfPoints        'Setzt das Maximum der Progressbar

            ' The time dimension is points + 1. Column 0 holds the initial profile, each sample is
            ' written to column SampleIndex + 1, and the flux arrays take one extra final value.
            ConcentrationDim(SimulationData.gNx, lngNumberOfPoints + 1)

            ' ConcentrationInitiale fills column 0 and returns False when some node holds pure
            ' phase, having set gIsol1 and gIsol2 first. The user may then cancel, which ends
            ' without results.
            If Not ConcentrationInitiale() Then
                Dim answer As MsgBoxResult
                answer = MsgBox(myRM.GetString("strHintPurePhase"), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "TransSim")
                If answer = MsgBoxResult.Cancel Then GoTo L2
                System.Windows.Forms.Application.DoEvents()
                'In case of solubility reached => set initial condition in the pure phase
                If CurrentCalculType = 0 Then
                    ' The pure-phase solvers fill the sample arrays and profile columns
                    ' themselves. L0 then copies the profiles into SimulationData.
                    CalculSolAdvection(TimeStep)
                Else
                    CalculSolDiffusion(TimeStep)
                End If
            Else
                ' Working profile. It holds dissolved concentration in the water scenario and air
                ' concentration in the air scenario; CLx receives the next step before being
                ' copied back.
                Dim Cw(), CLx() As Double 'Arrays for calculation
                ReDim Cw(SimulationData.gNx)
                ReDim CLx(SimulationData.gNx)

                Select Case CurrentCalculType
                    Case ContaminantSource.Water
                        For i = 0 To SimulationData.gNx
                            Cw(i) = gCw(i, 0)   'Initial concentrations in water
                        Next i
                        'gCtot wird in der Subroutine Concentration() definiert
                    Case ContaminantSource.Air
                        For i = 0 To SimulationData.gNx
                            Cw(i) = gCa(i, 0)   'Initial concentrations in air
                        Next i
                        'gCtot wird in der Subroutine Concentration() definiert

                End Select


                ProgressBar.Value = ProgressBar.Minimum
                ' The stencil weights divide by gRw and gRa, so the retardation factors must exist
                ' before VWZ_Evaluation.
                RetardationFactors()
                VWZ_Evaluation(CurrentCalculType)

                ' This sets the surface condition for the air scenario. With SurfaceV = V(0) the
                ' correction CCo is zero and node 0 sees a mirrored neighbour, so no vapour leaves
                ' through the surface. With 0 the extra loss is V(0)·Ca(0), as if a node above
                ' held −Ca(0), i.e. zero concentration half a cell above the surface.
                If gDiffusionEnabled Then
                    SurfaceV = 0
                Else
                    SurfaceV = gV(0)
                End If

                ' Explicit time loop. Every CLx value comes only from the previous Cw, so the copy
                ' back after all nodes is what advances time by one step.
                For j = 0 To SimulationData.gNt - 1
                    System.Windows.Forms.Application.DoEvents()
                    ' calculationStop is only read here. Stopping jumps to L0, which still stores
                    ' the delay, profiles and mass balance for the part already computed.
                    If calculationStop = True Then GoTo L0

                    i = 0
                    k = 0


                    'Spalten der Matrix [L:n+1 I:2...n+1]
                    If CurrentCalculType = ContaminantSource.Water Then
                        'Am Anfang: i=0
                        ' liche Fluxverhaeltnisse in- und ausserhalb des kontaminierten Bereiches
                        'Der Fluss ist somit konstant. Dies laesst sich auf einfache Art auf eine veraenderliche
                        'Flussrate anpassen.

                        Dim InCFR, OutCFR, RCC As Double

                        ' Surface cell balance. Rainfall brings InCFR per unit area per step and
                        ' leaving water carries OutCFR. Dividing by the cell's capacity Δx·ρ·Kbw
                        ' turns that mass change into a change of Cw, and RCC removes the
                        ' dispersive exchange with node 1.
                        InCFR = gInfiltrationRate * gDeltaT * gC_Rainfall
                        OutCFR = gInfiltrationRate * gDeltaT * Cw(0)

                        RCC = gDx(0) / gRw(0) * gDeltaT / (gDeltaX) ^ 2 * (Cw(0) - Cw(1))

                        CLx(0) = Cw(0) + (InCFR - OutCFR) / (gDeltaX * gRho(0) * gKbw(0)) - RCC

                    Else

                        Dim CCo As Double
                        ' Air surface: the interior stencil, with SurfaceV as the weight on the
                        ' node's own value in place of a node above.
                        CLx(0) = SurfaceV * Cw(0) + gW(0) * Cw(0) + gZ(0) * Cw(1)
                        CCo = (Cw(0) - SurfaceV / gV(0) * Cw(0)) * gDeltaT / (gDeltaX) ^ 2 * gDa_eff(0) / gRa(0)
                        CLx(0) = CLx(0) - CCo

                    End If

                    'Für i = 1 bis n:
                    i = 1

                    'The number of layers is generally small (0-6)
                    For k = 0 To gNumberOfLayer - 1
                        ' LayerBottomNode is the node index of this layer's bottom. For example, a
                        ' bottom of 1.0 m with Δx 0.05 gives 20. Nodes up to 18 take layer k's
                        ' coefficients and node 19 is left for the boundary step below.
                        LayerBottomNode = gDepth(k) / gDeltaX
                        ' Interior nodes of layer k take that layer's weights. The last node
                        ' before the layer bottom is handled after this loop.
                        Do While i < LayerBottomNode - 1
                            CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i + 1)
                            i = i + 1
                        Loop

                        ' In the air scenario the last node of layer k and the first of layer k +
                        ' 1 are updated together. Each uses its own layer's diffusion factor
                        ' toward its own side and a cross factor scaled by the air-porosity ratio,
                        ' chosen by which node holds the higher concentration. The bottom node gNx
                        ' is excluded.
                        If CurrentCalculType = 1 And i <> SimulationData.gNx Then
                            Dim DiffFactor1, DiffFactor2, CaIsGreater, CwIsGreater As Double

                            DiffFactor1 = gDa_eff(k) / gRa(k) * gDeltaT / (gDeltaX) ^ 2
                            DiffFactor2 = gDa_eff(k + 1) / gRa(k + 1) * gDeltaT / (gDeltaX) ^ 2

                            If Cw(i) <= Cw(i + 1) Then
                                CaIsGreater = DiffFactor1
                                CwIsGreater = gDa_eff(k) * gPhi_a(k) / (gRa(k + 1) * gPhi_a(k + 1)) * gDeltaT / (gDeltaX) ^ 2
                            Else
                                CaIsGreater = gDa_eff(k + 1) * gPhi_a(k + 1) / (gRa(k) * gPhi_a(k)) * gDeltaT / (gDeltaX) ^ 2
                                CwIsGreater = DiffFactor2
                            End If

                            CLx(i) = Cw(i) + DiffFactor1 * (Cw(i - 1) - Cw(i)) + CaIsGreater * (Cw(i + 1) - Cw(i))
                            'interface Condition:
                            i = i + 1
                            ' After this pair, i stands on the first node of layer k + 1, and the
                            ' increment below moves one further. The next layer's loop therefore
                            ' starts one node deeper than in the water scenario.
                            CLx(i) = Cw(i) + DiffFactor2 * (Cw(i + 1) - Cw(i)) + CwIsGreater * (Cw(i - 1) - Cw(i))

                        ElseIf CurrentCalculType = 0 And i <> SimulationData.gNx Then

                            'No breakthrough condition is computed (just a normal node):
                            CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i + 1)
                        End If

                        ' Steps past the boundary node; the next layer's interior loop starts from
                        ' here.
                        i = i + 1
                    Next

                    i = SimulationData.gNx
                    ' The bottom node gNx takes the last layer's weights, with its own value
                    ' standing in for the missing node below. This gives a zero-gradient outflow
                    ' condition.
                    k = gNumberOfLayer - 1
                    'Für i=n+1:

                    ' Here in this version, complete mixing is assumed in the mixing zone, and we use above-computed average velocities

                    CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i)

                    ' In this case the bottom node also loses mass each step. The water case
                    ' removes it in proportion to groundwater flow beyond the rainfall flow; the
                    ' air case removes it in proportion to the whole gFcompare.
                    If gTransferDiffusion = True Then
                        'In this case, there is not only Darcy's law takes place (advectif Fluss):
                        If CurrentCalculType = 0 Then
                            CLx(i) = CwDiffusion(CLx(i))
                        Else
                            CLx(i) = CaDiffusion(CLx(i))
                        End If
                    End If

                    For ii = 0 To SimulationData.gNx
                        Cw(ii) = CLx(ii)
                    Next ii

                    ' j starts at 0, so the first step is always stored. Stored sample s goes to
                    ' index s of the output arrays and to profile column s + 1.
                    If (j Mod TimeStep = 0) Then  'Keep only the values of certain iterations depending on Timestep

                        ' The air scenario stores Ca/Kh, so every output is a water concentration.
                        CwOut = IIf(CurrentCalculType = 0, CLx(i), CLx(i) / gKh)

                        ' gCgw0 dilutes the outflow into the mixing zone: CwOut·gFcompare/gVolGW.
                        ' gFlux scales the same flow to mg per year, as the trailing comment says.
                        gCgw0 = CwOut * gFcompare / gVolGW    'added on 08/13/07
                        SimulationData.gFlux(SampleIndex) = CwOut * gFcompare * 1000 * YEARINSECONDS ' mg / year
                        SimulationData.gConcGW0(SampleIndex) = CwOut
                        SimulationData.gConcGWSource(SampleIndex) = gCgw0
                        ' gErrCoef is 4 at the source footprint within the mixing zone, so there
                        ' the stored value equals gCgw0. Below the mixing zone it is 0.
                        SimulationData.gConcGW_Array(SampleIndex) = gCgw0 / 4 * gErrCoef

                        'Do Events:
                        Dim TimeEstimated As Double
                        Dim TimeInterval As TimeSpan
                        Dim TotalSeconds As Double

                        ProgressBar.Value = SampleIndex
                        'Evaluation of the estimated time

                        TotalSeconds = (Now - StartTime).TotalSeconds

                        If SampleIndex > 0 Then
                            ' Remaining time = samples left × average seconds per sample so far.
                            ' It is skipped at SampleIndex = 0 to avoid dividing by zero.
                            TimeEstimated = (lngNumberOfPoints - SampleIndex) * TotalSeconds / SampleIndex

                            ' A TimeSpan tick is 100 ns, so seconds times 10,000,000 gives ticks.
                            ' Example: 3725 s shows as 1h:02m:05s; whole days are dropped by
                            ' .Hours.
                            TimeInterval = New System.TimeSpan(CLng(TimeEstimated) * 10000000)

                            myErrorStatus.Text = String.Format(myRM.GetString("strEstimatedTime") & ": {0}h:{1}m:{2}s", TimeInterval.Hours, TimeInterval.Minutes.ToString("00"), TimeInterval.Seconds.ToString("00"))

                        End If

                        System.Windows.Forms.Application.DoEvents()

                        'Concentration profiles inside the sub-surface: Csoil(i), Cair(i), and Cwater(i)

                        k = 0

                        ' For storing profiles, the layer index advances once a node's depth
                        ' passes the layer bottom, one layer per node at most. Example: with a
                        ' bottom at 1.0 m and Δx 0.05, node 20 at 1.0 m is stored with layer 0 and
                        ' node 21 with layer 1.
                        For i = 0 To SimulationData.gNx

                            If i * gDeltaX > gDepth(k) Then k = k + 1

                            Concentration(i, SampleIndex + 1, CLx(i), CurrentCalculType, k)

                        Next i

                        SampleIndex = SampleIndex + 1

                    End If

                Next j


                ' The state after the last step goes to the index after the last sample. The
                ' points + 1 size given to ConcentrationDim leaves room for it.
                CwOut = CLx(SimulationData.gNx)
                If CurrentCalculType = 1 Then
                    CwOut = CwOut / gKh
                End If

                gCgw0 = CwOut * gFcompare / gVolGW
                'Save the last value
                SimulationData.gFlux(SampleIndex) = CwOut * gFcompare * 1000 * YEARINSECONDS ' mg / year
                SimulationData.gConcGW0(SampleIndex) = CwOut
                SimulationData.gConcGWSource(SampleIndex) = gCgw0
                SimulationData.gConcGW_Array(SampleIndex) = gCgw0 / 4 * gErrCoef

                ' Arrays are assigned by reference. A later ReDim of the module arrays creates new
                ' arrays, so what SimulationData holds stays as it is.
                SimulationData.gCtot = gCtot
                SimulationData.gCs = gCs
                SimulationData.gCw = gCw
                SimulationData.gCa = gCa
            End If

        End If
' Reached on a normal end, on a stop request, after a pure-phase solver, and after a CalculFlux
' run that passed its checks.
L0:

        SimulationData.gSimulationTime = Now - StartTime

        ' Delay in years is the observation distance over the retarded groundwater velocity.
        ' Example: Xobs 100 and gVpol 1e-6 give 1e8 seconds before the division.
        SimulationData.dblDelay = gXobs / gVpol / YEARINSECONDS
        gDelay = SimulationData.dblDelay

        SimulationData.gConcProfilesCtot = gCtot
        SimulationData.gConcProfilesCs = gCs
        SimulationData.gConcProfilesCw = gCw
        SimulationData.gConcProfilesCa = gCa

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' BilanDeMasse reads column gNumberOfPoints as the final profile and sums every stored
        ' flux.
        BilanDeMasse(SimulationData.gNumberOfPoints, SimulationData.dblDelay, SimulationData.gTimeStep)

        Exit Sub

L1:

        ' The message carries i and j to locate the node and step. Execution then falls into L2,
        ' skipping the delay and mass balance.
        myErrorStatus.Text = "ERROR in 'Calcul': " & Err.Description & ", i = " & i & " j = " & j
        ' Breaks into the debugger only when one is attached.
        If Debugger.IsAttached Then Stop
L2:

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Water-scenario solver for a profile with pure phase at nodes gIsol1..gIsol2. Those nodes
    ''' keep Cw at solubility, while the total concentration CurrentC is depleted each step only at
    ''' the top front gIsol1. Depletion comes from water arriving from above and leaving at
    ''' solubility, and from dispersion. When CurrentC/Kbw drops below solubility the front node is
    ''' released and gIsol1 moves down; past gIsol2 it becomes gNx + 1. The sweep jumps from the
    ''' front to gIsol2 + 1, so inner pure-phase nodes get no stencil update.
    ''' </summary>
    Public Sub CalculSolAdvection(ByVal TimeStep As Long)
        On Error GoTo L0
        Dim i, ii, k As Integer
        Dim j As Long
        Dim ProfileSample, FluxSample As Integer
        Dim MCtot, MCsaturated, WaterPerStep, CwTemp As Double


        ' VB array bounds are inclusive, so these hold nodes 0..gNx.
        Dim Cw(SimulationData.gNx) As Double 'Array for calculation
        Dim CLx(SimulationData.gNx) As Double

        Dim CurrentC(SimulationData.gNx) As Double
        For i = 0 To SimulationData.gNx
            Cw(i) = gCw(i, 0) 'Initial concentration in the liquid phase
            CurrentC(i) = gCtot(i, 0) 'Initial concentration in pure phase
        Next i

        RetardationFactors()

        VWZ_Evaluation(ContaminantSource.Water)

        ProgressBar.Value = ProgressBar.Minimum

        ' Water volume per unit area passing each node in one step.
        WaterPerStep = gInfiltrationRate * gDeltaT

        For j = 0 To SimulationData.gNt - 1
            'Spalten der Matrix [L:n+1 I:2...n+1]
            i = 0
            k = 0

            Dim InCFR, OutCFR, RCC As Double

            InCFR = gInfiltrationRate * gDeltaT * gC_Rainfall
            OutCFR = gInfiltrationRate * gDeltaT * Cw(0)

            RCC = gDx(0) / gRw(0) * gDeltaT / (gDeltaX) ^ 2 * (Cw(0) - Cw(1))

            CLx(0) = Cw(0) + (InCFR - OutCFR) / (gDeltaX * gRho(0) * gKbw(0)) - RCC

            ' i is 0 here, so this asks whether the surface node itself is the pure-phase front.
            If i = gIsol1 Then
                ' MCtot is the mass per unit soil mass carried off when rain water at gC_Rainfall
                ' leaves at solubility. MCsaturated is the dispersive loss driven by the same
                ' concentration difference. Both are taken from the node's total concentration.
                MCtot = (gCsolubility - gC_Rainfall) * WaterPerStep / (gDeltaX * gRho(0))
                MCsaturated = (gCsolubility - gC_Rainfall) * gDeltaT / (gDeltaX) ^ 2 * gKbw(0) * gDx(0) / gRw(0)
                CurrentC(gIsol1) = CurrentC(gIsol1) - MCtot - MCsaturated

                ' Release: once the node's dissolved equivalent falls below solubility, it takes
                ' that value and the next node becomes the front.
                If CurrentC(gIsol1) / gKbw(0) < gCsolubility Then
                    CLx(i) = CurrentC(gIsol1) / gKbw(0)
                    gIsol1 = gIsol1 + 1

                    If gIsol1 > gIsol2 Then
                        gIsol1 = SimulationData.gNx + 1
                    End If
                End If
                ' Jumps past the rest of the pure-phase range. The layer loop below then skips
                ' layers lying above the new i.
                i = gIsol2 + 1
            Else
                i = 1
            End If

            For k = 0 To gNumberOfLayer - 1

                Dim LayerBottomNode As Double

                LayerBottomNode = gDepth(k) / gDeltaX

                'For these depends the interface condition, because in this case the value isn't taken
                'in account

                Do While LayerBottomNode < i
                    ' After a jump, i may lie below several layer bottoms, so k advances to the
                    ' layer holding i. This changes the For counter, so skipped layers are not
                    ' visited again in this step.
                    k = k + 1
                    LayerBottomNode = gDepth(k) / gDeltaX
                Loop

                ' Ordinary nodes of the layer, unless one of them is the front.
                Do While i < LayerBottomNode - 1
                    'Is the appearing depth in the actual layer?

                    'In this case, there is not breakthrough condition (normal node)
                    CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i + 1)

                    ' Front inside a layer. The node below holds pure phase, so the node's own
                    ' value replaces it as the right neighbour. Depletion uses the inflow
                    ' concentration of the node above.
                    If i = gIsol1 Then
                        CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i)

                        MCtot = WaterPerStep * (gCsolubility - Cw(gIsol1 - 1)) / (gDeltaX * gRho(k))
                        MCsaturated = (gCsolubility - Cw(gIsol1 - 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(k) * gDx(k) / gRw(k)
                        CurrentC(gIsol1) = CurrentC(gIsol1) - MCtot - MCsaturated

                        If CurrentC(gIsol1) / gKbw(k) < gCsolubility Then
                            CLx(i) = CurrentC(gIsol1) / gKbw(k)
                            gIsol1 = gIsol1 + 1
                            If gIsol1 > gIsol2 Then
                                gIsol1 = SimulationData.gNx + 1
                            End If

                        End If
                        i = gIsol2 + 1
                    Else
                        i = i + 1
                    End If

                Loop

                ' Min keeps the right neighbour inside the profile when this last node of a layer
                ' is also gNx.
                CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(Min(i + 1, SimulationData.gNx))
                If i = gIsol1 Then

                    CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i)
                    MCtot = WaterPerStep * (gCsolubility - Cw(gIsol1 - 1)) / (gDeltaX * gRho(k))
                    MCsaturated = (gCsolubility - Cw(gIsol1 - 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(k) * gDx(k) / gRw(k)
                    CurrentC(gIsol1) = CurrentC(gIsol1) - MCtot - MCsaturated

                    If CurrentC(gIsol1) / gKbw(k) < gCsolubility Then
                        CLx(i) = CurrentC(gIsol1) / gKbw(k)
                        gIsol1 = gIsol1 + 1

                        If gIsol1 > gIsol2 Then
                            gIsol1 = SimulationData.gNx + 1
                        End If
                    End If
                    i = gIsol2 + 1
                Else
                    i = i + 1
                End If

            Next

            ' Bottom node with a zero-gradient condition, as in Calcul.
            i = SimulationData.gNx
            k = gNumberOfLayer - 1
            'Für i=n+1:
            CLx(i) = gV(k) * Cw(i - 1) + gW(k) * Cw(i) + gZ(k) * Cw(i)

            If gTransferDiffusion = True Then
                'No Darcy's Law anymore, but a diffusion process

                CLx(i) = CwDiffusion(CLx(i))
            End If

            ' Layer tracking here uses >=, so a node exactly on a bottom counts to the next layer.
            ' Example: node 20 at 1.0 m with Δx 0.05 is layer 1, whereas Calcul's > keeps it in
            ' layer 0.
            k = 0

            For ii = 0 To SimulationData.gNx

                If ii * gDeltaX >= gDepth(k) Then
                    k = k + 1
                End If

                ' Pure-phase nodes keep Cw at solubility and keep their depleted CurrentC. All
                ' other nodes take the new dissolved value and its total Kbw·Cw.
                If ii < gIsol1 Then
                    Cw(ii) = CLx(ii)
                    CurrentC(ii) = CLx(ii) * gKbw(k)
                ElseIf ii <= gIsol2 Then
                    ' Pure-phase nodes stay at solubility for the next stencil.
                    Cw(ii) = gCsolubility
                Else
                    Cw(ii) = CLx(ii)
                    CurrentC(ii) = CLx(ii) * gKbw(k)
                End If

            Next

            ' Stored as in Calcul, but the profiles come from CurrentC through ConcentrationTot.
            ' That routine caps Cw at solubility and puts the excess into the sorbed phase.
            If (j Mod TimeStep = 0) Then  'Keep only the values of certain iterations depending on Timestep

                ' i is gNx after the bottom-node update, so this is the outflow concentration.
                CwTemp = CLx(i)
                gCgw0 = CwTemp * gFcompare / gVolGW    'added on 08/13/07
                SimulationData.gFlux(FluxSample) = CwTemp * gFcompare * 1000 * YEARINSECONDS ' mg / year
                SimulationData.gConcGW0(FluxSample) = CwTemp
                SimulationData.gConcGWSource(FluxSample) = gCgw0
                SimulationData.gConcGW_Array(FluxSample) = gCgw0 / 4 * gErrCoef

                ProgressBar.Value = FluxSample

                'Do Events:
                Dim TimeEstimated As Double
                Dim TimeInterval As TimeSpan
                Dim TotalSeconds As Double

                'Evaluation of the estimated time
                TotalSeconds = (Now - StartTime).TotalSeconds

                If FluxSample > 0 Then
                    TimeEstimated = (lngNumberOfPoints - FluxSample) * TotalSeconds / FluxSample

                    TimeInterval = New System.TimeSpan(CLng(TimeEstimated) * 10000000)

                    myErrorStatus.Text = String.Format(myRM.GetString("strEstimatedTime") & ": {0}h:{1}m:{2}s", TimeInterval.Hours, TimeInterval.Minutes.ToString("00"), TimeInterval.Seconds.ToString("00"))

                End If

                System.Windows.Forms.Application.DoEvents()
                FluxSample = FluxSample + 1

                k = 0

                For i = 0 To SimulationData.gNx
                    If i * gDeltaX >= gDepth(k) Then
                        k = k + 1
                    End If

                    ConcentrationTot(i, ProfileSample + 1, CurrentC(i), k)
                Next i

                ProfileSample = ProfileSample + 1

            End If
        Next j

        ' The state after the loop goes to the index after the last sample.
        CwTemp = CLx(SimulationData.gNx)

        gCgw0 = CwTemp * gFcompare / gVolGW
        'Save the last value
        SimulationData.gFlux(FluxSample) = CwTemp * gFcompare * 1000 * YEARINSECONDS ' mg / year
        SimulationData.gConcGW0(FluxSample) = CwTemp
        SimulationData.gConcGWSource(FluxSample) = gCgw0
        SimulationData.gConcGW_Array(FluxSample) = gCgw0 / 4 * gErrCoef

        Exit Sub
L0:
        ' On error, the status bar shows the message. No final value is written.
        myErrorStatus.Text = "ERROR in 'CalculSolAdvection': " & Err.Description & ", i = " & i & " j = " & j
        If Debugger.IsAttached Then Stop

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Air-scenario solver with pure phase at nodes gIsol1..gIsol2. Both ends of the range lose
    ''' total concentration by diffusion, converted from air gradients with Kbw/Kh: the top front to
    ''' the node above, the bottom end to the node below. An end whose CtotTemp/Kbw falls below
    ''' solubility is released, gIsol1 moving down and gIsol2 up. When they cross, the range is
    ''' marked empty with gIsol1 = gNx + 1. Pure-phase nodes hold Ca at Kh times solubility.
    ''' </summary>
    Public Sub CalculSolDiffusion(ByVal TimeStep As Long)
        On Error GoTo L0
        Dim i, ii, k As Integer
        Dim j As Long
        Dim ProfileSample, FluxSample As Integer
        Dim LayerBottomNode As Double
        Dim ToteDiffusionMasse, ToteDiffusionMasse2 As Double
        Dim SurfaceV, CwOut As Double

        Dim Ca(SimulationData.gNx) As Double  'Arrays for calculation
        Dim CLx(SimulationData.gNx) As Double
        Dim CtotTemp(SimulationData.gNx) As Double
        Dim DiffFactor1, DiffFactor2, CaIsGreater, CwIsGreater As Double

        For i = 0 To SimulationData.gNx
            Ca(i) = gCa(i, 0) 'Initial concentration in the gaseous phase
            CtotTemp(i) = gCtot(i, 0) 'Initial concentration in pure phase
        Next i

        RetardationFactors()

        VWZ_Evaluation(ContaminantSource.Air)

        ProgressBar.Value = ProgressBar.Minimum

        ' Same surface choice as in Calcul: 0 lets vapour leave through the surface, while gV(0)
        ' keeps it closed.
        If gDiffusionEnabled Then
            SurfaceV = 0
        Else
            SurfaceV = gV(0)
        End If

        For j = 0 To SimulationData.gNt - 1
            'Spalten der Matrix [L:n+1 I:2...n+1]

            'Interrupt by quit button clicked:
            System.Windows.Forms.Application.DoEvents()
            ' Leaving the loop here still writes the final value after it.
            If calculationStop = True Then Exit For

            i = 0
            k = 0

            CLx(0) = SurfaceV * Ca(0) + gW(0) * Ca(0) + gZ(0) * Ca(1)

            If i = gIsol1 Then
                'in this case the Interface Condition have to be considered in the computing formula

                ToteDiffusionMasse = (Ca(0) - SurfaceV / gV(0) * Ca(0)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(0) / gKh * gDa_eff(0) / gRa(0)
                ' At the surface, the top front loses mass only when SurfaceV is 0. With SurfaceV
                ' equal to gV(0), the bracket in the loss term is zero.
                CtotTemp(gIsol1) = CtotTemp(gIsol1) - ToteDiffusionMasse
                ' k holds the layer of gIsol2 only for this block; the For loop below resets it.
                k = WhichLayer(gIsol2)
                ' Loss from the lower end to the node below, in total-concentration units.
                ToteDiffusionMasse2 = (Ca(gIsol2) - Ca(gIsol2 + 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(k) / gKh * gDa_eff(k) / gRa(k)
                CtotTemp(gIsol2) = CtotTemp(gIsol2) - ToteDiffusionMasse2

                If CtotTemp(gIsol1) / gKbw(0) < gCsolubility Then
                    CLx(i) = CtotTemp(gIsol1) * gKh / gKbw(0) 'Ca = CSW
                    gIsol1 = gIsol1 + 1
                    If gIsol1 > gIsol2 Then
                        gIsol1 = SimulationData.gNx + 1
                    End If
                End If
                If CtotTemp(gIsol2) / gKbw(k) < gCsolubility Then
                    CLx(gIsol2) = CtotTemp(gIsol2) * gKh / gKbw(k) 'Ca = CSW
                    gIsol2 = gIsol2 - 1
                    ' When releasing the lower end empties the range, gIsol1 takes the empty
                    ' marker and gIsol2 is moved back by one.
                    If gIsol1 > gIsol2 Then
                        gIsol1 = SimulationData.gNx + 1
                        gIsol2 = gIsol2 + 1
                    End If

                End If

                ' Jumps past the pure-phase nodes, as in CalculSolAdvection.
                i = gIsol2 + 1
            Else
                i = 1
            End If

            For k = 0 To gNumberOfLayer - 1
                LayerBottomNode = gDepth(k) / gDeltaX

                'For these depends the interface condition, because in this case the value isn't taken
                'in account
                Do While LayerBottomNode < i
                    k = k + 1
                    ' After a jump, k advances to the layer holding i. The For counter changes
                    ' with it.
                    LayerBottomNode = gDepth(k) / gDeltaX
                Loop

                Do While i < LayerBottomNode - 1
                    'Is the appearing depth in the actual layer?
                    'In this case, there is not breakthrough condition (normal node)
                    CLx(i) = gV(k) * Ca(i - 1) + gW(k) * Ca(i) + gZ(k) * Ca(i + 1)

                    ' Top front inside a layer. The loss to the node above uses this layer's
                    ' coefficients, while the lower end uses the layer that WhichLayer finds for
                    ' gIsol2.
                    If i = gIsol1 Then
                        'in this case the Interface Condition have to be considered in the computing formula

                        ToteDiffusionMasse = (Ca(gIsol1) - Ca(gIsol1 - 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(k) / gKh * gDa_eff(k) / gRa(k)
                        CtotTemp(gIsol1) = CtotTemp(gIsol1) - ToteDiffusionMasse
                        ii = WhichLayer(gIsol2)

                        ToteDiffusionMasse2 = (Ca(gIsol2) - Ca(gIsol2 + 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(ii) / gKh * gDa_eff(ii) / gRa(ii)
                        CtotTemp(gIsol2) = CtotTemp(gIsol2) - ToteDiffusionMasse2

                        If CtotTemp(gIsol1) / gKbw(k) < gCsolubility Then
                            CLx(i) = CtotTemp(gIsol1) * gKh / gKbw(k) 'Ca = CSW
                            gIsol1 = gIsol1 + 1
                            If gIsol1 > gIsol2 Then
                                gIsol1 = SimulationData.gNx + 1
                            End If
                        End If
                        If CtotTemp(gIsol2) / gKbw(ii) < gCsolubility Then
                            CLx(gIsol2) = CtotTemp(gIsol2) * gKh / gKbw(ii) 'Ca = CSW
                            gIsol2 = gIsol2 - 1
                            If gIsol1 > gIsol2 Then
                                gIsol1 = SimulationData.gNx + 1
                            End If
                        End If

                        i = gIsol2 + 1
                    Else
                        i = i + 1
                    End If

                Loop

                ' The two-node interface update applies at the last node of layer k, reached without
                ' a pure-phase jump, unless it is the pure-phase front or the profile bottom.
                If i <> SimulationData.gNx And i < LayerBottomNode And i <> gIsol1 Then
                    'This is a breakthrough condition!
                    DiffFactor1 = gDa_eff(k) / gRa(k) * gDeltaT / (gDeltaX) ^ 2
                    ' Own-side diffusion factors of the two layers. The cross factors below scale
                    ' one side's diffusion by the air-porosity ratio.
                    DiffFactor2 = gDa_eff(k + 1) / gRa(k + 1) * gDeltaT / (gDeltaX) ^ 2

                    If Ca(i) <= Ca(i + 1) Then
                        CaIsGreater = DiffFactor1
                        CwIsGreater = gDa_eff(k) * gPhi_a(k) / (gRa(k + 1) * gPhi_a(k + 1)) * gDeltaT / (gDeltaX) ^ 2
                    Else
                        CaIsGreater = gDa_eff(k + 1) * gPhi_a(k + 1) / (gRa(k) * gPhi_a(k)) * gDeltaT / (gDeltaX) ^ 2
                        CwIsGreater = DiffFactor2
                    End If

                    CLx(i) = Ca(i) + DiffFactor1 * (Ca(i - 1) - Ca(i)) + CaIsGreater * (Ca(i + 1) - Ca(i))
                    i = i + 1
                    CLx(i) = Ca(i) + DiffFactor2 * (Ca(i + 1) - Ca(i)) + CwIsGreater * (Ca(i - 1) - Ca(i))
                Else
                    ' An ordinary last node of a layer, the front, or the bottom node. Min keeps
                    ' the right neighbour within the profile.
                    CLx(i) = gV(k) * Ca(i - 1) + gW(k) * Ca(i) + gZ(k) * Ca(Min(i + 1, SimulationData.gNx))
                End If

                ' The same front handling, for a front that sits on a layer's last node.
                If i = gIsol1 Then
                    'in this case the Interface Condition have to be considered in the computing formula

                    ToteDiffusionMasse = (Ca(gIsol1) - Ca(gIsol1 - 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(k) / gKh * gDa_eff(k) / gRa(k)
                    CtotTemp(gIsol1) = CtotTemp(gIsol1) - ToteDiffusionMasse
                    ii = WhichLayer(gIsol2)

                    ToteDiffusionMasse2 = (Ca(gIsol2) - Ca(gIsol2 + 1)) * gDeltaT / (gDeltaX) ^ 2 * gKbw(ii) / gKh * gDa_eff(ii) / gRa(ii)
                    CtotTemp(gIsol2) = CtotTemp(gIsol2) - ToteDiffusionMasse2

                    If CtotTemp(gIsol1) / gKbw(k) < gCsolubility Then
                        CLx(i) = CtotTemp(gIsol1) * gKh / gKbw(k) 'Ca = CSW
                        gIsol1 = gIsol1 + 1
                        If gIsol1 > gIsol2 Then
                            gIsol1 = SimulationData.gNx + 1
                        End If
                    End If
                    If CtotTemp(gIsol2) / gKbw(ii) < gCsolubility Then
                        CLx(gIsol2) = CtotTemp(gIsol2) * gKh / gKbw(ii) 'Ca = CSW
                        gIsol2 = gIsol2 - 1
                        If gIsol1 > gIsol2 Then
                            gIsol1 = SimulationData.gNx + 1
                        End If
                    End If

                    i = gIsol2 + 1
                Else
                    i = i + 1
                End If

            Next

            i = SimulationData.gNx
            k = gNumberOfLayer - 1

            'Für i = n +1:
            'Here, no Dirichlet condition, but a diffusion process following Fick's Law

            CLx(i) = gV(k) * Ca(i - 1) + gW(k) * Ca(i) + gZ(k) * Ca(i)
            ' CaDiffusion is applied here unconditionally, while Calcul checks gTransferDiffusion.
            ' GrundwasserParameters sets that flag True for every air scenario.
            CLx(i) = CaDiffusion(CLx(i))

            k = 0

            ' Layer tracking with >, as in Calcul.
            For ii = 0 To SimulationData.gNx

                If ii * gDeltaX > gDepth(k) Then
                    'All this code is devoted for layers change
                    k = k + 1
                End If

                If ii < gIsol1 Then
                    Ca(ii) = CLx(ii)
                    CtotTemp(ii) = CLx(ii) * gKbw(k) / gKh
                ElseIf ii <= gIsol2 Then
                    ' Pure-phase nodes stay at saturated vapour, Kh times solubility. Their
                    ' CtotTemp keeps its depleted value.
                    Ca(ii) = gCsolubility * gKh
                Else
                    Ca(ii) = CLx(ii)
                    CtotTemp(ii) = CLx(ii) * gKbw(k) / gKh
                End If
            Next

            If (j Mod TimeStep = 0) Then  'Keep only the values of certain iterations depending on Timestep
                ' Outputs are water concentrations, so Ca is divided by Kh.
                CwOut = CLx(i) / gKh

                gCgw0 = CwOut * gFcompare / gVolGW    'added on 08/13/07
                SimulationData.gFlux(FluxSample) = CwOut * gFcompare * 1000 * YEARINSECONDS ' mg / year
                SimulationData.gConcGW0(FluxSample) = CwOut
                SimulationData.gConcGWSource(FluxSample) = gCgw0
                SimulationData.gConcGW_Array(FluxSample) = gCgw0 / 4 * gErrCoef

                ProgressBar.Value = FluxSample

                'Do Events:
                Dim TimeEstimated As Double
                Dim TimeInterval As TimeSpan
                Dim TotalSeconds As Double

                'Evaluation of the estimated time

                TotalSeconds = (Now - StartTime).TotalSeconds

                If FluxSample > 0 Then
                    TimeEstimated = (lngNumberOfPoints - FluxSample) * TotalSeconds / FluxSample

                    TimeInterval = New System.TimeSpan(CLng(TimeEstimated) * 10000000)

                    myErrorStatus.Text = String.Format(myRM.GetString("strEstimatedTime") & ": {0}h:{1}m:{2}s", TimeInterval.Hours, TimeInterval.Minutes.ToString("00"), TimeInterval.Seconds.ToString("00"))

                End If

                System.Windows.Forms.Application.DoEvents()

                FluxSample = FluxSample + 1

                k = 0

                For i = 0 To SimulationData.gNx
                    'All this code is devoted for layers change
                    If i * gDeltaX > gDepth(k) Then
                        k = k + 1
                    End If
                    ConcentrationTot(i, ProfileSample + 1, CtotTemp(i), k)
                Next i

                ProfileSample = ProfileSample + 1

            End If

        Next j

        ' The final state after the loop, converted to water concentration, goes to the index
        ' after the last sample.
        CwOut = CLx(SimulationData.gNx) / gKh

        gCgw0 = CwOut * gFcompare / gVolGW
        'Save the last value
        SimulationData.gFlux(FluxSample) = CwOut * gFcompare * 1000 * YEARINSECONDS ' mg / year
        SimulationData.gConcGW0(FluxSample) = CwOut
        SimulationData.gConcGWSource(FluxSample) = gCgw0
        SimulationData.gConcGW_Array(FluxSample) = gCgw0 / 4 * gErrCoef

        Exit Sub
L0:
        myErrorStatus.Text = "ERROR in 'CalculSolDiffusion': " & Err.Description & ", i = " & i & " j = " & j
        If Debugger.IsAttached Then Stop

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Preferential-flow water solver with two domains solved side by side. One is the soil matrix
    ''' with per-layer properties; the other is a macropore soil whose single set of gFlux*
    ''' properties applies at all depths. Recharge is split between them, and each domain gets its
    ''' own surface balance and explicit update. At each sample the two bottom concentrations are
    ''' combined, flux-weighted for outflow and water-content-weighted for concentration. Any
    ''' initial node above solubility stops the run, since pure phase is not handled here.
    ''' </summary>
    Public Sub CalculFlux()
        gInfiltrationRate = gRainfall * gInfiltration / YEARINSECONDS

        ' Example: a recharge of 0.2 per year with gPercentInf 0.3 gives 0.06 to the macropores
        ' and 0.14 to the matrix. The macropore rate must be taken before the matrix rate is
        ' reduced.
        gFluxInfiltrationRate = gPercentInf * gInfiltrationRate
        gInfiltrationRate = gInfiltrationRate * (1 - gPercentInf)

        Dim i, k, ii As Integer
        Dim j, NumberOfPoints, TimeStep As Long
        Dim SampleIndex As Integer
        Dim CwOut, CwOutFlux As Double
        Dim CurrentC(), CurrentCFlux() As Double
        Dim CLx(), CLxFlux() As Double
        Dim InCFR, InCFRFlux, OutCFR, OutCFRFlux As Double

        ' Each domain's recharge must stay below the saturated conductivity of its soil, or the run
        ' stops as Calcul's does.
        gSolubiliteDepassee = False
        ' Every matrix layer and the macropore soil must pass the conductivity check.
        ' WaterTransport also fails on equality.
        For k = 0 To gNumberOfLayer - 1
            If Not WaterTransport(gInfiltrationRate, gKs(k)) Then gSolubiliteDepassee = True
        Next

        If Not WaterTransport(gFluxInfiltrationRate, gFluxKs) Then gSolubiliteDepassee = True

        If gSolubiliteDepassee = True Then
            myErrorStatus.Text = myRM.GetString("strErrorInfiltration")
            GoTo L2
        End If

        If gC_Rainfall >= gCsolubility Then
            myErrorStatus.Text = myRM.GetString("strErrorSolubilityRainfall")
            gSolubiliteDepassee = True
            GoTo L2
        End If

        DistributionCoefficients(gNumberOfLayer, gKd, gKh, gPhi_w, gPhi_a, gRho, gfoc, gKoc)

        ' For a Double, Nothing compares as 0, so a zero macropore Kd is replaced by foc·Koc.
        If gFluxKd = Nothing Then
            gFluxKd = gFluxfoc * gKoc
        Else
            gFluxKd = gFluxKd
        End If

        ' Same Kbw formula as DistributionCoefficients, using the macropore soil's density and
        ' water and air contents.
        gFluxKbw = gFluxKd + gFluxPhi_w / gFluxRho + gKh * gFluxPhi_a / gFluxRho
        DispersionDiffusionCoef(gMW, gn)

        ' DispersionDiffusionCoef has just set gDw, which this line needs. It uses the same
        ' φw^(10/3)/n² scaling as for the layers.
        gFluxDw_eff = Cm2toM2 * gDw * gFluxPhi_w ^ (10 / 3) / gFluxn ^ 2

        ' Matrix dispersion uses the already reduced matrix recharge.
        HydrodynamicDispersivity(gTimeInSeconds, MeanRw(gNumberOfLayer), gPhi_w, gInfiltrationRate, gDepth(gNumberOfLayer - 1), gDw_eff)
        gFluxRw = gFluxKbw * gFluxRho / gFluxPhi_w

        '''''' Verify gDx/gRw < t/gPhi_w ! -----------------------------------------------------

        Dim TempDepth As Double  'Depth assumed to be roughly identical for the soil-air calculation
        ' Macropore travel depth q·t/(Rw·φw), clamped between 1 and the profile depth, mirroring
        ' HydrodynamicDispersivity. Example: a depth of 0.4 becomes 1, where the log term vanishes
        ' and only the first constant remains in the exponent.
        TempDepth = gFluxInfiltrationRate * gTimeInSeconds / (gFluxRw * gFluxPhi_w)

        TempDepth = IIf(TempDepth > gDepth(gNumberOfLayer - 1), gDepth(gNumberOfLayer - 1), TempDepth)

        If TempDepth < 1 Then
            TempDepth = 1
        End If

        Dim DispersivityTimesRate, Dispersivity As Double

        If TempDepth <= 2 Then
            Dispersivity = Exp(-4.933 + 3.811 * Log(TempDepth))
        Else
            Dispersivity = Exp(-2.727 + 0.584 * Log(TempDepth))
        End If

        DispersivityTimesRate = Dispersivity * gFluxInfiltrationRate

        ' Macropore dispersion: effective diffusion plus dispersivity times the macropore pore
        ' velocity.
        gFluxDx = gFluxDw_eff + DispersivityTimesRate / gFluxPhi_w

        ' Needs the split rates, so it must come after them. It sets gFMicro, gFMacro and gVolGW
        ' but leaves gFcompare alone.
        GrundwasserParametersFlux()

        gDeltaX = Dx(gDepth(gNumberOfLayer - 1))

        ' Dt looks only at the matrix layers; the lines below then tighten the step for the
        ' macropore domain.
        gDeltaT = Dt(gTimeInSeconds, gDeltaX, 0)

        Dim dblTempDt, dblTempDt2 As Double

        ' Macropore limits are the diffusive Δx²/(2D) and the time to cross one cell, Δx·Rw·φw/q.
        ' The step is kept when below half the smaller limit; otherwise it becomes that half, and
        ' gNt is recomputed with the same 1000-step floor as in Dt.
        dblTempDt = gDeltaX ^ 2 / (2 * gFluxDx) 'between the soil-water and soil-air transfer
        dblTempDt2 = gDeltaX * gFluxRw * gFluxPhi_w / gFluxInfiltrationRate

        dblTempDt = IIf(dblTempDt < dblTempDt2, dblTempDt, dblTempDt2)

        If gDeltaT < dblTempDt / 2 Then
            gDeltaT = gDeltaT
        Else

            gDeltaT = dblTempDt / 2

            SimulationData.gNt = CInt(gTimeInSeconds / gDeltaT)

            If SimulationData.gNt < 1000 Or SimulationData.gNt = 0 Then
                gDeltaT = gTimeInSeconds / 1000
                SimulationData.gNt = CInt(gTimeInSeconds / gDeltaT)

            End If

        End If

        '---------------------------------------------------------------------------------------------

        If SimulationData.gNt < 1000 Then
            TimeStep = 1
            NumberOfPoints = SimulationData.gNt
        Else
            ' CInt rounds halves to even, unlike Int in Calcul. Example: gNt 2500 gives TimeStep 2
            ' and 1250 points; gNt 3500 gives 4 and 875.
            TimeStep = CInt(SimulationData.gNt / 1000)
            NumberOfPoints = CInt(SimulationData.gNt / TimeStep)
        End If

        SimulationData.gNumberOfPoints = NumberOfPoints
        SimulationData.gDT = gDeltaT
        SimulationData.gDX = gDeltaX
        SimulationData.gTimeStep = TimeStep

        ProgressBar.Maximum = NumberOfPoints

        RetardationFactors()

        ' Matrix weights. They need the final gDeltaT, so this call must follow the step
        ' adjustment.
        VWZ_Evaluation(ContaminantSource.Water)  'Calculation for the soil-water transfer

        gFluxRw = gFluxKbw * gFluxRho / gFluxPhi_w

        Dim TempW As Double
        TempW = gFluxDx / gFluxRw * (gDeltaT / (gDeltaX ^ 2))

        ' Same form as the water branch of VWZ_Evaluation. V and Z share the diffusion part TempW
        ' and differ in the sign of the advection part; W is 1 − gFluxK·Δt − 2·TempW.
        gFluxV = TempW + gFluxInfiltrationRate / (2 * gFluxPhi_w * gFluxRw) * (gDeltaT / gDeltaX)
        gFluxW = 1 - gFluxK * gDeltaT - 2 * TempW
        gFluxZ = TempW - gFluxInfiltrationRate / (2 * gFluxPhi_w * gFluxRw) * (gDeltaT / gDeltaX)

        'Concentrations are computed at each iteration in gC(i, SampleIndex), SampleIndex=0, ..., gNt
        ConcentrationDim(SimulationData.gNx, NumberOfPoints + 1)

        ReDim mCwMicroInit(SimulationData.gNx)
        ReDim mCwMacroInit(SimulationData.gNx)

        ' Fills column 0 with the mixed profiles, and mCwMicroInit and mCwMacroInit with each
        ' domain's start values.
        ConcentrationInitialeFlux()

        gSolubiliteDepassee = False 'Reset the status

        ' Any node over solubility in either domain stops the run with a message.
        For i = 0 To SimulationData.gNx

            If mCwMicroInit(i) > gCsolubility Then

                gSolubiliteDepassee = True

            End If

            If mCwMacroInit(i) > gCsolubility Then

                gSolubiliteDepassee = True

            End If

        Next

        If gSolubiliteDepassee = True Then

            myErrorStatus.Text = myRM.GetString("strErrorSolubility")

        Else
            ReDim CurrentC(SimulationData.gNx)
            ReDim CurrentCFlux(SimulationData.gNx)
            ReDim CLx(SimulationData.gNx)
            ReDim CLxFlux(SimulationData.gNx)

            For i = 0 To SimulationData.gNx

                CurrentC(i) = mCwMicroInit(i)
                CurrentCFlux(i) = mCwMacroInit(i)

            Next

            ProgressBar.Value = ProgressBar.Minimum

            Dim IntFactor1, FluxFactor1 As Double
            For j = 0 To SimulationData.gNt - 1
                System.Windows.Forms.Application.DoEvents()

                If calculationStop = True Then
                    GoTo L0
                End If

                i = 0
                k = 0

                ' Surface balance for each domain, as in Calcul, each with its own recharge,
                ' density and Kbw.
                InCFR = gInfiltrationRate * gDeltaT * gC_Rainfall
                InCFRFlux = gFluxInfiltrationRate * gDeltaT * gC_Rainfall

                OutCFR = gInfiltrationRate * gDeltaT * CurrentC(0)
                OutCFRFlux = gFluxInfiltrationRate * gDeltaT * CurrentCFlux(0)

                IntFactor1 = gDx(0) / gRw(0) * gDeltaT / (gDeltaX) ^ 2 * (CurrentC(0) - CurrentC(1))
                FluxFactor1 = gFluxDx / gFluxRw * gDeltaT / (gDeltaX) ^ 2 * (CurrentCFlux(0) - CurrentCFlux(1))

                CLx(0) = CurrentC(0) + (InCFR - OutCFR) / (gDeltaX * gRho(0) * gKbw(0)) - IntFactor1
                CLxFlux(0) = CurrentCFlux(0) + (InCFRFlux - OutCFRFlux) / (gDeltaX * gFluxRho * gFluxKbw) - FluxFactor1

                i = 1

                'The number of layers is generally small (0-6)

                For k = 0 To gNumberOfLayer - 1
                    Dim LayerBottomNode As Double
                    LayerBottomNode = gDepth(k) / gDeltaX
                    ' The macropore domain uses the same weights at every depth; layer boundaries
                    ' matter only to the matrix.
                    Do While i < LayerBottomNode - 1

                        CLx(i) = gV(k) * CurrentC(i - 1) + gW(k) * CurrentC(i) + gZ(k) * CurrentC(i + 1)
                        CLxFlux(i) = gFluxV * CurrentCFlux(i - 1) + gFluxW * CurrentCFlux(i) + gFluxZ * CurrentCFlux(i + 1)

                        i = i + 1
                    Loop

                    ' The layer's last node takes the ordinary stencil in both domains.
                    If i <> SimulationData.gNx Then
                        CLx(i) = gV(k) * CurrentC(i - 1) + gW(k) * CurrentC(i) + gZ(k) * CurrentC(i + 1)
                        CLxFlux(i) = gFluxV * CurrentCFlux(i - 1) + gFluxW * CurrentCFlux(i) + gFluxZ * CurrentCFlux(i + 1)

                    End If
                    i = i + 1
                Next

                i = SimulationData.gNx
                k = gNumberOfLayer - 1

                ' Zero-gradient bottom for both domains. No groundwater transfer depletion is
                ' applied in this mode.
                CLx(i) = gV(k) * CurrentC(i - 1) + gW(k) * CurrentC(i) + gZ(k) * CurrentC(i)
                CLxFlux(i) = gFluxV * CurrentCFlux(i - 1) + gFluxW * CurrentCFlux(i) + gFluxZ * CurrentCFlux(i)

                'Hier werden CurrentC und CurrentCFlux gleich CLx und CLxFlux gesetzt
                '(weil CurrentC(i), i=0, ..., gnX gebraucht wird)
                For ii = 0 To SimulationData.gNx
                    CurrentC(ii) = CLx(ii)
                    CurrentCFlux(ii) = CLxFlux(ii)
                Next ii

                'Hier werden die Werte gespeichert
                If (j Mod TimeStep = 0) Then  'Keep only the values of certain iterations depending on Timestep

                    CwOut = CLx(i)
                    CwOutFlux = CLxFlux(i)

                    ' The outflow mass rate sums each domain's concentration times its water flow.
                    gCgw0 = (CwOut * gFMicro + CwOutFlux * gFMacro) / gVolGW    'added on 08/13/07
                    SimulationData.gFlux(SampleIndex) = ((CwOut * gFMicro + CwOutFlux * gFMacro) * 1000 * YEARINSECONDS) ' mg / year

                    ' Water-content-weighted mean of the two domains. Example: gPercentSoil 0.1,
                    ' φw 0.3 and 0.2, CwOut 10 and CwOutFlux 40 give (2.7 + 0.8)/(0.27 + 0.02) ≈
                    ' 12.07.
                    SimulationData.gConcGW0(SampleIndex) = ((1 - gPercentSoil) * gPhi_w(gNumberOfLayer - 1) * CwOut + gPercentSoil * gFluxPhi_w * CwOutFlux) / ((1 - gPercentSoil) * gPhi_w(gNumberOfLayer - 1) + gPercentSoil * gFluxPhi_w)

                    SimulationData.gConcGWSource(SampleIndex) = gCgw0
                    SimulationData.gConcGW_Array(SampleIndex) = gCgw0 / 4 * gErrCoef

                    ProgressBar.Value = SampleIndex

                    'Do Events:
                    Dim TimeEstimated As Double
                    Dim TimeInterval As TimeSpan
                    Dim TotalSeconds As Double

                    'Evaluation of the estimated time
                    TotalSeconds = (Now - StartTime).TotalSeconds

                    If SampleIndex > 0 Then
                        TimeEstimated = (NumberOfPoints - SampleIndex) * TotalSeconds / SampleIndex

                        TimeInterval = New System.TimeSpan(CLng(TimeEstimated) * 10000000)

                        myErrorStatus.Text = String.Format(myRM.GetString("strEstimatedTime") & ": {0}h:{1}m:{2}s", TimeInterval.Hours, TimeInterval.Minutes.ToString("00"), TimeInterval.Seconds.ToString("00"))

                    End If

                    System.Windows.Forms.Application.DoEvents()

                    k = 0

                    'Konzentrationsprofile im Boden: Csoil(i), Cair(i), and Cwater(i)
                    For i = 0 To SimulationData.gNx

                        If i * gDeltaX > gDepth(k) Then
                            k = k + 1
                        End If

                        ' Both domains are stored mixed into one set of profiles.
                        ConcentrationFlux(i, SampleIndex + 1, CLx(i), CLxFlux(i), k)

                    Next i

                    SampleIndex = SampleIndex + 1

                End If

            Next j

            CwOut = CLx(SimulationData.gNx)
            CwOutFlux = CLxFlux(SimulationData.gNx)

            gCgw0 = (CwOut * gFMicro + CwOutFlux * gFMacro) / gVolGW
            'Save the last value
            SimulationData.gFlux(SampleIndex) = (CwOut * gFMicro + CwOutFlux * gFMacro) * 1000 * YEARINSECONDS ' mg / year
            SimulationData.gConcGW0(SampleIndex) = ((1 - gPercentSoil) * gPhi_w(gNumberOfLayer - 1) * CwOut + gPercentSoil * gFluxPhi_w * CwOutFlux) / ((1 - gPercentSoil) * gPhi_w(gNumberOfLayer - 1) + gPercentSoil * gFluxPhi_w)

            SimulationData.gConcGWSource(SampleIndex) = gCgw0
            SimulationData.gConcGW_Array(SampleIndex) = gCgw0 / 4 * gErrCoef

            SimulationData.gTimeStep = TimeStep

            Exit Sub

        End If
' Reached after a failed check or a solubility stop. Calcul sees gSolubiliteDepassee and ends at
' its L2.
L2:

        System.Windows.Forms.Cursor.Current = Cursors.Default

' A stop request jumps here, skipping the cursor reset. Calcul then continues at its L0.
L0:

    End Sub

    ''' <summary>
    ''' Builds the initial mixed profile for CalculFlux. Slabs are read in order, k moving to the
    ''' next one when a node reaches the current slab's bottom; nodes above or between slabs get
    ''' zero. Example with Δx 0.05 and one slab from 0.5 to 1.0 m: nodes 0–9 are zero and 10–19
    ''' filled. At node 20 the last slab ends and the loop stops, leaving deeper nodes at their
    ''' dimensioned zeros.
    ''' </summary>
    Public Sub ConcentrationInitialeFlux()
        On Error GoTo L0
        Dim dblDepth As Double
        Dim i, k As Integer

        k = 0

        For i = 0 To SimulationData.gNx
            dblDepth = i * gDeltaX
            If dblDepth >= gTo(k) Then
                k = k + 1
                If k = gNumberOfConcentrations Then Exit For
            End If
            If dblDepth < gFrom(k) Then
                gCtot(i, 0) = 0.0
                gCs(i, 0) = 0.0
                gCw(i, 0) = 0.0
                gCa(i, 0) = 0.0
            ElseIf dblDepth < gTo(k) Then
                ConcentrationSelectFlux(i, 0, gConcentrationProfile(k), gConcentrationType(k), dblDepth)
            End If
        Next i

L0:
    End Sub

    ''' <summary>
    ''' Converts one slab value for both domains. The same value applies to the matrix and the
    ''' macropores, each converted with its own Kbw, Kd and Kh. The stored profile is a mixture
    ''' weighted by (1 − gPercentSoil) and gPercentSoil: density for total and sorbed, water content
    ''' for water, air content for air.
    ''' </summary>
    Public Sub ConcentrationSelectFlux(ByVal intX As Integer, ByVal intT As Integer, ByVal dblConcentration As Double, ByVal intConcentrationType As Integer, ByVal dblDepth As Double)
        On Error GoTo L0
        'this routine completes also the boundary conditions

        Dim i As Integer
        Dim CwMicro, CtotMicro, CsMicro, CaMicro, CwMacro, CtotMacro, CsMacro, CaMacro As Double

        ' i ends at the first layer whose bottom lies below the given depth.
        For i = 0 To gNumberOfLayer - 1
            If dblDepth < gDepth(i) Then Exit For
        Next i

        Select Case intConcentrationType
            Case ContaminantTypes.Total
                CtotMicro = dblConcentration
                CtotMacro = dblConcentration
                CwMicro = CtotMicro / gKbw(i)
                CwMacro = CtotMacro / gFluxKbw 'added
                CaMicro = gKh * CwMicro
                CaMacro = gKh * CwMacro 'added
                CsMicro = gKd(i) * CwMicro
                CsMacro = gFluxKd * CwMacro 'added

                ' Example: equal densities of 1.5 with gPercentSoil 0.1 give weights 0.9 and 0.1,
                ' so the result is 0.9·CtotMicro + 0.1·CtotMacro.
                gCtot(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CtotMicro) + gPercentSoil * gFluxRho * CtotMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCw(intX, intT) = ((1 - gPercentSoil) * gPhi_w(i) * CwMicro + gPercentSoil * gFluxPhi_w * CwMacro) / ((1 - gPercentSoil) * gPhi_w(i) + gPercentSoil * gFluxPhi_w)
                gCs(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CsMicro) + gPercentSoil * gFluxRho * CsMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCa(intX, intT) = ((1 - gPercentSoil) * gPhi_a(i) * CaMicro + gPercentSoil * gFluxPhi_a * CaMacro) / ((1 - gPercentSoil) * gPhi_a(i) + gPercentSoil * gFluxPhi_a)

            Case ContaminantTypes.Sorbed
                CsMicro = dblConcentration
                CsMacro = dblConcentration
                CwMicro = CsMicro / gKd(i)
                CwMacro = CsMacro / gFluxKd
                CtotMicro = gKbw(i) * CwMicro
                CtotMacro = gFluxKbw * CwMacro
                CaMicro = gKh * CwMicro
                CaMacro = gKh * CwMacro

                gCtot(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CtotMicro) + gPercentSoil * gFluxRho * CtotMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCw(intX, intT) = ((1 - gPercentSoil) * gPhi_w(i) * CwMicro + gPercentSoil * gFluxPhi_w * CwMacro) / ((1 - gPercentSoil) * gPhi_w(i) + gPercentSoil * gFluxPhi_w)
                gCs(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CsMicro) + gPercentSoil * gFluxRho * CsMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCa(intX, intT) = ((1 - gPercentSoil) * gPhi_a(i) * CaMicro + gPercentSoil * gFluxPhi_a * CaMacro) / ((1 - gPercentSoil) * gPhi_a(i) + gPercentSoil * gFluxPhi_a)

            Case ContaminantTypes.Water
                CwMicro = dblConcentration
                CwMacro = dblConcentration
                CtotMicro = gKbw(i) * CwMicro
                CtotMacro = gFluxKbw * CwMacro
                CsMicro = gKd(i) * CwMicro
                CsMacro = gFluxKd * CwMacro
                CaMicro = gKh * CwMicro
                CaMacro = gKh * CwMacro

                gCtot(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CtotMicro) + gPercentSoil * gFluxRho * CtotMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCw(intX, intT) = ((1 - gPercentSoil) * gPhi_w(i) * CwMicro + gPercentSoil * gFluxPhi_w * CwMacro) / ((1 - gPercentSoil) * gPhi_w(i) + gPercentSoil * gFluxPhi_w)
                gCs(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CsMicro) + gPercentSoil * gFluxRho * CsMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCa(intX, intT) = ((1 - gPercentSoil) * gPhi_a(i) * CaMicro + gPercentSoil * gFluxPhi_a * CaMacro) / ((1 - gPercentSoil) * gPhi_a(i) + gPercentSoil * gFluxPhi_a)

            Case ContaminantTypes.Air
                CaMicro = dblConcentration
                CaMacro = dblConcentration
                CwMicro = CaMicro / gKh
                CwMacro = CaMacro / gKh
                CtotMicro = gKbw(i) * CwMicro
                CtotMacro = gFluxKbw * CwMacro
                CsMicro = gKd(i) * CwMicro
                CsMacro = gFluxKd * CwMacro

                gCtot(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CtotMicro) + gPercentSoil * gFluxRho * CtotMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCw(intX, intT) = ((1 - gPercentSoil) * gPhi_w(i) * CwMicro + gPercentSoil * gFluxPhi_w * CwMacro) / ((1 - gPercentSoil) * gPhi_w(i) + gPercentSoil * gFluxPhi_w)
                gCs(intX, intT) = ((1 - gPercentSoil) * gRho(i) * (CsMicro) + gPercentSoil * gFluxRho * CsMacro) / ((1 - gPercentSoil) * gRho(i) + gPercentSoil * gFluxRho)
                gCa(intX, intT) = ((1 - gPercentSoil) * gPhi_a(i) * CaMicro + gPercentSoil * gFluxPhi_a * CaMacro) / ((1 - gPercentSoil) * gPhi_a(i) + gPercentSoil * gFluxPhi_a)
        End Select

        ' Start values for each domain's dissolved concentration in CalculFlux.
        mCwMicroInit(intX) = CwMicro    'Concentration in micropores in the unsaturated zone
        mCwMacroInit(intX) = CwMacro    'Concentration in macropores in the unsaturated zone

L0:
    End Sub


    ''' <summary>
    ''' Groundwater quantities for CalculFlux, computed as in GrundwasserParameters: pore velocity,
    ''' diffusion depth, mixing thickness, retardation, dispersivity and gErrCoef. It adds the two
    ''' domain water flows and leaves gFcompare and gTransferDiffusion untouched.
    ''' </summary>
    Sub GrundwasserParametersFlux()
        On Error GoTo L0
        gVgw = gGWi * gGWKs / gGWn  'Interstitial mean velocity

        'Compute retardation factor
        If gGWKd = Nothing Then
            ' Nothing compares as 0 for a Double, so a zero aquifer Kd is derived as foc·Koc.
            gGWKd = gGWfoc * gKoc
        End If

        'Evaluating the characteristic scale for diffusion
        gZs = Sqrt(gDw * Cm2toM2 * gGWn * 4 / PI * Sqrt(gGWA) / gVgw)  'Erreur corrige' (09/29/05)

        'Determining the thickness of the mixing zone
        If gMixZone = -1 Then
            ' gZs above is sqrt(Dw·n·(4/π)·L/v), with L the square root of the source area. A
            ' mixing thickness of −1 takes this depth.
            gMixZone = gZs
        End If

        'Assign a standard value to gMixZone:
        If gMixZone < gRainfall * gInfiltration / YEARINSECONDS / (gGWi * gGWKs) * Sqrt(gGWA) Then
            ' Floor on the mixing thickness: recharge·L/(gradient·Ks). Example: recharge 1e-8,
            ' gradient 0.01, Ks 1e-4 and area 100 give 1e-8/1e-6·10 = 0.1. The floor uses the
            ' total recharge, not the split rates.
            gMixZone = gRainfall * gInfiltration / YEARINSECONDS / (gGWi * gGWKs) * Sqrt(gGWA)
        End If

        'Evaluation of retardation factor
        gRgw = 1 + gGWKd / gGWn * gGWRho

        'Pollutant velocity in groundwater
        gVpol = gVgw / gRgw 'Datetime: 09/16/05

        'Evaluate dispersivity in groundwater
        GWDispersivity(gXobs)

        'Evaluate and execute Transfer (Diffusion) function in groundwater
        TransferConstants(gXobs, gYobs, gZobs)

        ' Split flows over the source area, weighted by the macropore soil share.
        gFMicro = gInfiltrationRate * gGWA * (1 - gPercentSoil)
        gFMacro = gFluxInfiltrationRate * gGWA * gPercentSoil

        ' Groundwater flow through a cross-section of the mixing thickness and the footprint
        ' width.
        gVolGW = gVgw * gGWn * gMixZone * Sqrt(gGWA)

L0:
    End Sub


    ''' <summary>
    ''' Turns one node's matrix and macropore water concentrations into phase concentrations with
    ''' each domain's coefficients. It stores their mixture with the same weights as
    ''' ConcentrationSelectFlux.
    ''' </summary>
    Sub ConcentrationFlux(ByVal intX As Integer, ByVal intT As Integer, ByVal CwMicro As Double, ByVal CwMacro As Double, ByVal intLayerIndex As Integer)
        On Error GoTo L0
        'this routine completes also the boundary conditions

        Dim CtotMicro As Double = gKbw(intLayerIndex) * CwMicro
        Dim CsMicro As Double = gKd(intLayerIndex) * CwMicro
        Dim CaMicro As Double = gKh * CwMicro

        Dim CtotMacro As Double = gFluxKbw * CwMacro
        Dim CsMacro As Double = gFluxKd * CwMacro
        Dim CaMacro As Double = gKh * CwMacro

        gCw(intX, intT) = ((1 - gPercentSoil) * gPhi_w(intLayerIndex) * CwMicro + gPercentSoil * gFluxPhi_w * CwMacro) / ((1 - gPercentSoil) * gPhi_w(intLayerIndex) + gPercentSoil * gFluxPhi_w)
        gCtot(intX, intT) = ((1 - gPercentSoil) * gRho(intLayerIndex) * (CtotMicro) + gPercentSoil * gFluxRho * CtotMacro) / ((1 - gPercentSoil) * gRho(intLayerIndex) + gPercentSoil * gFluxRho)
        gCa(intX, intT) = ((1 - gPercentSoil) * gPhi_a(intLayerIndex) * CaMicro + gPercentSoil * gFluxPhi_a * CaMacro) / ((1 - gPercentSoil) * gPhi_a(intLayerIndex) + gPercentSoil * gFluxPhi_a)
        gCs(intX, intT) = ((1 - gPercentSoil) * gRho(intLayerIndex) * (CsMicro) + gPercentSoil * gFluxRho * CsMacro) / ((1 - gPercentSoil) * gRho(intLayerIndex) + gPercentSoil * gFluxRho)
L0:

    End Sub

    ''' <summary>
    ''' Copies contamination slabs, source area and rainfall concentration, then reads the
    ''' pollutant's data. Slab arrays are indexed from 0 and sized by NumberOfContaminations.
    ''' </summary>
    Sub ContaminationParameters(ByVal myModel As TransSimModel)
        Dim i As Integer

        With myModel
            gPollutantType = .ContaminantIndex

            gNumberOfConcentrations = .NumberOfContaminations

            ReDim gFrom(gNumberOfConcentrations - 1)
            ReDim gTo(gNumberOfConcentrations - 1)
            ReDim gConcentrationProfile(gNumberOfConcentrations - 1)
            ReDim gConcentrationType(gNumberOfConcentrations - 1)

            For i = 0 To gNumberOfConcentrations - 1
                gConcentrationProfile(i) = .ContaminationConcentration(i)
                gConcentrationType(i) = .ContaminationType(i)
                gFrom(i) = .ContaminationFrom(i)
                gTo(i) = .ContaminationTo(i)
            Next

            gGWA = .ContaminationArea
            gC_Rainfall = .ContaminationPrecipitation

        End With

        ' Needs Pollutants, which Simulate stores before calling.
        ReadPollutantData(gPollutantType)


    End Sub

    ''' <summary>
    ''' Copies layer depths and properties. DimSoilParameters must size the soil arrays before
    ''' ReadLayerData writes into them. Soil-table values are read per layer; foc, Kd and the
    ''' degradation constant come from the model.
    ''' </summary>
    Sub DescriptionParameters(ByVal myModel As TransSimModel)
        Dim i As Integer

        With myModel
            gNumberOfLayer = myModel.NumberOfLayers

            ReDim gDepth(gNumberOfLayer - 1)
            ReDim gLayerType(gNumberOfLayer - 1)
            ReDim gfoc(gNumberOfLayer - 1)
            ReDim gKd(gNumberOfLayer - 1)
            ReDim gK(gNumberOfLayer - 1)

            DimSoilParameters(gNumberOfLayer)

            For i = 0 To gNumberOfLayer - 1
                gDepth(i) = .LayerDepth(i)
                gLayerType(i) = .LayerSoilType(i)

                ' The scenario type decides whether field capacity or the H value becomes the
                ' water content.
                ReadLayerData(i, .LayerSoilType(i), .ScenarioType)

                gfoc(i) = .LayerFoc(i)
                gKd(i) = .LayerKd(i)
                gK(i) = .LayerK(i)
            Next

            ' Aquifer conductivity, porosity and density come from the soil table entry
            ' GroundwaterIndex.
            ReadGroundWaterData(.GroundwaterIndex)

            gGWi = .GroundwaterI
            gGWfoc = .GroundwaterFoc
            gGWKd = .GroundwaterKd
            ' A value of −1 means use the diffusion depth; GrundwasserParameters resolves it.
            gMixZone = .GroundwaterMixZone
            gGWk = .GroundwaterWk

        End With

    End Sub

    ''' <summary>
    ''' Example: a precipitation of 800 becomes 0.8, which Calcul multiplies by gInfiltration.
    ''' </summary>
    Sub RainfallParameters(ByVal myModel As TransSimModel)

        With myModel
            gRainfall = .Precipitation / 1000
            gInfiltration = .Infiltration

        End With
    End Sub


    ''' <summary>
    ''' Reads observation point, duration, scenario type and precision. Preferential-flow settings,
    ''' including the macropore soil, are read only in the water scenario, and upward diffusion is
    ''' always off there.
    ''' </summary>
    Sub ScenarioParameters(ByVal myModel As TransSimModel)
        With myModel
            gXobs = .ScenarioXobs
            gYobs = .ScenarioYobs
            gZobs = .ScenarioZobs
            gTimeInYears = .ScenarioTime
            ' The scenario time in seconds sets both the step count and the travel depth for
            ' dispersion.
            gTimeInSeconds = gTimeInYears * YEARINSECONDS
            gCalculType = .ScenarioType

            If gCalculType = 0 Then ' Calcul made in the water column
                gDiffusionEnabled = False
                If .ScenarioPreferentialFlux Then  'In this case the flux selection is considered
                    gFluxPreferentiel = True

                    gPercentInf = .ScenarioPFInfiltration
                    gPercentSoil = .ScenarioPFSoil

                    ReadLayerFluxData(.ScenarioPFLayerType)

                    gFluxfoc = .ScenarioPFFluxFoc
                    gFluxKd = .ScenarioPFFluxKd

                Else
                    gFluxPreferentiel = False
                End If
            Else  'Calcul made in the air column

                If .DiffusionUpwards = True Then
                    gDiffusionEnabled = True
                Else
                    gDiffusionEnabled = False
                End If

            End If

            gPrecision = .ScenarioPrecision

        End With
    End Sub

    'Read general soil information (Layer description table) for soil-air transfer
    Sub ReadLayerData(ByVal i As Integer, ByVal mySoilType As Integer, ByVal intCalculType As Integer)
        ' Reads one layer's soil properties by soil type ID. Each missing column calls
        ' SoilPropertiesEvaluation, which rewrites all of So, Sf, FK, H and eta from Ks and n. A
        ' missing column found later therefore overwrites values read from earlier columns.
        ' Afterwards it derives water and air contents, gamma and the unsaturated conductivity.
        On Error GoTo L0
        With SoilTypes.FindByID(mySoilType)

            If IsDBNull(.PERMEABILI) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gKs(i) = .PERMEABILI
            End If

            If IsDBNull(.POROSITY) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gn(i) = .POROSITY
            End If

            If IsDBNull(.DENSITY) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gRho(i) = .DENSITY
            End If

            If IsDBNull(.SO) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gSo(i) = .SO
            End If

            If IsDBNull(.SF) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gSf(i) = .SF
            End If

            If IsDBNull(.FK) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gFK(i) = .FK
            End If

            If IsDBNull(.H) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gHsoil(i) = .H
            End If

            If IsDBNull(.VAN_GENUCH) Then
                SoilPropertiesEvaluation(gKs, gn, i)
            Else
                gEta(i) = .VAN_GENUCH
            End If


        End With

        ' The water scenario uses field capacity as water content; the air scenario uses H.
        If intCalculType = 0 Then
            gPhi_w(i) = gFK(i)
        Else
            gPhi_w(i) = gHsoil(i)
        End If

        gPhi_a(i) = gn(i) - gPhi_w(i)
        ' Example: eta = 2 gives 0.5^2 = 0.25, so gamma = 3 + 2/(1·0.75) ≈ 5.67.
        gGamma(i) = 3 + 2 / ((gEta(i) - 1) * (1 - 0.5 ^ (gEta(i) / (gEta(i) - 1))))

        ' Unsaturated conductivity: Ks times the effective saturation (Sf − So)/(1 − So) raised to
        ' gamma.
        gKu(i) = gKs(i) * ((gSf(i) - gSo(i)) / (1 - gSo(i))) ^ gGamma(i)

L0:
    End Sub


    'Read general soil information (Layer description table) for soil-air transfer

    Sub ReadLayerFluxData(ByVal mySoilType As Integer)
        ' Same lookup for the macropore soil, writing the gFlux fields. The water content is
        ' always field capacity, since this runs only in the water scenario.
        On Error GoTo L0
        With SoilTypes.FindByID(mySoilType)

            If IsDBNull(.PERMEABILI) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxKs = .PERMEABILI
            End If

            If IsDBNull(.POROSITY) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxn = .POROSITY
            End If

            If IsDBNull(.DENSITY) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxRho = .DENSITY
            End If

            If IsDBNull(.SO) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxSo = .SO
            End If

            If IsDBNull(.SF) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxSf = .SF
            End If

            If IsDBNull(.FK) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxFK = .FK
            End If

            If IsDBNull(.H) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxHsoil = .H
            End If

            If IsDBNull(.VAN_GENUCH) Then
                SoilPropertiesEvaluationFlux(gFluxKs, gFluxn)
            Else
                gFluxEta = .VAN_GENUCH
            End If
        End With

        gFluxPhi_w = gFluxFK
        gFluxPhi_a = gFluxn - gFluxPhi_w

L0:
    End Sub

    'Read ground water information (table)
    Sub ReadGroundWaterData(ByVal mySoilType As Integer)
        ' Aquifer Ks, porosity and density from the soil table entry with the given ID.
        On Error GoTo L0
        With SoilTypes.FindByID(mySoilType)


            gGWKs = .PERMEABILI
            gGWn = .POROSITY
            gGWRho = .DENSITY

        End With

L0:
    End Sub

    'Read pollutant information (table)
    Sub ReadPollutantData(ByVal myPollutant As Integer)
        ' Reads solubility, Koc, Kh and molar mass for the pollutant ID.
        On Error GoTo L0

        With Pollutants.FindByID(myPollutant)
            gCsolubility = .Solubility 'solubility limit of pollutants
            gKoc = .Koc 'Pollutant-specific constant
            gKh = .Kh
            gMW = .MasseMoleculaire 'Molecular mass of pollutant
        End With

L0:
    End Sub

    'Weitere Funktionen und Unterprozeduren

    'Eine einfache Funktion, die die Fakultät n! berechnet
    Function Fact(ByVal n As Long) As Double

        ' Factorial returned as a Double. For n below 0 it only posts a message and returns 0.
        ' Example: Fact(5) multiplies 5·4·3·2 = 120.
        If n < 0 Then
            myErrorStatus.Text = "ERROR in 'Fact': argument < 0"
        Else

            If n = 0 Or n = 1 Then
                Fact = 1
            Else
                Dim k As Long
                Fact = 1
                For k = n To 2 Step -1
                    Fact = k * Fact
                Next k
            End If
        End If
    End Function

    'In my version of MathLib.dll, Erf(x) is defined not correctly only for |x| < 1
    'Therefore, Function Erf0_1 is in VBA program (in addition to DLL Erf(x))
    '"Erf(x)" is only defined for |x| > 1, with Erf(x) = sign(x)

    Function Erf0_1(ByVal x As Double) As Double
        ' Maclaurin series of erf over terms m = 0..16: (−1)^m·x^(2m+1)/((2m+1)·m!), times 2/√π.
        ' ErfTotal uses it only for |x| < 1; at x = 1 the last term is about 1/(33·16!).
        Dim m As Long
        Dim term As Double
        Dim numerator, denominator As Double

        Erf0_1 = 0
        m = 0

        Do
            numerator = x ^ (2 * m + 1)

            denominator = (2 * m + 1) * Fact(m)
            term = (-1) ^ m * numerator / denominator

            Erf0_1 = Erf0_1 + term

            m = m + 1

        Loop Until m > 16

        Erf0_1 = 2 / Math.Sqrt(PI) * Erf0_1
    End Function

    ''' <summary>
    ''' Sets the initial profile in column 0 and finds the pure-phase range. Returns True when no
    ''' node exceeds solubility; otherwise returns False, with gIsol1 and gIsol2 as the first and
    ''' last exceeding nodes. When pure phase appears in more than one slab, it spreads the mass
    ''' evenly over the span between them and checks again, returning True if the averaged values
    ''' fall below solubility.
    ''' </summary>
    Function ConcentrationInitiale() As Boolean
        On Error GoTo L0
        Dim dblDepth, dblMassMean As Double
        Dim k, ii, ik, i, j, jk As Integer
        Dim blnSolubility As Boolean

        k = 0 'Index des Schichttyps
        i = 0 'Index der Diskretisierung
        j = 0 'Checks, how many contaminants the conditions are true for
        ConcentrationInitiale = True 'Solubility reaches condition (yes or no) ?

        Dim blnMultiple As Boolean
        blnMultiple = False 'Is solubility reached at multiple positions?
        ' gNx here means no node has exceeded solubility yet. The first exceeding node sets
        ' gIsol1 and gIsol2, and later ones move gIsol2 down to the last one.
        gIsol1 = SimulationData.gNx

        For i = 0 To SimulationData.gNx
            dblDepth = i * gDeltaX
            ' Slabs are taken in order; k moves on when a node reaches the current slab's bottom.
            If dblDepth >= gTo(k) Then
                k = k + 1
                ' The marker shows a slab holding pure phase has been passed. Another exceeding node
                ' after that marks pure phase in more than one slab.
                If Not ConcentrationInitiale Then j = 123
                If k = gNumberOfConcentrations Then Exit For
            End If

            If dblDepth < gFrom(k) Then
                gCtot(i, 0) = 0
                gCs(i, 0) = 0
                gCw(i, 0) = 0
                gCa(i, 0) = 0
            ElseIf dblDepth < gTo(k) Then
                blnSolubility = ExceedSolubility(i, 0, gConcentrationProfile(k), gConcentrationType(k), dblDepth)
                If blnSolubility Then
                    ConcentrationInitiale = False
                    ' Nodes are visited top to bottom, so the first hit sets both ends and later
                    ' hits extend gIsol2.
                    If i < gIsol1 Then
                        gIsol1 = i
                        gIsol2 = i
                    Else
                        gIsol2 = i
                        If j = 123 Then blnMultiple = True
                    End If
                End If

            End If
        Next i

        If blnMultiple Then  '2010-02-17

            MsgBox("Schadstoffe in reiner Phase an mehreren Stellen! TransSim wird mit einem mittleren Gehalt rechnen", MsgBoxStyle.Information, My.Application.Info.Title)
            ConcentrationInitiale = True

            ' Mass per node sums Ctot·ρ over the whole span, including uncontaminated nodes
            ' between slabs. Example: nodes 10 and 12 at Ctot 100 and 50 with node 11 at 0, all
            ' with ρ 1.5, give 225/3 = 75, so each node gets Ctot 50.
            ik = gIsol1
            jk = gIsol2
            Dim dblSum As Double
            For i = ik To jk
                ii = WhichLayer(i)
                dblSum = dblSum + gCtot(i, 0) * gRho(ii)
            Next i

            dblMassMean = dblSum / (jk - ik + 1)

            ' The range is found again from scratch on the averaged values.
            gIsol1 = SimulationData.gNx

            For i = ik To jk
                ii = WhichLayer(i)
                gCtot(i, 0) = dblMassMean / gRho(ii)
                ConcentrationTot(i, 0, gCtot(i, 0), ii)
                If gCtot(i, 0) / gKbw(ii) >= gCsolubility Then
                    ConcentrationInitiale = False
                    If i < gIsol1 Then
                        gIsol1 = i 'first index where solubility is reached, 0 <= i <= Nx
                        gIsol2 = i
                    Else
                        gIsol2 = i 'second index where solubility is reached, 0 <= i <= Nx
                    End If
                End If
            Next i

        End If

L0:
    End Function

    ''' <summary>
    ''' Mass balance: initial mass plus rainfall input, minus mass left in the profile and mass
    ''' passed to groundwater; the loss is also given as a percentage of the input. Node mass is
    ''' Ctot·Δx·area·ρ, summed over nodes 0..gNx − 1. The lngNumberOfPoints argument hides the
    ''' module field of the same name.
    ''' </summary>
    Sub BilanDeMasse(ByVal lngNumberOfPoints As Long, ByVal dblDelay As Double, ByVal TimeStep As Long)
        Dim i, j As Integer

        With SimulationData

            .mass0 = 0
            j = 0

            For i = 0 To .gNx - 1
                If i * gDeltaX > gDepth(j) Then j = j + 1
                .mass0 += gCtot(i, 0) * (gDeltaX * gGWA) * gRho(j)
            Next

            ' Uses the current gInfiltrationRate, which after CalculFlux is only the matrix share.
            .massRain = gC_Rainfall * gGWA * gTimeInSeconds * gInfiltrationRate

            .massInsat = 0
            j = 0

            For i = 0 To .gNx - 1
                If i * gDeltaX > gDepth(j) Then j = j + 1

                .massInsat += gCtot(i, lngNumberOfPoints) * (gDeltaX * gGWA) * gRho(j)

            Next

            .massFlux = 0

            For i = 0 To lngNumberOfPoints
                ' Each stored flux in mg per year stands for TimeStep steps, so it is multiplied
                ' by Δt·TimeStep and divided by YEARINSECONDS and 1000.
                .massFlux += .gFlux(i) * gDeltaT * TimeStep / YEARINSECONDS / 1000
            Next

            .massLoss = .mass0 + .massRain - .massInsat - .massFlux
            ' With no initial mass and no rain, the division gives NaN or infinity, as Double
            ' division does in .NET.
            .massLossPercent = .massLoss / (.mass0 + .massRain) * 100


        End With

    End Sub

    ''' <summary>
    ''' Error function for any x: the series for |x| &lt; 1, otherwise the native erf, using erf(−x)
    ''' = −erf(x) for negative x.
    ''' </summary>
    Function ErfTotal(ByVal x As Double) As Double
        On Error GoTo L0

        'Actually, "Erf0_1(x)" is not working in a DLL file
        'and I copy the VBA code in the function, which works on DLL file
        'Erf(x) is defined correctly in the vba

        If Math.Abs(x) < 1 Then
            Return Erf0_1(x)
        ElseIf x < 0 Then
            Return -Erf(Math.Abs(x))
        Else
            Return Erf(x)
        End If
L0:
    End Function

    ''' <summary>
    ''' Groundwater quantities for Calcul: pore velocity, aquifer Kd, diffusion depth, mixing
    ''' thickness, retardation, pollutant velocity, dispersivity and gErrCoef, then the outflow rate
    ''' gFcompare. It needs gInfiltrationRate, gDw and gKoc to be set beforehand.
    ''' </summary>
    Sub GrundwasserParameters(ByVal intCalculType As Integer)
        On Error GoTo L0
        gVgw = gGWi * gGWKs / gGWn  'Interstitial mean velocity

        'Compute retardation factor
        If gGWKd = Nothing Then
            gGWKd = gGWfoc * gKoc
        End If


        'Evaluating the characteristic scale for diffusion
        gZs = Sqrt(gDw * Cm2toM2 * gGWn * 4 / PI * Sqrt(gGWA) / gVgw)  'Erreur corrige' (09/29/05)

        'Determining the thickness of the mixing zone

        If gMixZone = -1 Then
            gMixZone = gZs
        End If

        'Assign a standard value to gMixZone:
        If gMixZone < gRainfall * gInfiltration / YEARINSECONDS / (gGWi * gGWKs) * Sqrt(gGWA) Then
            gMixZone = gRainfall * gInfiltration / YEARINSECONDS / (gGWi * gGWKs) * Sqrt(gGWA)
        End If

        'Evaluation of retardation factor
        gRgw = 1 + gGWKd / gGWn * gGWRho

        'Pollutant velocity in groundwater
        gVpol = gVgw / gRgw 'Datetime: 09/16/05

        'Evaluate dispersivity in groundwater
        GWDispersivity(gXobs)

        'Evaluate and execute Transfer (Diffusion) function in groundwater
        TransferConstants(gXobs, gYobs, gZobs)

        Dim Fgw As Double  'Flux in groundwater

        ' Groundwater flow through the diffusion depth across the footprint width.
        Fgw = gVgw * gGWn * gZs * Sqrt(gGWA)

        If intCalculType = 0 Then 'Soil Water Transfer
            Dim FRainfall As Double 'Water flow of the rainfall over the source area

            FRainfall = gInfiltrationRate * gGWA

            ' The larger of the rainfall flow and the groundwater flow becomes gFcompare. Only
            ' when groundwater flow dominates does the bottom node also lose mass through
            ' CwDiffusion. Example: an area of 100 and a recharge of 1e-8 give a rainfall flow of
            ' 1e-6.
            If FRainfall > Fgw Then
                gFcompare = FRainfall
                gTransferDiffusion = False ' set on false because Darcy's law is considered

            Else
                gFcompare = Fgw
                gTransferDiffusion = True
            End If
        Else     'Soil Air Transfer
            'Diffusion is only considered
            gFcompare = Fgw
            ' The air scenario always uses the groundwater flow and the transfer depletion at the
            ' bottom node.
            gTransferDiffusion = True
        End If

        ' Uses the mixing thickness, unlike Fgw, which uses the diffusion depth.
        gVolGW = gVgw * gGWn * gMixZone * Sqrt(gGWA)

L0:

    End Sub

    ''' <summary>
    ''' Longitudinal dispersivity is exp of a quadratic in ln(distance); the lateral and vertical
    ''' ones are that value over 3 and over 87.5. Example: at distance 1 the log terms vanish,
    ''' leaving exp of the constant term, and gGWay is a third of it.
    ''' </summary>
    Sub GWDispersivity(ByVal dblX As Double)
        On Error GoTo L0
        gGWax = Exp(-3.795 + 1.774 * Log(dblX) - 0.093 * Log(dblX) ^ 2)
        gGWay = gGWax / COEF_DISPERSIVITY_Y
        gGWaz = gGWax / COEF_DISPERSIVITY_Z
L0:
    End Sub

    ''' <summary>
    ''' Bottom node with groundwater transfer. It takes the total Kbw·Cw, subtracts Cw·Δt times the
    ''' groundwater flow beyond the rainfall flow per cell mass A·Δx·ρ, and divides by Kbw again.
    ''' This equals Cw·(1 − Δt·(gFcompare − q·A)/(A·Δx·ρ·Kbw)).
    ''' </summary>
    Function CwDiffusion(ByVal Cw As Double) As Double
        On Error GoTo L0
        CwDiffusion = (Cw * gKbw(gNumberOfLayer - 1) - Cw * gDeltaT * (gFcompare - gInfiltrationRate * gGWA) / (gGWA * gDeltaX * gRho(gNumberOfLayer - 1))) / gKbw(gNumberOfLayer - 1)
L0:
    End Function

    ''' <summary>
    ''' Air version: Ca·(1 − Δt·gFcompare/(A·Δx·ρ·Kbw)). Here the whole gFcompare removes mass.
    ''' </summary>
    Function CaDiffusion(ByVal Ca As Double) As Double
        On Error GoTo L0
        CaDiffusion = (Ca * gKbw(gNumberOfLayer - 1) / gKh - Ca / gKh * gDeltaT * gFcompare / (gGWA * gDeltaX * gRho(gNumberOfLayer - 1))) * gKh / gKbw(gNumberOfLayer - 1)
L0:
    End Function

    ''' <summary>
    ''' Returns the value last set by TransferConstants; the arguments do not enter.
    ''' </summary>
    Function ErrCoef(ByVal myCoeff As Double, ByVal myTime As Double) As Double
        Return gErrCoef
    End Function

    ''' <summary>
    ''' Sets gErrCoef. Inside the source footprint it is 4 within the mixing zone and 0 below it.
    ''' Elsewhere it is a decay factor times two erf differences: lateral over the footprint width,
    ''' and vertical over twice the mixing thickness. Each difference is at most 2, which is why
    ''' callers divide by 4.
    ''' </summary>
    Sub TransferConstants(ByVal Xobs As Double, ByVal Yobs As Double, ByVal Zobs As Double)
        On Error GoTo L0
        Dim Term1, Term2, Term3, Term4 As Double
        Dim dblLateral As Double
        dblLateral = Sqrt(gGWA)

        If (Xobs < (dblLateral / 2) And Yobs < (dblLateral / 2)) Then
            gErrCoef = IIf(Zobs < gMixZone, 4, 0)
        Else


            ' Transverse spreading widths 2·sqrt(a·x) at the observation distance.
            Term1 = 2 * Sqrt(gGWay * Xobs)
            Term2 = 2 * Sqrt(gGWaz * Xobs)

            ' Subtitute for ExpO value to save value of previous function call.
            Dim ExpO As Double = Exp((Xobs / (2 * gGWax)) * (1 - Sqrt(1 + ((4 * gGWk * gGWax) / gVpol))))

            ' With gGWk = 0 the square root in ExpO is 1, so ExpO is 1 and there is no decay.
            ' Example: at Yobs = 0, Term3 = 2·erf(L/(2·Term1)).
            Term3 = ErfTotal((Yobs + (dblLateral / 2)) / Term1) - ErfTotal((Yobs - (dblLateral / 2)) / Term1)
            Term4 = ErfTotal((Zobs + gMixZone) / Term2) - ErfTotal((Zobs - gMixZone) / Term2)

            gErrCoef = ExpO * Term3 * Term4

        End If
L0:
    End Sub

    ''' <summary>
    ''' Checks that each slab lies within the layered profile, returning False when a slab's top or
    ''' bottom is deeper than the last layer bottom. j carries over between slabs, so slabs must be
    ''' listed top to bottom. Example: with bottoms at 1 and 3 m, a slab from 2.5 to 3.5 m passes
    ''' for its top but fails for its bottom.
    ''' </summary>
    Function VerifDepth() As Boolean
        Dim i, j As Integer

        For i = 0 To gNumberOfConcentrations - 1
            Do Until gFrom(i) < gDepth(j)
                j = j + 1
                If j > gNumberOfLayer - 1 Then GoTo L0
            Loop
            Do Until gTo(i) <= gDepth(j)
                j = j + 1
                If j > gNumberOfLayer - 1 Then GoTo L0
            Loop
        Next i
        VerifDepth = True
        Exit Function
L0:
        VerifDepth = False
    End Function

    ''' <summary>
    ''' Builds per-layer explicit weights. Water: with d = D/R·Δt/Δx² and a = q/(2φw·R)·Δt/Δx, V = d
    ''' + a, Z = d − a and W = 1 − kΔt − 2d, so V + W + Z = 1 − kΔt. Example: d 0.2, a 0.05 and k 0
    ''' give 0.25, 0.6 and 0.15. Air: V = Z = d using air diffusion and retardation, with no
    ''' advection.
    ''' </summary>
    Sub VWZ_Evaluation(ByVal intCalculType As Integer)
        On Error GoTo L0
        ReDim gV(gNumberOfLayer - 1)    'gV contains the desired value of the velocity profile (multiplied with W in the equation)
        ReDim gW(gNumberOfLayer - 1)    'gW contains the desired value of the dispersion and reaction
        ReDim gZ(gNumberOfLayer - 1)    'gZ contains the desired value of the dispersion coefficient
        Dim i As Integer
        Dim dFactor As Double
        If intCalculType = ContaminantSource.Water Then
            'Rechnen in der Wasserhysosphaere

            For i = 0 To gNumberOfLayer - 1
                dFactor = gDx(i) / gRw(i) * (gDeltaT / gDeltaX ^ 2)
                gV(i) = dFactor + gInfiltrationRate / (2 * gPhi_w(i) * gRw(i)) * (gDeltaT / gDeltaX)
                gW(i) = 1 - gK(i) * gDeltaT - 2 * dFactor
                gZ(i) = dFactor - gInfiltrationRate / (2 * gPhi_w(i) * gRw(i)) * (gDeltaT / gDeltaX)
            Next

        Else

            For i = 0 To gNumberOfLayer - 1
                dFactor = gDa_eff(i) / gRa(i) * (gDeltaT / gDeltaX ^ 2)
                gV(i) = dFactor
                gZ(i) = dFactor
                gW(i) = 1 - gK(i) * gDeltaT - 2 * dFactor
            Next
        End If

L0:
    End Sub

    ''' <summary>
    ''' Sizes the profiles as (0..Nx, 0..Nt) and the sample arrays as 0..Nt. Callers pass points +
    ''' 1, leaving room for column 0 and the final value.
    ''' </summary>
    Sub ConcentrationDim(ByVal Nx As Integer, ByVal Nt As Integer)
        On Error GoTo L0
        ReDim gCtot(Nx, Nt)
        ReDim gCw(Nx, Nt)
        ReDim gCa(Nx, Nt)
        ReDim gCs(Nx, Nt)
        ReDim SimulationData.gConcGW_Array(Nt)
        ReDim SimulationData.gConcGW0(Nt)
        ReDim SimulationData.gConcGWSource(Nt)
        ReDim SimulationData.gFlux(Nt)
L0:
    End Sub

    ''' <summary>
    ''' Sizes the per-layer soil arrays that ReadLayerData fills.
    ''' </summary>
    Sub DimSoilParameters(ByVal intNumberOfLayers As Integer)
        On Error GoTo L0
        ReDim gKs(intNumberOfLayers - 1)
        ReDim gn(intNumberOfLayers - 1)
        ReDim gRho(intNumberOfLayers - 1)
        ReDim gPhi_w(intNumberOfLayers - 1)
        ReDim gPhi_a(intNumberOfLayers - 1)
        ReDim gGamma(intNumberOfLayers - 1)
        ReDim gKu(intNumberOfLayers - 1)

        ReDim gSo(intNumberOfLayers - 1)
        ReDim gSf(intNumberOfLayers - 1)
        ReDim gFK(intNumberOfLayers - 1)
        ReDim gHsoil(intNumberOfLayers - 1)
        ReDim gEta(intNumberOfLayers - 1)
L0:
    End Sub

    ''' <summary>
    ''' Estimates So, Sf, FK, H and eta from Ks, with clamps. Example: Ks 1e-5 and n 0.4 give So ≈
    ''' 0.016·10^1.1 ≈ 0.20, Sf 0.66, FK 0.32 inside 0.08–0.38, H ≈ 0.25 and eta 1.96.
    ''' </summary>
    Sub SoilPropertiesEvaluation(ByRef Ks() As Double, ByRef n() As Double, ByVal intLayerIndex As Integer)
        'Evaluates few unknown soil (macroporous) properties
        'Calculate 04/14/04
        On Error GoTo L0
        gSo(intLayerIndex) = SoConstant1 * (Ks(intLayerIndex)) ^ (-SoConstant2)
        gSf(intLayerIndex) = -SfConstant1 - SfConstant2 * Log10(Ks(intLayerIndex))
        If gSf(intLayerIndex) > 1 Then gSf(intLayerIndex) = 1
        gFK(intLayerIndex) = -FKConstant1 - FKConstant2 * Log10(Ks(intLayerIndex))
        If gFK(intLayerIndex) < FKminConstant * n(intLayerIndex) Then gFK(intLayerIndex) = FKminConstant * n(intLayerIndex)
        If gFK(intLayerIndex) > FKmaxConstant * n(intLayerIndex) Then gFK(intLayerIndex) = FKmaxConstant * n(intLayerIndex)
        gHsoil(intLayerIndex) = gFK(intLayerIndex) / HConstant
        gEta(intLayerIndex) = etaConstant1 + etaConstant2 * Log10(Ks(intLayerIndex))
        If gEta(intLayerIndex) < etaminConstant Then gEta(intLayerIndex) = etaminConstant
        If gEta(intLayerIndex) > etamaxConstant Then gEta(intLayerIndex) = etamaxConstant
L0:
    End Sub

    ''' <summary>
    ''' Same estimate for the macropore soil, writing the gFlux fields. The arguments are copies, so
    ''' only the fields change.
    ''' </summary>
    Sub SoilPropertiesEvaluationFlux(ByVal Ks As Double, ByVal n As Double)
        'Evaluates few unknown soil (macroporous) properties

        On Error GoTo L0
        gFluxSo = SoConstant1 * (Ks) ^ (-SoConstant2)
        gFluxSf = -SfConstant1 - SfConstant2 * Log10(Ks)
        If gFluxSf > 1 Then gFluxSf = 1
        gFluxFK = -FKConstant1 - FKConstant2 * Log10(Ks)
        If gFluxFK < FKminConstant * n Then gFluxFK = FKminConstant * n
        If gFluxFK > FKmaxConstant * n Then gFluxFK = FKmaxConstant * n
        gFluxHsoil = gFluxFK / HConstant
        gFluxEta = etaConstant1 + etaConstant2 * Log10(Ks)
        If gFluxEta < etaminConstant Then gFluxEta = etaminConstant
        If gFluxEta > etamaxConstant Then gFluxEta = etamaxConstant
L0:
    End Sub

    ''' <summary>
    ''' Base-10 logarithm as the ratio of natural logarithms.
    ''' </summary>
    Function Log10(ByVal x As Double) As Double
        On Error GoTo L0
        Log10 = Log(x) / Log(10)

L0:
    End Function

    ''' <summary>
    ''' True only when the recharge is strictly below Ks.
    ''' </summary>
    Function WaterTransport(ByVal InfiltrationRate As Double, ByVal Ks As Double) As Boolean
        On Error GoTo L0
        If InfiltrationRate >= Ks Then
            WaterTransport = False
        Else
            WaterTransport = True
        End If
L0:
    End Function

    ''' <summary>
    ''' Fills gKd and gKbw per layer and sets gKh from H; a Kd of 0 means derive it as foc·Koc.
    ''' Example: Kd 0.5, φw 0.3, ρ 1.5, Kh 0.2 and φa 0.1 give Kbw = 0.5 + 0.2 + 0.0133 ≈ 0.713.
    ''' </summary>
    Sub DistributionCoefficients(ByVal intNumberOfLayers As Integer, ByRef Kd() As Double, ByVal H As Double, ByRef Phi_w() As Double, ByRef Phi_a() As Double, ByRef Rho() As Double, ByRef foc() As Double, ByVal Koc As Double)
        'Evaluates distribution coefficients (buil-water) and Vertteilungskoeffizienten Kbw (Cd)
        On Error GoTo L0
        ReDim gKbw(intNumberOfLayers - 1)
        gKh = H
        Dim i As Integer

        For i = 0 To intNumberOfLayers - 1

            If Kd(i) = 0 Then
                gKd(i) = foc(i) * Koc
            Else
                gKd(i) = Kd(i)
            End If

            gKbw(i) = gKd(i) + Phi_w(i) / Rho(i) + H * Phi_a(i) / Rho(i)

        Next i
L0:
    End Sub

    ''' <summary>
    ''' Stores one node's phases from its computed concentration: from Cw in the water scenario,
    ''' from Ca in the air scenario. The relations used are Ctot = Kbw·Cw, Cs = Kd·Cw and Ca =
    ''' Kh·Cw.
    ''' </summary>
    Sub Concentration(ByVal intX As Integer, ByVal intT As Integer, ByVal dblConcentration As Double, ByVal intCalculType As Integer, ByVal intLayerIndex As Integer)
        On Error GoTo L0

        Select Case intCalculType

            Case ContaminantSource.Water
                gCw(intX, intT) = dblConcentration
                gCtot(intX, intT) = gKbw(intLayerIndex) * gCw(intX, intT)
                gCs(intX, intT) = gKd(intLayerIndex) * gCw(intX, intT)
                gCa(intX, intT) = gKh * gCw(intX, intT)

            Case ContaminantSource.Air

                gCa(intX, intT) = dblConcentration
                gCtot(intX, intT) = gKbw(intLayerIndex) / gKh * gCa(intX, intT)
                gCs(intX, intT) = gKd(intLayerIndex) / gKh * gCa(intX, intT)
                gCw(intX, intT) = gCa(intX, intT) / gKh

        End Select

L0:
    End Sub

    ''' <summary>
    ''' Splits a total concentration into phases. When Ctot/Kbw exceeds solubility, water is pinned
    ''' at solubility, air at Kh·solubility, and whatever water and air do not hold is sorbed.
    ''' Example: Ctot 10, solubility 1, φw 0.3, φa 0.1, Kh 0.2 and ρ 1.5 give Cs = 10 − 0.32/1.5 ≈
    ''' 9.79.
    ''' </summary>
    Sub ConcentrationTot(ByVal intX As Integer, ByVal intT As Integer, ByVal Ctot As Double, ByVal intLayerIndex As Integer)
        On Error GoTo L0
        gCtot(intX, intT) = Ctot

        If Ctot / gKbw(intLayerIndex) <= gCsolubility Then
            gCw(intX, intT) = (Ctot / gKbw(intLayerIndex))
            gCs(intX, intT) = (gKd(intLayerIndex) * Ctot / gKbw(intLayerIndex))
            gCa(intX, intT) = (gKh * Ctot / gKbw(intLayerIndex))

        Else
            gCw(intX, intT) = gCsolubility
            gCs(intX, intT) = Ctot - gCsolubility * (gPhi_w(intLayerIndex) + gKh * gPhi_a(intLayerIndex)) / gRho(intLayerIndex)
            gCa(intX, intT) = gKh * gCsolubility
        End If

L0:
    End Sub

    ''' <summary>
    ''' Sets one node's phases from a slab value and returns True when pure phase is present. Only
    ''' total and sorbed inputs can exceed solubility; water and air inputs are converted directly
    ''' and never flag.
    ''' </summary>
    Function ExceedSolubility(ByVal intX As Integer, ByVal intT As Integer, ByVal dblConcentration As Double, ByVal intConcentrationType As Integer, ByVal dblDepth As Double) As Boolean
        On Error GoTo L0

        'this routine completes also the boundary conditions.
        Dim i As Integer

        ' i ends at the first layer whose bottom lies below the given depth.
        For i = 0 To gNumberOfLayer - 1
            If dblDepth < gDepth(i) Then
                Exit For
            End If
        Next i

        ExceedSolubility = False

        Select Case intConcentrationType
            Case ContaminantTypes.Total
                gCtot(intX, intT) = dblConcentration

                If gCtot(intX, intT) / gKbw(i) <= gCsolubility Then
                    gCw(intX, intT) = (1 / gKbw(i)) * gCtot(intX, intT)
                    gCs(intX, intT) = (gKd(i) / gKbw(i)) * gCtot(intX, intT)
                    gCa(intX, intT) = (gKh / gKbw(i)) * gCtot(intX, intT)
                Else
                    ExceedSolubility = True
                    gCw(intX, intT) = gCsolubility
                    gCs(intX, intT) = gCtot(intX, intT) - gCsolubility * (gPhi_w(i) + gKh * gPhi_a(i)) / gRho(i)
                    gCa(intX, intT) = gKh * gCsolubility
                End If

            Case ContaminantTypes.Sorbed

                gCs(intX, intT) = dblConcentration

                ' For sorbed input, the dissolved equivalent Cs/Kd is compared with solubility.
                ' Above it, the total adds the water and air shares at solubility to the sorbed
                ' value.
                If gCs(intX, intT) / gKd(i) <= gCsolubility Then
                    gCtot(intX, intT) = gKbw(i) / gKd(i) * gCs(intX, intT)
                    gCw(intX, intT) = gCs(intX, intT) / gKd(i)
                    gCa(intX, intT) = gKh * gCw(intX, intT)
                Else
                    ExceedSolubility = True
                    gCw(intX, intT) = gCsolubility
                    gCtot(intX, intT) = gCs(intX, intT) + gCsolubility * (gPhi_w(i) + gKh * gPhi_a(i)) / gRho(i)
                    gCa(intX, intT) = gKh * gCsolubility
                End If

            Case ContaminantTypes.Water

                gCw(intX, intT) = dblConcentration
                gCtot(intX, intT) = gKbw(i) * gCw(intX, intT)
                gCs(intX, intT) = gKd(i) * gCw(intX, intT)
                gCa(intX, intT) = gKh * gCw(intX, intT)

            Case ContaminantTypes.Air

                gCa(intX, intT) = dblConcentration
                gCtot(intX, intT) = gKbw(i) / gKh * gCa(intX, intT)
                gCs(intX, intT) = gKd(i) / gKh * gCa(intX, intT)
                gCw(intX, intT) = gCa(intX, intT) / gKh
        End Select

L0:
    End Function

    ''' <summary>
    ''' Per-layer retardation: Rw = Kbw·ρ/φw and Ra = Kbw·ρ/(Kh·φa). Example: Kbw 0.713, ρ 1.5 and
    ''' φw 0.3 give Rw ≈ 3.57. Needs gKbw and gKh from DistributionCoefficients.
    ''' </summary>
    Sub RetardationFactors()
        On Error GoTo L0
        Dim i As Integer
        ReDim gRw(gNumberOfLayer - 1)
        ReDim gRa(gNumberOfLayer - 1)
        For i = 0 To gNumberOfLayer - 1
            gRw(i) = gKbw(i) * gRho(i) / gPhi_w(i)
            gRa(i) = gKbw(i) / gKh * (gRho(i) / gPhi_a(i))
        Next i
L0:
    End Sub

    ''' <summary>
    ''' Scales the free diffusivities by the square root of a fixed mass over the pollutant's molar
    ''' mass. Each layer then multiplies by content^(10/3)/porosity² and converts to square metres.
    ''' </summary>
    Sub DispersionDiffusionCoef(ByVal dblMpollutant As Double, ByRef dblPorosity() As Double)
        On Error GoTo L0
        Dim i As Integer
        gDa = DaCONSTANT * Sqrt(MwH2OConstant / dblMpollutant)  'In general, Da = 0.5 cm^2 / s
        gDw = DwCONSTANT * Sqrt(Mw02Constant / dblMpollutant)  'In general, Dw = 0.000021 cm^2 / s
        ReDim gDa_eff(gNumberOfLayer - 1)
        ReDim gDw_eff(gNumberOfLayer - 1)
        For i = 0 To gNumberOfLayer - 1
            ' convert to m^2 / s
            gDa_eff(i) = Cm2toM2 * gDa * gPhi_a(i) ^ (10 / 3) / (dblPorosity(i) ^ 2)
            gDw_eff(i) = Cm2toM2 * gDw * gPhi_w(i) ^ (10 / 3) / (dblPorosity(i) ^ 2)
        Next i
L0:
    End Sub

    ''' <summary>
    ''' Per-layer water dispersion. The travel depth q·t/(mean Rw · mean φw) is clamped to between 1
    ''' and the profile depth, and a dispersivity is taken from a two-branch power law of that
    ''' depth. Each layer then gets Dw_eff + dispersivity·q/φw. Example: q·t 2, mean Rw 2 and mean
    ''' φw 0.25 give 4, which a 3 m profile clamps to 3.
    ''' </summary>
    Sub HydrodynamicDispersivity(ByVal dblTime As Double, ByVal dblMeanRw As Double, ByRef dblPhi_w() As Double, ByVal dblInfiltrationRate As Double, ByVal dblDistance As Double, ByRef dblDw_eff() As Double)
        On Error GoTo L0
        ReDim gDx(gNumberOfLayer - 1)
        Dim i As Integer
        Dim TempDepth As Double
        Dim dblPhi_w_mean As Double = MeanPhi_w(gNumberOfLayer)


        TempDepth = dblInfiltrationRate * dblTime / (dblMeanRw * dblPhi_w_mean)


        If TempDepth > dblDistance Then  'In this case, depth is deeper than the contaminated profile zone
            TempDepth = dblDistance
        End If

        If TempDepth < 1 Then
            TempDepth = 1
        End If

        Dim DispersivityTimesRate, Dispersivity As Double

        If TempDepth <= 2 Then
            Dispersivity = Exp(-4.933 + 3.811 * Log(TempDepth))
        Else
            Dispersivity = Exp(-2.727 + 0.584 * Log(TempDepth))
        End If

        DispersivityTimesRate = Dispersivity * dblInfiltrationRate

        For i = 0 To gNumberOfLayer - 1
            gDx(i) = dblDw_eff(i) + DispersivityTimesRate / dblPhi_w(i)
        Next i
L0:
    End Sub

    ''' <summary>
    ''' Thickness-weighted mean water content. Example: bottoms at 1 and 3 m with 0.3 and 0.2 give
    ''' (0.3 + 0.4)/3 ≈ 0.233.
    ''' </summary>
    Function MeanPhi_w(ByVal intNumberOfLayers As Integer) As Double
        On Error GoTo L0
        Dim i As Integer
        Dim dblNum As Double = 0
        Dim dblDepth As Double

        For i = 0 To intNumberOfLayers - 1
            If i = 0 Then
                dblDepth = gDepth(i)
            Else
                dblDepth = gDepth(i) - gDepth(i - 1)
            End If

            dblNum = dblNum + gPhi_w(i) * dblDepth

        Next i

        dblDepth = gDepth(intNumberOfLayers - 1)
        Return dblNum / dblDepth
L0:
    End Function

    ''' <summary>
    ''' Thickness-weighted mean water retardation Kbw·ρ/φw, weighted as in MeanPhi_w. Needs gKbw.
    ''' </summary>
    Function MeanRw(ByVal intNumberOfLayers As Integer) As Double
        On Error GoTo L0
        Dim i As Integer
        Dim dblNum As Double = 0
        Dim dblDepth As Double

        For i = 0 To intNumberOfLayers - 1
            If i = 0 Then
                dblDepth = gDepth(i)
            Else
                dblDepth = gDepth(i) - gDepth(i - 1)
            End If

            dblNum = dblNum + gKbw(i) * gRho(i) / gPhi_w(i) * dblDepth

        Next i

        dblDepth = gDepth(intNumberOfLayers - 1)
        Return dblNum / dblDepth
L0:
    End Function

    ''' <summary>
    ''' Sets node spacing and count. The spacing is 0.05 m unless the thinnest slab is thinner, in
    ''' which case it is half that slab, and it is divided by 5 when gPrecision is set. It also sets
    ''' gNx = CInt(depth/Δx) − 1. Example: 3 m at 0.05 gives gNx 59, nodes 0..59; a 0.04 m slab
    ''' gives 0.02, or 0.004 with precision.
    ''' </summary>
    Function Dx(ByVal Depth As Double) As Double
        On Error GoTo L0
        Dim DeltaX As Double
        Dim TheMin As Double = 10000
        Dim i As Integer

        For i = 0 To gNumberOfConcentrations - 1
            TheMin = IIf((gTo(i) - gFrom(i)) < TheMin, gTo(i) - gFrom(i), TheMin)
        Next i

        If TheMin < PAS_DX Then
            DeltaX = TheMin / 2
        Else
            DeltaX = PAS_DX
        End If

        If gPrecision Then
            'So we reduce the deltaX and check if we have the same result.
            DeltaX = DeltaX / 5
        End If



        SimulationData.gNx = CInt(Depth / DeltaX) - 1

        Return DeltaX
L0:
    End Function

    ''' <summary>
    ''' Picks the time step. Water: an advective limit Δx·Kbw·ρ/q from the top layer and a diffusive
    ''' limit Δx²/(2D) per layer, where D takes its dispersivity from the whole profile depth. Air:
    ''' the diffusive limit with Da_eff only. The step is half the smaller limit; if that would give
    ''' fewer than 1000 steps, it becomes time/1000, giving exactly 1000.
    ''' </summary>
    Function Dt(ByVal myTime As Double, ByVal DeltaX As Double, ByVal intCalculType As Integer) As Double
        'Evaluation de Delta(t)
        On Error GoTo L0
        Dim Dt1, MinDt, Temptime As Double
        Dim Di, dblDepth As Double
        Dim i As Integer

        'In this stage 'gDx' has already ben defined:
        If intCalculType = 0 Then
            'Mapping Soil-Water-Transport

            'Calculations at the top layer:
            Dt1 = DeltaX * (gKbw(0) * (gRho(0) / gPhi_w(0))) / (gInfiltrationRate / gPhi_w(0))
            dblDepth = gDepth(gNumberOfLayer - 1)

            If dblDepth <= 2 Then
                Di = Exp(-4.933 + 3.811 * (Log(dblDepth)))
            Else
                Di = Exp(-2.727 + 0.584 * (Log(dblDepth)))
            End If
            MinDt = 1 * 10 ^ 30 'We initialize our minimum to a huge value

            For i = 0 To gNumberOfLayer - 1
                Dim dblDff As Double
                dblDff = gDw_eff(i) + Di * gInfiltrationRate / gPhi_w(i)
                Temptime = DeltaX ^ 2 / (2 * dblDff)
                MinDt = IIf(Temptime < MinDt, Temptime, MinDt)
            Next i

        Else
            'Mapping Soil-Air-Transport
            Dt1 = 1 * 10 ^ 30 'We initialize our minimum to a huge value !
            MinDt = 1 * 10 ^ 30
            For i = 0 To gNumberOfLayer - 1
                Temptime = DeltaX ^ 2 / (2 * gDa_eff(i))
                MinDt = IIf(Temptime < MinDt, Temptime, MinDt)
            Next
        End If

        'Taking Dt _recommended_ value between Dt1 and MinDt
        Dt = IIf(Dt1 < MinDt, Dt1 / 2, MinDt / 2)

        ' Example: a time of 3.15e8 s with a step of 1e5 s gives gNt 3150. A step of 1e6 s would
        ' give 315, so the step becomes 3.15e5 s.
        SimulationData.gNt = CInt(myTime / Dt)

        If SimulationData.gNt < 1000 Or SimulationData.gNt = 0 Then
            Dt = myTime / 1000
            SimulationData.gNt = CInt(myTime / Dt)
        End If

L0:
    End Function

    ''' <summary>
    ''' Layer of a node index: the first layer whose bottom node CInt(bottom/Δx) exceeds the index,
    ''' or gNumberOfLayer when none does. Example: bottoms at 1 and 3 m with Δx 0.05 make node 19
    ''' layer 0 and node 20 layer 1.
    ''' </summary>
    Function WhichLayer(ByVal intIndice As Integer) As Integer
        'Determine the layer number where the concentration is choosen to be determined
        Dim i As Integer
        Dim myIndice As Integer
        For i = 0 To gNumberOfLayer - 1 'Schleife durch die gesamten Tiefenschichten durch
            myIndice = CInt(gDepth(i) / gDeltaX)
            If intIndice < myIndice Then
                Exit For
            End If
        Next i

        Return i

    End Function

#End Region

End Module
