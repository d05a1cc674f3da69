Public Module Globals

#Region "Declarations"

    ' ***************************************************************************************
    ' Main Module containing model variables, state variables and constants
    ' *****************************************************************************************

    Public calculationStop As Boolean = False

    ''' <summary>
    ''' Seconds in a year of 365.25 days: 365.25 * 24 * 3600 = 31,557,600.
    ''' </summary>
    Public Const YEARINSECONDS As Double = 365.25 * 24 * 60 * 60

    'the global resource manager to access the resource files
    Public myRM As System.Resources.ResourceManager

    Public myUICult As String

    Public myFileToLoad As String = String.Empty

#End Region

    '***************************************************************************************************
    '   Model Class
    '***************************************************************************************************


    Public Class TransSimModel

        ''' <summary>
        ''' All starting values come from the field initializers: one soil layer and one
        ''' contamination layer.
        ''' </summary>
        Sub New()
            'when creating a new Model from scratch
        End Sub

        Public ModelID As Long
        Public ModelName As String = ""
        Public ModelDescription As String = ""

        'The main soil profile is defined by the soil layers, with a given soil type(LayerSoilType), thickness (LayerDepth), concentration(LayerCs)
        'calculated concentration in water (LayerCw), gas (LayerCa), sorbed (LayerCl) and the average concentration after a time TimeStep (LayerCtot)

        Public NumberOfLayers As Integer = 1
        ''' <summary>
        ''' Each Layer array holds one entry per soil layer, indexed 0 to NumberOfLayers - 1, and
        ''' all of them must stay the same length; initializeLayers keeps them in step.
        ''' </summary>
        Public LayerSoilType() As Integer = {1}
        Public LayerDepth() As Double = {1}
        ''' <summary>
        ''' Nothing assigned to a Double stores 0.0, so these arrays start as a single zero.
        ''' </summary>
        Public LayerFoc() As Double = {Nothing}     'Organic content as kg_org/kg_total
        Public LayerKd() As Double = {Nothing}       'Kd = foc * Koc = kd/Koc, Koc from database ContaminantFraction = kd/(foc*kd/koc+1)
        Public LayerK() As Double = {Nothing}
        Public GroundwaterIndex As Integer = 1            'index to the groundwater layer which is at the moment the last layer
        ''' <summary>
        ''' Nothing is 0.0 for a Double, so an unset value cannot be told apart from a real zero.
        ''' </summary>
        Public GroundwaterI As Double = Nothing            'Hydraulic gradient, slope of the ground water
        Public GroundwaterV As Double = 1
        Public GroundwaterFoc As Double = Nothing
        Public GroundwaterKd As Double = Nothing
        Public GroundwaterMixZone As Double = 1
        Public GroundwaterWk As Double = Nothing

        'Simple constant concentration source mechanism can be defined but is disabled so far
        'and be activated through the GW_source_C0 part in the Calculation dlg showdialog(false)
        'This disables all other source mechanisms like Scenario.PF_J_Update or Scenario.ScenarioPFLayerType
        'The Checkbox toggles the availability of the concentration textboxes
        Public NumberOfContaminations As Integer = 1
        ''' <summary>
        ''' The default contamination runs from 0 to 1 with concentration 1 and type 0.
        ''' </summary>
        Public ContaminationFrom() As Double = {Nothing}
        Public ContaminationTo() As Double = {1}
        Public ContaminationConcentration() As Double = {1} 'the concentration in the given layers
        Public ContaminationType() As Integer = {Nothing} 'Special or user Contaminationtype

        'Contaminant
        Public ContaminantIndex As Integer = 1
        Public Contaminant As String = ""
        Public ContaminationPrecipitation As Double = Nothing 'Input in [m/a] 1 number for all layers
        Public ContaminationArea As Double = 1 'm2 need to be simular to contamination C0

        'Simulation Scenario
        Public ScenarioDescription As String = ""
        Public Precipitation As Double = 1000    'precipation infiltration m/a
        Public Infiltration As Double = 1      'unit [-] 
        Public ScenarioTime As Double = 1      'simulation time in years
        ''' <summary>
        ''' Nothing stores 0 here, so the default scenario is the time type.
        ''' </summary>
        Public ScenarioType As Integer = Nothing  'time = 0 or location = 1
        Public ScenarioXobs As Double = Nothing
        Public ScenarioYobs As Double = Nothing
        Public ScenarioZobs As Double = Nothing
        Public ScenarioPrecision As Boolean = False

        'is there preferential flux---------------------------------------?
        Public ScenarioPreferentialFlux As Boolean = False      'pf flux active or not?
        Public ScenarioPFInfiltration As Double = Nothing       'pf flux as percentage of the total flux [%] in the whole profile
        Public ScenarioPFSoil As Double = Nothing               'soil to which the pf flux gets deposited
        Public ScenarioPFLayerType As Integer = 1               'Layer were the PF flux adds to
        Public ScenarioPFFluxFoc As Double = Nothing
        Public ScenarioPFFluxKd As Double = Nothing

        Public DiffusionUpwards As Boolean = False

        ''' <summary>
        ''' ReDim without Preserve drops the old values, and all five arrays come back zeroed with
        ''' NumberOfSoilLayers entries. A count of 0 leaves them empty, and GroundwaterIndex is left
        ''' as it was.
        ''' </summary>
        Public Sub initializeLayers(ByVal NumberOfSoilLayers As Integer)
            NumberOfLayers = NumberOfSoilLayers
            ReDim LayerSoilType(NumberOfLayers - 1)
            ReDim LayerDepth(NumberOfLayers - 1)
            ReDim LayerFoc(NumberOfLayers - 1)
            ReDim LayerKd(NumberOfLayers - 1)
            ReDim LayerK(NumberOfLayers - 1)
        End Sub

        ''' <summary>
        ''' This works like initializeLayers for the four contamination arrays. Old entries are
        ''' lost, so set the count before filling in any values.
        ''' </summary>
        Public Sub InitializeContamination(ByVal NumberOfContaminationLayers As Integer)
            NumberOfContaminations = NumberOfContaminationLayers
            ReDim ContaminationFrom(NumberOfContaminations - 1)
            ReDim ContaminationTo(NumberOfContaminations - 1)
            ReDim ContaminationConcentration(NumberOfContaminations - 1)
            ReDim ContaminationType(NumberOfContaminations - 1)
        End Sub


    End Class 'End of Model class

    '******************************************************************************************************

    Public Class SimulationData
        ''' <summary>
        ''' None of these fields has an initializer. Numbers start at 0 and every array is Nothing
        ''' until assigned, so check an array before indexing it.
        ''' </summary>
        Public gNumberOfPoints As Long
        Public gTimeStep As Long
        Public dblDelay As Double
        Public gConcGW_Array As Double()
        Public gConcProfilesCtot As Double(,)
        Public gConcProfilesCs As Double(,)
        Public gConcProfilesCw As Double(,)
        Public gConcProfilesCa As Double(,)
        Public gFlux As Double()
        Public gConcGWSource As Double()
        Public gConcGW0 As Double()
        Public gNx As Integer
        Public gNt As Long
        Public gSimulationTime As TimeSpan
        Public gDT As Double
        Public gDX As Double
        Public gCtot As Double(,)
        Public gCw As Double(,)
        Public gCa As Double(,)
        Public gCs As Double(,)

        'Variables for mass conservation
        Public mass0 As Double      'Initial mass which should remain constant after the SS state concentrations have been achieved [kg/m2]
        Public massInsat As Double  'Mass in the unsaturated zone
        Public massFlux As Double   'Mass Lost or added due to Flux on the defined Interface
        Public massRain As Double   'Mass Lost due to rain or precipitation or Increase due to scavanging
        Public massLoss As Double   'the difference should be = 0.0 if mass is conserved [kg/m2]
        Public massLossPercent As Double    '[%] 

    End Class

    ''' <summary>
    ''' A combo box cell shows the DisplayMember of the item whose ValueMember it holds. Mono's cell shows the
    ''' raw value (an ID) and raises CellFormatting with it; on .NET the value comes as that name already.
    ''' </summary>
    Public Sub FormatComboBoxCell(ByVal dgv As DataGridView, ByVal e As DataGridViewCellFormattingEventArgs)
        Dim myColumn As DataGridViewComboBoxColumn = TryCast(dgv.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
        If myColumn Is Nothing OrElse Not IsNumeric(e.Value) Then Exit Sub
        Dim myList As BindingSource = CType(myColumn.DataSource, BindingSource)
        Dim i As Integer = myList.Find(myColumn.ValueMember, e.Value)
        If i >= 0 Then e.Value = CType(myList(i), DataRowView)(myColumn.DisplayMember)
    End Sub

    ''' <summary>
    ''' The flag by which Mono's grid holds itself to be editing its new-row line; .NET has none.
    ''' </summary>
    Private ReadOnly monoNewRowEditing As Reflection.FieldInfo = GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>
    ''' Mono's grid, when its current cell lands on the new-row line, can make the list's new row that line
    ''' itself: it drops the row as soon as the current cell moves on, and throws when an edit of it ends. The
    ''' line is then put back below the new row, as .NET has it, where this finds nothing to do.
    ''' </summary>
    Public Sub KeepNewRowLine(ByVal dgv As DataGridView)
        If monoNewRowEditing Is Nothing OrElse dgv.NewRowIndex < 0 OrElse dgv.Rows(dgv.NewRowIndex).DataBoundItem Is Nothing Then Exit Sub
        monoNewRowEditing.SetValue(dgv, False)
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToAddRows = True
    End Sub

    ''' <summary>
    ''' The grid's rows are built anew from its list. Mono's grid keeps its last row when it is unbound while
    ''' that is its new-row line, so the line is taken away meanwhile, and it adds no new-row line while it
    ''' holds itself to be editing one.
    ''' </summary>
    Public Sub RebuildGridRows(ByVal dgv As DataGridView)
        Dim mySource As Object = dgv.DataSource
        If mySource Is Nothing Then Exit Sub
        Dim myColumn As Integer = If(dgv.CurrentCell Is Nothing, -1, dgv.CurrentCell.ColumnIndex)
        If monoNewRowEditing IsNot Nothing Then monoNewRowEditing.SetValue(dgv, False)
        dgv.AllowUserToAddRows = False
        dgv.DataSource = Nothing
        dgv.DataSource = mySource
        dgv.AllowUserToAddRows = True
        If myColumn >= 0 AndAlso dgv.CurrentCell IsNot Nothing Then dgv.CurrentCell = dgv(myColumn, dgv.CurrentCell.RowIndex)
    End Sub

    ''' <summary>
    ''' True when a change of a grid's list is a new row written to it or a row moved to its place in the sort
    ''' order: Mono's grid then adds a row for it or keeps rows through its reset, and its rows are built anew.
    ''' </summary>
    Public Function NewRowWrittenOrMoved(ByVal myList As BindingSource, ByVal e As System.ComponentModel.ListChangedEventArgs) As Boolean
        Return e.ListChangedType = System.ComponentModel.ListChangedType.ItemMoved OrElse (e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso Not CType(myList(e.NewIndex), DataRowView).IsNew)
    End Function

    ''' <summary>
    ''' The index of the list's new row, which the grid's new-row line added, -1 when there is none.
    ''' </summary>
    Public Function NewListRowIndex(ByVal myList As BindingSource) As Integer
        Return myList.Cast(Of DataRowView).ToList().FindIndex(Function(r) r.IsNew)
    End Function

    ''' <summary>
    ''' True when a row holds nothing but the given columns, which its grid filled in.
    ''' </summary>
    Public Function Untouched(ByVal myRow As DataRowView, ByVal ParamArray givenColumns() As String) As Boolean
        Return myRow.DataView.Table.Columns.Cast(Of DataColumn).All(Function(c) IsDBNull(myRow(c.ColumnName)) OrElse givenColumns.Contains(c.ColumnName))
    End Function

    ''' <summary>
    ''' Under Mono, landing on the new-row line while the list still holds the new row added before breaks the
    ''' grid. A row with nothing but the given columns filled in is taken as that line: the current cell goes to
    ''' it instead. Another row is written first. Mono's grid then adds its new row cleanly only when the current
    ''' cell comes to the line from the row above it.
    ''' </summary>
    Public Sub SettleNewRow(ByVal dgv As DataGridView, ByVal rowIndex As Integer, ByVal ParamArray givenColumns() As String)
        Dim myList As BindingSource = TryCast(dgv.DataSource, BindingSource)
        If monoNewRowEditing Is Nothing OrElse myList Is Nothing OrElse rowIndex <> dgv.NewRowIndex OrElse dgv.Rows(rowIndex).DataBoundItem IsNot Nothing Then Exit Sub
        Dim i As Integer = NewListRowIndex(myList)
        If i >= 0 AndAlso Untouched(CType(myList(i), DataRowView), givenColumns) Then
            dgv.CurrentCell = dgv(dgv.CurrentCell.ColumnIndex, i)
            monoNewRowEditing.SetValue(dgv, True)
            dgv.BeginInvoke(New MethodInvoker(Sub() monoNewRowEditing.SetValue(dgv, False)))
            Exit Sub
        ElseIf i >= 0 Then
            ' Written unseen by the grid, which would rebuild its rows under the current cell; they are built anew
            ' once the grid is done.
            myList.RaiseListChangedEvents = False
            myList.EndEdit()
            myList.RaiseListChangedEvents = True
            dgv.BeginInvoke(New MethodInvoker(Sub() RebuildGridRows(dgv)))
        End If
        If myList.Count > 0 Then dgv.CurrentCell = dgv(dgv.CurrentCell.ColumnIndex, myList.Count - 1)
    End Sub

End Module
