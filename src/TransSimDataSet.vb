Option Strict Off
Option Explicit On

'''<summary>
'''Typed dataset of the TransSim database (TransSim.sqlite): the tables the forms, the table adapters
'''and the simulation read. Columns run in the order of the adapters' SELECT lists, because rows are
'''also added by position (Rows.Add with an object array).
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class TransSimDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Typed handles to the twelve tables of the set, one field per table. InitClass creates each
    ''' table and adds it to Tables. InitVars reassigns them from Tables by name, so each property
    ''' below returns the table object the set actually holds.
    ''' </summary>
    Private tabletblModel As tblModelDataTable
    Private tabletblLayer As tblLayerDataTable
    Private tabletblSoilType As tblSoilTypeDataTable
    Private tabletblGroundwater As tblGroundwaterDataTable
    Private tabletblContamination As tblContaminationDataTable
    Private tabletblContaminationLayers As tblContaminationLayersDataTable
    Private tabletblPollutant As tblPollutantDataTable
    Private tabletblPollutantName As tblPollutantNameDataTable
    Private tabletblConcType As tblConcTypeDataTable
    Private tabletblScenario As tblScenarioDataTable
    Private tabletblScenarioType As tblScenarioTypeDataTable
    Private tabletblPrecipitation As tblPrecipitationDataTable

    ''' <summary>
    ''' The whole schema is built in the constructor, so a new set holds all twelve tables, empty,
    ''' with their columns and keys before any adapter fills them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit bracket InitClass. The schema build then runs as one
        ' ISupportInitialize initialization of the set instead of as a run of separate changes.
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Each table property only returns its cached field and never creates a table. A caller gets
    ''' Nothing only if InitVars found no table of that name.
    ''' </summary>
    Public ReadOnly Property tblModel() As tblModelDataTable
        Get
            Return Me.tabletblModel
        End Get
    End Property

    Public ReadOnly Property tblLayer() As tblLayerDataTable
        Get
            Return Me.tabletblLayer
        End Get
    End Property

    Public ReadOnly Property tblSoilType() As tblSoilTypeDataTable
        Get
            Return Me.tabletblSoilType
        End Get
    End Property

    Public ReadOnly Property tblGroundwater() As tblGroundwaterDataTable
        Get
            Return Me.tabletblGroundwater
        End Get
    End Property

    Public ReadOnly Property tblContamination() As tblContaminationDataTable
        Get
            Return Me.tabletblContamination
        End Get
    End Property

    Public ReadOnly Property tblContaminationLayers() As tblContaminationLayersDataTable
        Get
            Return Me.tabletblContaminationLayers
        End Get
    End Property

    Public ReadOnly Property tblPollutant() As tblPollutantDataTable
        Get
            Return Me.tabletblPollutant
        End Get
    End Property

    Public ReadOnly Property tblPollutantName() As tblPollutantNameDataTable
        Get
            Return Me.tabletblPollutantName
        End Get
    End Property

    Public ReadOnly Property tblConcType() As tblConcTypeDataTable
        Get
            Return Me.tabletblConcType
        End Get
    End Property

    Public ReadOnly Property tblScenario() As tblScenarioDataTable
        Get
            Return Me.tabletblScenario
        End Get
    End Property

    Public ReadOnly Property tblScenarioType() As tblScenarioTypeDataTable
        Get
            Return Me.tabletblScenarioType
        End Get
    End Property

    Public ReadOnly Property tblPrecipitation() As tblPrecipitationDataTable
        Get
            Return Me.tabletblPrecipitation
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema, relations and constraints but no rows. The clone's tables
    ''' are other objects than this set's, so its typed fields must be bound to its own Tables
    ''' before its properties are used.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As TransSimDataSet = CType(MyBase.Clone, TransSimDataSet)
        ' Without this call the clone's typed properties would not refer to the tables in the
        ' clone's Tables collection.
        cln.InitVars()
        Return cln
    End Function

    Private Sub InitClass()
        ' DataSetName and Namespace name the set and its XML namespace when the set is written to
        ' or read from XML.
        Me.DataSetName = "TransSimDataSet"
        Me.Namespace = "http://tempuri.org/TransSimDataSet.xsd"
        ' With EnforceConstraints on, each unique key that SetPrimaryKey adds is checked whenever
        ' a row is added or its key changes. A second tblModel row with ID 3, for example, raises
        ' a ConstraintException and is not stored.
        Me.EnforceConstraints = True
        ' IncludeSchema makes a serialized copy of the set carry its schema together with the
        ' data.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Tables are added in a fixed order, so Tables(0) is tblModel and Tables(11) is
        ' tblPrecipitation. Each typed table's own constructor builds its columns and key.
        Me.tabletblModel = New tblModelDataTable()
        MyBase.Tables.Add(Me.tabletblModel)
        Me.tabletblLayer = New tblLayerDataTable()
        MyBase.Tables.Add(Me.tabletblLayer)
        Me.tabletblSoilType = New tblSoilTypeDataTable()
        MyBase.Tables.Add(Me.tabletblSoilType)
        Me.tabletblGroundwater = New tblGroundwaterDataTable()
        MyBase.Tables.Add(Me.tabletblGroundwater)
        Me.tabletblContamination = New tblContaminationDataTable()
        MyBase.Tables.Add(Me.tabletblContamination)
        Me.tabletblContaminationLayers = New tblContaminationLayersDataTable()
        MyBase.Tables.Add(Me.tabletblContaminationLayers)
        Me.tabletblPollutant = New tblPollutantDataTable()
        MyBase.Tables.Add(Me.tabletblPollutant)
        Me.tabletblPollutantName = New tblPollutantNameDataTable()
        MyBase.Tables.Add(Me.tabletblPollutantName)
        Me.tabletblConcType = New tblConcTypeDataTable()
        MyBase.Tables.Add(Me.tabletblConcType)
        Me.tabletblScenario = New tblScenarioDataTable()
        MyBase.Tables.Add(Me.tabletblScenario)
        Me.tabletblScenarioType = New tblScenarioTypeDataTable()
        MyBase.Tables.Add(Me.tabletblScenarioType)
        Me.tabletblPrecipitation = New tblPrecipitationDataTable()
        MyBase.Tables.Add(Me.tabletblPrecipitation)
        ' This runs after all twelve tables exist, so each table gets the handler exactly once. A
        ' table added to Tables later would not get it, because nothing else attaches the handler.
        For Each table As Global.System.Data.DataTable In MyBase.Tables
            AddHandler table.RowChanged, AddressOf RowChangedBackToOriginal
        Next
    End Sub

    ''' <summary>
    ''' Mono's bindings write a bound control's value back to its row whenever the control loses
    ''' the focus, edited or not. A row whose values all equal its original ones again counts as
    ''' unchanged, so only real edits ask to be saved.
    ''' </summary>
    Private Sub RowChangedBackToOriginal(ByVal sender As Object, ByVal e As Global.System.Data.DataRowChangeEventArgs)
        ' Only an edit of an existing row qualifies. Actions Add, Delete and Commit pass through
        ' unchanged. A row that was added and not yet accepted has no Original version, so it
        ' keeps its Added state here.
        If e.Action = Global.System.Data.DataRowAction.Change AndAlso e.Row.HasVersion(Global.System.Data.DataRowVersion.Original) Then
            For Each column As Global.System.Data.DataColumn In e.Row.Table.Columns
                ' Object.Equals compares the boxed values, so 2.5 against 2.5, or DBNull against
                ' DBNull, counts as equal. One differing column ends the check and leaves the row
                ' Modified. For example, LayerDepth that was 2.5 and is now 3 keeps the row
                ' Modified.
                If Not Object.Equals(e.Row(column, Global.System.Data.DataRowVersion.Original), e.Row(column)) Then Return
            Next
            ' AcceptChanges copies the current values into the Original version and sets the row
            ' to Unchanged, so HasChanges and GetChanges skip it. The call raises RowChanged again
            ' with Action Commit. The test above ignores that action, so the handler does not
            ' recurse.
            e.Row.AcceptChanges()
        End If
    End Sub

    ' After Clone the tables are new objects; the fields are looked up again by name.
    Friend Sub InitVars()
        ' CType of a missing table gives Nothing rather than failing, and the checks below allow
        ' for that. Each name must match the TableName set in that table's constructor.
        Me.tabletblModel = CType(MyBase.Tables("tblModel"), tblModelDataTable)
        Me.tabletblLayer = CType(MyBase.Tables("tblLayer"), tblLayerDataTable)
        Me.tabletblSoilType = CType(MyBase.Tables("tblSoilType"), tblSoilTypeDataTable)
        Me.tabletblGroundwater = CType(MyBase.Tables("tblGroundwater"), tblGroundwaterDataTable)
        Me.tabletblContamination = CType(MyBase.Tables("tblContamination"), tblContaminationDataTable)
        Me.tabletblContaminationLayers = CType(MyBase.Tables("tblContaminationLayers"), tblContaminationLayersDataTable)
        Me.tabletblPollutant = CType(MyBase.Tables("tblPollutant"), tblPollutantDataTable)
        Me.tabletblPollutantName = CType(MyBase.Tables("tblPollutantName"), tblPollutantNameDataTable)
        Me.tabletblConcType = CType(MyBase.Tables("tblConcType"), tblConcTypeDataTable)
        Me.tabletblScenario = CType(MyBase.Tables("tblScenario"), tblScenarioDataTable)
        Me.tabletblScenarioType = CType(MyBase.Tables("tblScenarioType"), tblScenarioTypeDataTable)
        Me.tabletblPrecipitation = CType(MyBase.Tables("tblPrecipitation"), tblPrecipitationDataTable)
        ' Only the six tables that cache column fields have their own InitVars. The other six read
        ' their columns by name or position and have nothing to rebind.
        If (Not (Me.tabletblModel) Is Nothing) Then Me.tabletblModel.InitVars()
        If (Not (Me.tabletblSoilType) Is Nothing) Then Me.tabletblSoilType.InitVars()
        If (Not (Me.tabletblGroundwater) Is Nothing) Then Me.tabletblGroundwater.InitVars()
        If (Not (Me.tabletblContamination) Is Nothing) Then Me.tabletblContamination.InitVars()
        If (Not (Me.tabletblPollutant) Is Nothing) Then Me.tabletblPollutant.InitVars()
        If (Not (Me.tabletblScenario) Is Nothing) Then Me.tabletblScenario.InitVars()
    End Sub

    ' Adds a column of the given name and type to a table.
    Private Shared Function NewColumn(ByVal table As Global.System.Data.DataTable, ByVal name As String, ByVal type As Global.System.Type) As Global.System.Data.DataColumn
        ' With no expression and MappingType.Element, the column is a plain stored value, written
        ' as an XML element. Columns are appended, so the call order in each table constructor
        ' fixes the positions that ItemArray and positional Rows.Add rely on.
        Dim column As New Global.System.Data.DataColumn(name, type, Nothing, Global.System.Data.MappingType.Element)
        table.Columns.Add(column)
        Return column
    End Function

    ' Makes the ID column the table's primary key (used by FindByID).
    Private Shared Sub SetPrimaryKey(ByVal table As Global.System.Data.DataTable, ByVal idColumn As Global.System.Data.DataColumn)
        ' A UniqueConstraint flagged as primary key also sets the table's PrimaryKey, which
        ' Rows.Find in the FindByID methods needs. The name Constraint1 only has to be unique
        ' within one table, so every keyed table can reuse it.
        table.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {idColumn}, True))
        ' A key column may hold neither DBNull nor a repeated value. Adding a row whose ID is
        ' DBNull fails, and under EnforceConstraints so does adding a duplicate.
        idColumn.AllowDBNull = False
        idColumn.Unique = True
    End Sub

    '''<summary>Models: name and description; ID is the model's ID in every other table.</summary>
    Partial Public Class tblModelDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Column handles read by the typed properties of tblModelRow. InitVars refreshes them
        ''' after a Clone, because the cloned table has its own column objects.
        ''' </summary>
        Private columnModelName As Global.System.Data.DataColumn
        Private columnModelDescription As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tblModel"
            Me.BeginInit()
            ' Column positions are ModelName 0, ModelDescription 1 and ID 2. The key comes last,
            ' so rows added by position must put the ID third.
            Me.columnModelName = NewColumn(Me, "ModelName", GetType(String))
            Me.columnModelDescription = NewColumn(Me, "ModelDescription", GetType(String))
            Me.columnID = NewColumn(Me, "ID", GetType(Long))
            SetPrimaryKey(Me, Me.columnID)
            Me.EndInit()
        End Sub

        Friend ReadOnly Property ModelNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelName
            End Get
        End Property

        Friend ReadOnly Property ModelDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelDescription
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Looks the row up through the primary key. It returns Nothing when no row has that ID,
        ''' for example FindByID(7) on a table holding IDs 1 to 5.
        ''' </summary>
        Public Function FindByID(ByVal ID As Long) As tblModelRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblModelRow)
        End Function

        ''' <summary>
        ''' DataTable.Clone copies columns and constraints without rows. InitVars then binds the
        ''' fields to the clone's columns, which are other objects than this table's.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblModelDataTable = CType(MyBase.Clone, tblModelDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Clone and Copy call CreateInstance to make the new table. The result is therefore a
        ''' tblModelDataTable, and the CType in Clone succeeds.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblModelDataTable()
        End Function

        ''' <summary>
        ''' Columns are looked up by name. A missing name leaves its field Nothing, and the typed
        ''' row property that uses it would then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnModelName = MyBase.Columns("ModelName")
            Me.columnModelDescription = MyBase.Columns("ModelDescription")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        ''' <summary>
        ''' Every row this table creates, through NewRow or while being filled, is a tblModelRow, so
        ''' any row from it can be cast to the typed class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblModelRow(builder)
        End Function

        ''' <summary>
        ''' Tells the table which row class to use for the row arrays it builds, such as the result
        ''' of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblModelRow)
        End Function
    End Class

    '''<summary>Soil layers of the models: a layer reaches from the depth of the one above down to LayerDepth.</summary>
    Partial Public Class tblLayerDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' tblLayer has no typed column fields and no primary key. Rows are read by column name or
        ''' position, and no unique constraint is set on ID.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblLayer"
            Me.BeginInit()
            ' Column positions are IDModel 0, LayerDepth 1, LayerFoc 2, LayerKd 3, LayerK 4,
            ' IDSoilType 5 and ID 6. This is the same order as the object array in AddtblLayerRow.
            NewColumn(Me, "IDModel", GetType(Long))
            NewColumn(Me, "LayerDepth", GetType(Double))
            NewColumn(Me, "LayerFoc", GetType(Double))
            NewColumn(Me, "LayerKd", GetType(Double))
            NewColumn(Me, "LayerK", GetType(Double))
            NewColumn(Me, "IDSoilType", GetType(Long))
            NewColumn(Me, "ID", GetType(Long))
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Builds a row from seven values in column order and appends it. Rows.Add raises
        ''' RowChanged with Action Add, which RowChangedBackToOriginal lets pass, so the row stays
        ''' Added.
        ''' </summary>
        Public Function AddtblLayerRow(ByVal IDModel As Long, ByVal LayerDepth As Double, ByVal LayerFoc As Double, ByVal LayerKd As Double, ByVal LayerK As Double, ByVal IDSoilType As Long, ByVal ID As Long) As tblLayerRow
            Dim rowtblLayerRow As tblLayerRow = CType(Me.NewRow, tblLayerRow)
            ' ItemArray assigns by position, so the array must follow the column order.
            ' AddtblLayerRow(1, 2.5, 0.01, 0, 1E-05, 4, 10) gives IDModel 1, LayerDepth 2.5,
            ' IDSoilType 4 and ID 10.
            rowtblLayerRow.ItemArray = New Object() {IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID}
            Me.Rows.Add(rowtblLayerRow)
            Return rowtblLayerRow
        End Function

        ''' <summary>
        ''' Lets Clone and Copy create a tblLayerDataTable. No InitVars follows, because the table
        ''' keeps no column fields.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblLayerDataTable()
        End Function

        ''' <summary>
        ''' NewRow therefore returns a tblLayerRow, which is what the CType in AddtblLayerRow
        ''' expects.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblLayerRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblLayerRow)
        End Function
    End Class

    '''<summary>Soil types (USCS classes) with their hydraulic properties; PERMEABILI in m/s.</summary>
    Partial Public Class tblSoilTypeDataTable
        Inherits Global.System.Data.DataTable

        Private columnUSCS As Global.System.Data.DataColumn
        Private columnPERMEABILI As Global.System.Data.DataColumn
        Private columnPOROSITY As Global.System.Data.DataColumn
        Private columnDENSITY As Global.System.Data.DataColumn
        Private columnSO As Global.System.Data.DataColumn
        Private columnSF As Global.System.Data.DataColumn
        Private columnFK As Global.System.Data.DataColumn
        Private columnH As Global.System.Data.DataColumn
        Private columnVAN_GENUCH As Global.System.Data.DataColumn

        ''' <summary>
        ''' Builds the soil type columns with ID last. Description has no field, so it is reached
        ''' only by name or position.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblSoilType"
            Me.BeginInit()
            ' Column positions are USCS 0, PERMEABILI 1, POROSITY 2, DENSITY 3, SO 4, SF 5, FK 6,
            ' H 7, VAN_GENUCH 8, Description 9 and ID 10.
            Me.columnUSCS = NewColumn(Me, "USCS", GetType(String))
            Me.columnPERMEABILI = NewColumn(Me, "PERMEABILI", GetType(Double))
            Me.columnPOROSITY = NewColumn(Me, "POROSITY", GetType(Double))
            Me.columnDENSITY = NewColumn(Me, "DENSITY", GetType(Double))
            Me.columnSO = NewColumn(Me, "SO", GetType(Double))
            Me.columnSF = NewColumn(Me, "SF", GetType(Double))
            Me.columnFK = NewColumn(Me, "FK", GetType(Double))
            Me.columnH = NewColumn(Me, "H", GetType(Double))
            Me.columnVAN_GENUCH = NewColumn(Me, "VAN_GENUCH", GetType(Double))
            NewColumn(Me, "Description", GetType(String))
            Dim columnID As Global.System.Data.DataColumn = NewColumn(Me, "ID", GetType(Long))
            ' A soil type added in the database dialog gets the next free ID.
            columnID.AutoIncrement = True
            ' With seed 1 and step 1, the first new row of an empty table gets ID 1. When rows
            ' with IDs are added, the column's counter moves past the highest one, so after IDs 1
            ' to 12 a new row gets 13.
            columnID.AutoIncrementSeed = 1
            columnID.AutoIncrementStep = 1
            ' The key is set after AutoIncrement, so FindByID works and generated IDs are checked
            ' for uniqueness like loaded ones.
            SetPrimaryKey(Me, columnID)
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Friend accessors through which tblSoilTypeRow reaches its columns. Only the nine cached
        ''' properties have them; Description and ID do not.
        ''' </summary>
        Friend ReadOnly Property USCSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSCS
            End Get
        End Property

        Friend ReadOnly Property PERMEABILIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERMEABILI
            End Get
        End Property

        Friend ReadOnly Property POROSITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOROSITY
            End Get
        End Property

        Friend ReadOnly Property DENSITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDENSITY
            End Get
        End Property

        Friend ReadOnly Property SOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSO
            End Get
        End Property

        Friend ReadOnly Property SFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSF
            End Get
        End Property

        Friend ReadOnly Property FKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFK
            End Get
        End Property

        Friend ReadOnly Property HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnH
            End Get
        End Property

        Friend ReadOnly Property VAN_GENUCHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAN_GENUCH
            End Get
        End Property

        ''' <summary>
        ''' Returns the soil type with that ID, or Nothing when none has it. The caller must check
        ''' for Nothing before reading the row.
        ''' </summary>
        Public Function FindByID(ByVal ID As Long) As tblSoilTypeRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblSoilTypeRow)
        End Function

        ''' <summary>
        ''' As for tblModel, the clone's column fields are rebound by InitVars before it is
        ''' returned.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSoilTypeDataTable = CType(MyBase.Clone, tblSoilTypeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSoilTypeDataTable()
        End Function

        ''' <summary>
        ''' Rebinds the nine cached fields by name. Description and ID are not cached, so they need
        ''' no rebinding.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnUSCS = MyBase.Columns("USCS")
            Me.columnPERMEABILI = MyBase.Columns("PERMEABILI")
            Me.columnPOROSITY = MyBase.Columns("POROSITY")
            Me.columnDENSITY = MyBase.Columns("DENSITY")
            Me.columnSO = MyBase.Columns("SO")
            Me.columnSF = MyBase.Columns("SF")
            Me.columnFK = MyBase.Columns("FK")
            Me.columnH = MyBase.Columns("H")
            Me.columnVAN_GENUCH = MyBase.Columns("VAN_GENUCH")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSoilTypeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSoilTypeRow)
        End Function
    End Class

    '''<summary>Aquifer of each model (ID = model ID): soil type, gradient, foc, Kd, mixing zone, degradation, velocity.</summary>
    Partial Public Class tblGroundwaterDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Fields read by tblGroundwaterRow. The ID column is kept only as a local in the
        ''' constructor, since it is needed just for the key.
        ''' </summary>
        Private columnIDSoilType As Global.System.Data.DataColumn
        Private columnGWI As Global.System.Data.DataColumn
        Private columnGWFoc As Global.System.Data.DataColumn
        Private columnGWKd As Global.System.Data.DataColumn
        Private columnGWMixZone As Global.System.Data.DataColumn
        Private columnGWWk As Global.System.Data.DataColumn
        Private columnGWv As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tblGroundwater"
            Me.BeginInit()
            columnIDSoilType = NewColumn(Me, "IDSoilType", GetType(Long))
            Me.columnGWI = NewColumn(Me, "GWI", GetType(Double))
            Me.columnGWFoc = NewColumn(Me, "GWFoc", GetType(Double))
            Me.columnGWKd = NewColumn(Me, "GWKd", GetType(Double))
            Me.columnGWMixZone = NewColumn(Me, "GWMixZone", GetType(Double))
            Me.columnGWWk = NewColumn(Me, "GWWk", GetType(Double))
            ' ID comes before GWv, so GWv is last. Positions are IDSoilType 0, GWI 1, GWFoc 2,
            ' GWKd 3, GWMixZone 4, GWWk 5, ID 6 and GWv 7, and rows added by position must follow
            ' this order.
            Dim columnID As Global.System.Data.DataColumn = NewColumn(Me, "ID", GetType(Long))
            Me.columnGWv = NewColumn(Me, "GWv", GetType(Double))
            ' Keyed on ID, so the table holds at most one groundwater row per ID, and a duplicate
            ' is rejected on add.
            SetPrimaryKey(Me, columnID)
            Me.EndInit()
        End Sub

        Friend ReadOnly Property IDSoilTypeColumn() As Global.System.Data.DataColumn
            Get
                Return columnIDSoilType
            End Get
        End Property

        Friend ReadOnly Property GWIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGWI
            End Get
        End Property

        Friend ReadOnly Property GWFocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGWFoc
            End Get
        End Property

        Friend ReadOnly Property GWKdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGWKd
            End Get
        End Property

        Friend ReadOnly Property GWMixZoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGWMixZone
            End Get
        End Property

        Friend ReadOnly Property GWWkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGWWk
            End Get
        End Property

        Friend ReadOnly Property GWvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGWv
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing when no row has the given ID.
        ''' </summary>
        Public Function FindByID(ByVal ID As Long) As tblGroundwaterRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblGroundwaterRow)
        End Function

        ''' <summary>
        ''' The clone gets its own column objects, and InitVars binds the seven fields to them.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblGroundwaterDataTable = CType(MyBase.Clone, tblGroundwaterDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblGroundwaterDataTable()
        End Function

        ''' <summary>
        ''' Looks up the same seven columns by name that the constructor created.
        ''' </summary>
        Friend Sub InitVars()
            columnIDSoilType = MyBase.Columns("IDSoilType")
            Me.columnGWI = MyBase.Columns("GWI")
            Me.columnGWFoc = MyBase.Columns("GWFoc")
            Me.columnGWKd = MyBase.Columns("GWKd")
            Me.columnGWMixZone = MyBase.Columns("GWMixZone")
            Me.columnGWWk = MyBase.Columns("GWWk")
            Me.columnGWv = MyBase.Columns("GWv")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblGroundwaterRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblGroundwaterRow)
        End Function
    End Class

    '''<summary>Contamination of each model (ID = model ID): concentration in precipitation, area, pollutant.</summary>
    Partial Public Class tblContaminationDataTable
        Inherits Global.System.Data.DataTable

        Private columnContPrecipitation As Global.System.Data.DataColumn
        Private columnContArea As Global.System.Data.DataColumn
        Private columnIDPollutant As Global.System.Data.DataColumn

        ''' <summary>
        ''' Column positions are ContPrecipitation 0, ContArea 1, IDPollutant 2 and ID 3.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblContamination"
            Me.BeginInit()
            Me.columnContPrecipitation = NewColumn(Me, "ContPrecipitation", GetType(Double))
            Me.columnContArea = NewColumn(Me, "ContArea", GetType(Double))
            columnIDPollutant = NewColumn(Me, "IDPollutant", GetType(Long))
            Dim columnID As Global.System.Data.DataColumn = NewColumn(Me, "ID", GetType(Long))
            ' Keyed on ID, so there is at most one contamination row per ID.
            SetPrimaryKey(Me, columnID)
            Me.EndInit()
        End Sub

        Friend ReadOnly Property ContPrecipitationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContPrecipitation
            End Get
        End Property

        Friend ReadOnly Property ContAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContArea
            End Get
        End Property

        Friend ReadOnly Property IDPollutantColumn() As Global.System.Data.DataColumn
            Get
                Return columnIDPollutant
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing when no row has the given ID.
        ''' </summary>
        Public Function FindByID(ByVal ID As Long) As tblContaminationRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblContaminationRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblContaminationDataTable = CType(MyBase.Clone, tblContaminationDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblContaminationDataTable()
        End Function

        ''' <summary>
        ''' Rebinds the three cached fields; ID needs none because no property reads it.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnContPrecipitation = MyBase.Columns("ContPrecipitation")
            Me.columnContArea = MyBase.Columns("ContArea")
            columnIDPollutant = MyBase.Columns("IDPollutant")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblContaminationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblContaminationRow)
        End Function
    End Class

    '''<summary>Contaminated depth ranges of the models with their concentration and its type (tblConcType).</summary>
    Partial Public Class tblContaminationLayersDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' No typed fields and no key. Column positions are IDModel 0, ContFrom 1, ContTo 2,
        ''' ContConcValue 3, IDConcType 4 and ID 5.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblContaminationLayers"
            Me.BeginInit()
            NewColumn(Me, "IDModel", GetType(Long))
            NewColumn(Me, "ContFrom", GetType(Double))
            NewColumn(Me, "ContTo", GetType(Double))
            NewColumn(Me, "ContConcValue", GetType(Double))
            NewColumn(Me, "IDConcType", GetType(Long))
            NewColumn(Me, "ID", GetType(Long))
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Works like AddtblLayerRow: the values are set by position, then the row is appended in
        ''' the Added state. AddtblContaminationLayersRow(1, 0, 2, 50, 2, 8) gives ContFrom 0,
        ''' ContTo 2, ContConcValue 50, IDConcType 2 (ContaminantTypes.Water) and ID 8.
        ''' </summary>
        Public Function AddtblContaminationLayersRow(ByVal IDModel As Long, ByVal ContFrom As Double, ByVal ContTo As Double, ByVal ContConcValue As Double, ByVal IDConcType As Long, ByVal ID As Long) As tblContaminationLayersRow
            Dim rowtblContaminationLayersRow As tblContaminationLayersRow = CType(Me.NewRow, tblContaminationLayersRow)
            rowtblContaminationLayersRow.ItemArray = New Object() {IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID}
            Me.Rows.Add(rowtblContaminationLayersRow)
            Return rowtblContaminationLayersRow
        End Function

        ''' <summary>
        ''' Lets Clone and Copy create a tblContaminationLayersDataTable. With no cached columns,
        ''' nothing has to be rebound.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblContaminationLayersDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblContaminationLayersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblContaminationLayersRow)
        End Function
    End Class

    '''<summary>Pollutants: names (Deutsch is column 4), CAS, molar mass g/mol, solubility mg/l,
    '''Kh dimensionless (Ca/Cw), Koc l/kg, Kd l/kg, half-life d.</summary>
    Partial Public Class tblPollutantDataTable
        Inherits Global.System.Data.DataTable

        Private columnMasseMoleculaire As Global.System.Data.DataColumn
        Private columnSolubility As Global.System.Data.DataColumn
        Private columnKh As Global.System.Data.DataColumn
        Private columnKoc As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tblPollutant"
            Me.BeginInit()
            ' Unlike the other keyed tables, ID comes first here. Positions are ID 0, CAS 1,
            ' MasseMoleculaire 2, Francais 3, Deutsch 4, Solubility 5, Kh 6, Koc 7, Kd 8 and
            ' HalfLife 9.
            Dim columnID As Global.System.Data.DataColumn = NewColumn(Me, "ID", GetType(Long))
            NewColumn(Me, "CAS", GetType(String))
            Me.columnMasseMoleculaire = NewColumn(Me, "MasseMoleculaire", GetType(Double))
            NewColumn(Me, "Francais", GetType(String))
            NewColumn(Me, "Deutsch", GetType(String))
            Me.columnSolubility = NewColumn(Me, "Solubility", GetType(Double))
            Me.columnKh = NewColumn(Me, "Kh", GetType(Double))
            Me.columnKoc = NewColumn(Me, "Koc", GetType(Double))
            ' Kd and HalfLife have no typed field or property. They are read by name or position
            ' as plain objects, so a DBNull there causes no cast at read time.
            NewColumn(Me, "Kd", GetType(Double))
            NewColumn(Me, "HalfLife", GetType(Double))
            ' The key is added after all columns, so position 0 stays the key and FindByID works.
            SetPrimaryKey(Me, columnID)
            Me.EndInit()
        End Sub

        Friend ReadOnly Property MasseMoleculaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMasseMoleculaire
            End Get
        End Property

        Friend ReadOnly Property SolubilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSolubility
            End Get
        End Property

        Friend ReadOnly Property KhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKh
            End Get
        End Property

        Friend ReadOnly Property KocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKoc
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing when no pollutant has the given ID.
        ''' </summary>
        Public Function FindByID(ByVal ID As Long) As tblPollutantRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblPollutantRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblPollutantDataTable = CType(MyBase.Clone, tblPollutantDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblPollutantDataTable()
        End Function

        ''' <summary>
        ''' Rebinds the four cached fields; CAS, the name columns, Kd and HalfLife are not cached.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnMasseMoleculaire = MyBase.Columns("MasseMoleculaire")
            Me.columnSolubility = MyBase.Columns("Solubility")
            Me.columnKh = MyBase.Columns("Kh")
            Me.columnKoc = MyBase.Columns("Koc")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblPollutantRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblPollutantRow)
        End Function
    End Class

    '''<summary>Pollutant names in four languages (as tblPollutantNameTableAdapter reads them).</summary>
    Partial Public Class tblPollutantNameDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' No key and no typed rows. Column positions are english 0, deutsch 1, francais 2,
        ''' italiano 3 and ID 4.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblPollutantName"
            Me.BeginInit()
            NewColumn(Me, "english", GetType(String))
            NewColumn(Me, "deutsch", GetType(String))
            NewColumn(Me, "francais", GetType(String))
            NewColumn(Me, "italiano", GetType(String))
            NewColumn(Me, "ID", GetType(Long))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblPollutantNameDataTable()
        End Function
    End Class

    '''<summary>Concentration types; the IDs are the values of ContaminantTypes (0 total, 1 sorbed, 2 water, 3 air).</summary>
    Partial Public Class tblConcTypeDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Column positions are ID 0 and ConcType 1. No key is set, so a type's row is found by
        ''' scanning or Select, not by Find.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblConcType"
            Me.BeginInit()
            NewColumn(Me, "ID", GetType(Long))
            NewColumn(Me, "ConcType", GetType(String))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblConcTypeDataTable()
        End Function
    End Class

    '''<summary>Scenario of each model (ID = model ID); columns in the order AddNewModel adds them.</summary>
    Partial Public Class tblScenarioDataTable
        Inherits Global.System.Data.DataTable

        Private columnScePrecipitaton As Global.System.Data.DataColumn
        Private columnSceInfiltration As Global.System.Data.DataColumn
        Private columnSceTime As Global.System.Data.DataColumn
        Private columnSceXobs As Global.System.Data.DataColumn
        Private columnSceYobs As Global.System.Data.DataColumn
        Private columnSceZobs As Global.System.Data.DataColumn
        Private columnScePrecision As Global.System.Data.DataColumn
        Private columnScePreferentialFlux As Global.System.Data.DataColumn
        Private columnScePFInfiltration As Global.System.Data.DataColumn
        Private columnScePFSoil As Global.System.Data.DataColumn
        Private columnScePFLayerName As Global.System.Data.DataColumn
        Private columnScePFFluxFoc As Global.System.Data.DataColumn
        Private columnScePFFluxKd As Global.System.Data.DataColumn
        Private columnSceDiffusionUpwards As Global.System.Data.DataColumn
        Private columnSceName As Global.System.Data.DataColumn
        Private columnIDSceType As Global.System.Data.DataColumn

        ''' <summary>
        ''' Eighteen columns: ScePrecipitaton 0 through SceName 14, then IDSceType 15, ID 16 and
        ''' Site 17. Positional adds must match this order.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblScenario"
            Me.BeginInit()
            Me.columnScePrecipitaton = NewColumn(Me, "ScePrecipitaton", GetType(Double))
            Me.columnSceInfiltration = NewColumn(Me, "SceInfiltration", GetType(Double))
            Me.columnSceTime = NewColumn(Me, "SceTime", GetType(Double))
            Me.columnSceXobs = NewColumn(Me, "SceXobs", GetType(Double))
            Me.columnSceYobs = NewColumn(Me, "SceYobs", GetType(Double))
            Me.columnSceZobs = NewColumn(Me, "SceZobs", GetType(Double))
            ' ScePrecision, ScePreferentialFlux and SceDiffusionUpwards are Boolean. Their typed
            ' getters cast the stored value, so these columns must not be DBNull when read through
            ' the properties.
            Me.columnScePrecision = NewColumn(Me, "ScePrecision", GetType(Boolean))
            Me.columnScePreferentialFlux = NewColumn(Me, "ScePreferentialFlux", GetType(Boolean))
            Me.columnScePFInfiltration = NewColumn(Me, "ScePFInfiltration", GetType(Double))
            Me.columnScePFSoil = NewColumn(Me, "ScePFSoil", GetType(Double))
            Me.columnScePFLayerName = NewColumn(Me, "ScePFLayerName", GetType(String))
            Me.columnScePFFluxFoc = NewColumn(Me, "ScePFFluxFoc", GetType(Double))
            Me.columnScePFFluxKd = NewColumn(Me, "ScePFFluxKd", GetType(Double))
            Me.columnSceDiffusionUpwards = NewColumn(Me, "SceDiffusionUpwards", GetType(Boolean))
            Me.columnSceName = NewColumn(Me, "SceName", GetType(String))
            columnIDSceType = NewColumn(Me, "IDSceType", GetType(Long))
            Dim columnID As Global.System.Data.DataColumn = NewColumn(Me, "ID", GetType(Long))
            ' Site is the last column and holds a Long, unlike the Site text column of
            ' tblPrecipitation. It has no cached field and is read by name.
            NewColumn(Me, "Site", GetType(Long))
            ' Keyed on ID, so FindByID returns at most one scenario per ID.
            SetPrimaryKey(Me, columnID)
            Me.EndInit()
        End Sub

        Friend ReadOnly Property ScePrecipitatonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePrecipitaton
            End Get
        End Property

        Friend ReadOnly Property SceInfiltrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceInfiltration
            End Get
        End Property

        Friend ReadOnly Property SceTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceTime
            End Get
        End Property

        Friend ReadOnly Property SceXobsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceXobs
            End Get
        End Property

        Friend ReadOnly Property SceYobsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceYobs
            End Get
        End Property

        Friend ReadOnly Property SceZobsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceZobs
            End Get
        End Property

        Friend ReadOnly Property ScePrecisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePrecision
            End Get
        End Property

        Friend ReadOnly Property ScePreferentialFluxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePreferentialFlux
            End Get
        End Property

        Friend ReadOnly Property ScePFInfiltrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePFInfiltration
            End Get
        End Property

        Friend ReadOnly Property ScePFSoilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePFSoil
            End Get
        End Property

        Friend ReadOnly Property ScePFLayerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePFLayerName
            End Get
        End Property

        Friend ReadOnly Property ScePFFluxFocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePFFluxFoc
            End Get
        End Property

        Friend ReadOnly Property ScePFFluxKdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScePFFluxKd
            End Get
        End Property

        Friend ReadOnly Property SceDiffusionUpwardsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceDiffusionUpwards
            End Get
        End Property

        Friend ReadOnly Property SceNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSceName
            End Get
        End Property

        Friend ReadOnly Property IDSceTypeColumn() As Global.System.Data.DataColumn
            Get
                Return columnIDSceType
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing when no scenario has the given ID.
        ''' </summary>
        Public Function FindByID(ByVal ID As Long) As tblScenarioRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblScenarioRow)
        End Function

        ''' <summary>
        ''' Clones the columns without rows, then InitVars rebinds the sixteen cached fields.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblScenarioDataTable = CType(MyBase.Clone, tblScenarioDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblScenarioDataTable()
        End Function

        ''' <summary>
        ''' Rebinds the sixteen cached fields; ID and Site are not cached.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnScePrecipitaton = MyBase.Columns("ScePrecipitaton")
            Me.columnSceInfiltration = MyBase.Columns("SceInfiltration")
            Me.columnSceTime = MyBase.Columns("SceTime")
            Me.columnSceXobs = MyBase.Columns("SceXobs")
            Me.columnSceYobs = MyBase.Columns("SceYobs")
            Me.columnSceZobs = MyBase.Columns("SceZobs")
            Me.columnScePrecision = MyBase.Columns("ScePrecision")
            Me.columnScePreferentialFlux = MyBase.Columns("ScePreferentialFlux")
            Me.columnScePFInfiltration = MyBase.Columns("ScePFInfiltration")
            Me.columnScePFSoil = MyBase.Columns("ScePFSoil")
            Me.columnScePFLayerName = MyBase.Columns("ScePFLayerName")
            Me.columnScePFFluxFoc = MyBase.Columns("ScePFFluxFoc")
            Me.columnScePFFluxKd = MyBase.Columns("ScePFFluxKd")
            Me.columnSceDiffusionUpwards = MyBase.Columns("SceDiffusionUpwards")
            Me.columnSceName = MyBase.Columns("SceName")
            columnIDSceType = MyBase.Columns("IDSceType")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblScenarioRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblScenarioRow)
        End Function
    End Class

    '''<summary>Scenario types; the IDs are the values of ContaminantSource (0 infiltration, 1 diffusion).</summary>
    Partial Public Class tblScenarioTypeDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Column positions are ID 0 and SceTypeName 1. No key is set, so lookups scan the rows.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblScenarioType"
            Me.BeginInit()
            NewColumn(Me, "ID", GetType(Long))
            NewColumn(Me, "SceTypeName", GetType(String))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblScenarioTypeDataTable()
        End Function
    End Class

    '''<summary>Precipitation sites; Postcode and Precipitation (mm/a) are text with a maximum length,
    '''Summary is the list text that the adapter's FillBy computes.</summary>
    Partial Public Class tblPrecipitationDataTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' ID counts up from 1 for new rows, but no primary key or unique constraint is set on it,
        ''' so there is no FindByID here.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblPrecipitation"
            Me.BeginInit()
            Dim columnID As Global.System.Data.DataColumn = NewColumn(Me, "ID", GetType(Long))
            ' A site added in the database dialog gets the next free ID.
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = 1
            columnID.AutoIncrementStep = 1
            ' MaxLength only limits string columns. Assigning a longer value, such as a
            ' five-character postcode, raises an ArgumentException when it is set.
            NewColumn(Me, "Postcode", GetType(String)).MaxLength = 4
            NewColumn(Me, "Municipality", GetType(String)).MaxLength = 255
            NewColumn(Me, "Site", GetType(String)).MaxLength = 255
            ' Precipitation is stored as text of at most four characters, so "1250" fits but
            ' "12500" is rejected.
            NewColumn(Me, "Precipitation", GetType(String)).MaxLength = 4
            ' Summary has no length limit and no expression, so the DataTable does not compute it;
            ' it holds whatever text is written into it.
            NewColumn(Me, "Summary", GetType(String))
            Me.EndInit()
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblPrecipitationDataTable()
        End Function
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblModelRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The row's table, cast once in the constructor so each property can reach the typed
        ''' column handles without casting Me.Table again.
        ''' </summary>
        Private tabletblModel As tblModelDataTable

        ''' <summary>
        ''' Friend, so rows come only from the table through NewRowFromBuilder, and Me.Table is
        ''' already set when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblModel = CType(Me.Table, tblModelDataTable)
        End Sub

        Public Property ModelName() As String
            Get
                ' CType of DBNull to String raises an InvalidCastException, so ModelName must have
                ' a value before it is read here.
                Return CType(Me(Me.tabletblModel.ModelNameColumn), String)
            End Get
            Set(ByVal value As String)
                ' Writing through the indexer raises RowChanged with Action Change. Setting a
                ' value back to the one last accepted lets RowChangedBackToOriginal return the row
                ' to Unchanged.
                Me(Me.tabletblModel.ModelNameColumn) = value
            End Set
        End Property

        Public Property ModelDescription() As String
            Get
                Return CType(Me(Me.tabletblModel.ModelDescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblModel.ModelDescriptionColumn) = value
            End Set
        End Property

        Public Property ID() As Long
            Get
                ' For a row in the table this cast succeeds, since the key column forbids DBNull.
                ' A detached row from NewRow still holds DBNull until ID is set.
                Return CType(Me(Me.tabletblModel.IDColumn), Long)
            End Get
            Set(ByVal value As Long)
                ' Setting an ID that another row of the table already has raises a
                ' ConstraintException while EnforceConstraints is on.
                Me(Me.tabletblModel.IDColumn) = value
            End Set
        End Property
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblLayerRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' tblLayerRow adds no typed properties. Its values are read and written through the
        ''' DataRow indexer by column name or position.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>Represents strongly named DataRow class. The soil properties are returned as stored,
    '''DBNull included: the simulation tests them with IsDBNull and estimates missing ones.</summary>
    Partial Public Class tblSoilTypeRow
        Inherits Global.System.Data.DataRow

        Private tabletblSoilType As tblSoilTypeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the owning table once, so the property getters below can reach its typed
            ' column handles.
            Me.tabletblSoilType = CType(Me.Table, tblSoilTypeDataTable)
        End Sub

        Public Property USCS() As String
            Get
                ' USCS is cast to String, so a DBNull value raises an InvalidCastException here.
                Return CType(Me(Me.tabletblSoilType.USCSColumn), String)
            End Get
            Set(ByVal value As String)
                ' Setting USCS raises RowChanged with Action Change, as every indexer write does.
                Me(Me.tabletblSoilType.USCSColumn) = value
            End Set
        End Property

        Public ReadOnly Property PERMEABILI() As Object
            Get
                ' Returns the stored object without a cast, so a missing value comes back as
                ' DBNull.Value. A caller converting it with CDbl must test IsDBNull first.
                Return Me(Me.tabletblSoilType.PERMEABILIColumn)
            End Get
        End Property

        Public ReadOnly Property POROSITY() As Object
            Get
                Return Me(Me.tabletblSoilType.POROSITYColumn)
            End Get
        End Property

        Public ReadOnly Property DENSITY() As Object
            Get
                Return Me(Me.tabletblSoilType.DENSITYColumn)
            End Get
        End Property

        Public ReadOnly Property SO() As Object
            Get
                Return Me(Me.tabletblSoilType.SOColumn)
            End Get
        End Property

        Public ReadOnly Property SF() As Object
            Get
                Return Me(Me.tabletblSoilType.SFColumn)
            End Get
        End Property

        Public ReadOnly Property FK() As Object
            Get
                ' FK, like the other soil values, has no setter, so these columns change only
                ' through the indexer or the adapters.
                Return Me(Me.tabletblSoilType.FKColumn)
            End Get
        End Property

        Public ReadOnly Property H() As Object
            Get
                Return Me(Me.tabletblSoilType.HColumn)
            End Get
        End Property

        Public ReadOnly Property VAN_GENUCH() As Object
            Get
                Return Me(Me.tabletblSoilType.VAN_GENUCHColumn)
            End Get
        End Property
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblGroundwaterRow
        Inherits Global.System.Data.DataRow

        Private tabletblGroundwater As tblGroundwaterDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the owning table once, so each getter reaches the cached column handles
            ' directly.
            Me.tabletblGroundwater = CType(Me.Table, tblGroundwaterDataTable)
        End Sub

        Public Property IDSoilType() As Long
            Get
                ' IDSoilType is cast to Long, so DBNull in the column raises an
                ' InvalidCastException on read.
                Return CType(Me(Me.tabletblGroundwater.IDSoilTypeColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tabletblGroundwater.IDSoilTypeColumn) = value
            End Set
        End Property

        Public Property GWI() As Double
            Get
                ' Every Double getter of this row casts the stored value the same way, so each
                ' groundwater column must hold a number before it is read through its property.
                Return CType(Me(Me.tabletblGroundwater.GWIColumn), Double)
            End Get
            Set(ByVal value As Double)
                ' The setters write through the indexer, so each raises RowChanged with Action
                ' Change and goes through RowChangedBackToOriginal.
                Me(Me.tabletblGroundwater.GWIColumn) = value
            End Set
        End Property

        Public Property GWFoc() As Double
            Get
                Return CType(Me(Me.tabletblGroundwater.GWFocColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblGroundwater.GWFocColumn) = value
            End Set
        End Property

        Public Property GWKd() As Double
            Get
                Return CType(Me(Me.tabletblGroundwater.GWKdColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblGroundwater.GWKdColumn) = value
            End Set
        End Property

        Public Property GWMixZone() As Double
            Get
                Return CType(Me(Me.tabletblGroundwater.GWMixZoneColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblGroundwater.GWMixZoneColumn) = value
            End Set
        End Property

        Public Property GWWk() As Double
            Get
                Return CType(Me(Me.tabletblGroundwater.GWWkColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblGroundwater.GWWkColumn) = value
            End Set
        End Property

        Public Property GWv() As Double
            Get
                ' GWv is the last column at position 7 but is reached here through its cached
                ' handle, so its position does not matter to this property.
                Return CType(Me(Me.tabletblGroundwater.GWvColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblGroundwater.GWvColumn) = value
            End Set
        End Property
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblContaminationRow
        Inherits Global.System.Data.DataRow

        Private tabletblContamination As tblContaminationDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the owning table once, so each getter reaches the cached column handles
            ' directly.
            Me.tabletblContamination = CType(Me.Table, tblContaminationDataTable)
        End Sub

        Public Property ContPrecipitation() As Double
            Get
                ' Cast to Double, so DBNull in ContPrecipitation raises an InvalidCastException.
                Return CType(Me(Me.tabletblContamination.ContPrecipitationColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblContamination.ContPrecipitationColumn) = value
            End Set
        End Property

        Public Property ContArea() As Double
            Get
                Return CType(Me(Me.tabletblContamination.ContAreaColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblContamination.ContAreaColumn) = value
            End Set
        End Property

        Public Property IDPollutant() As Long
            Get
                ' Cast to Long, so DBNull in IDPollutant raises an InvalidCastException; a value
                ' that is set can be passed to tblPollutantDataTable.FindByID.
                Return CType(Me(Me.tabletblContamination.IDPollutantColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tabletblContamination.IDPollutantColumn) = value
            End Set
        End Property
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblContaminationLayersRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' No typed properties: contamination layer values are read through the indexer by name or
        ''' position.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblPollutantRow
        Inherits Global.System.Data.DataRow

        Private tabletblPollutant As tblPollutantDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the owning table once, so each getter reaches the four cached columns
            ' directly.
            Me.tabletblPollutant = CType(Me.Table, tblPollutantDataTable)
        End Sub

        Public Property MasseMoleculaire() As Double
            Get
                ' Cast to Double, so DBNull in MasseMoleculaire raises an InvalidCastException;
                ' the same holds for Solubility, Kh and Koc below.
                Return CType(Me(Me.tabletblPollutant.MasseMoleculaireColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblPollutant.MasseMoleculaireColumn) = value
            End Set
        End Property

        Public Property Solubility() As Double
            Get
                Return CType(Me(Me.tabletblPollutant.SolubilityColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblPollutant.SolubilityColumn) = value
            End Set
        End Property

        Public Property Kh() As Double
            Get
                Return CType(Me(Me.tabletblPollutant.KhColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblPollutant.KhColumn) = value
            End Set
        End Property

        Public Property Koc() As Double
            Get
                Return CType(Me(Me.tabletblPollutant.KocColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblPollutant.KocColumn) = value
            End Set
        End Property
    End Class

    '''<summary>Represents strongly named DataRow class.</summary>
    Partial Public Class tblScenarioRow
        Inherits Global.System.Data.DataRow

        Private tabletblScenario As tblScenarioDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the owning table once, so each of the sixteen properties reaches its cached
            ' column directly.
            Me.tabletblScenario = CType(Me.Table, tblScenarioDataTable)
        End Sub

        Public Property ScePrecipitaton() As Double
            Get
                ' Cast to Double, so DBNull in ScePrecipitaton raises an InvalidCastException;
                ' each numeric getter of this row behaves the same way.
                Return CType(Me(Me.tabletblScenario.ScePrecipitatonColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.ScePrecipitatonColumn) = value
            End Set
        End Property

        Public Property SceInfiltration() As Double
            Get
                Return CType(Me(Me.tabletblScenario.SceInfiltrationColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.SceInfiltrationColumn) = value
            End Set
        End Property

        Public Property SceTime() As Double
            Get
                Return CType(Me(Me.tabletblScenario.SceTimeColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.SceTimeColumn) = value
            End Set
        End Property

        Public Property SceXobs() As Double
            Get
                Return CType(Me(Me.tabletblScenario.SceXobsColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.SceXobsColumn) = value
            End Set
        End Property

        Public Property SceYobs() As Double
            Get
                Return CType(Me(Me.tabletblScenario.SceYobsColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.SceYobsColumn) = value
            End Set
        End Property

        Public Property SceZobs() As Double
            Get
                Return CType(Me(Me.tabletblScenario.SceZobsColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.SceZobsColumn) = value
            End Set
        End Property

        Public Property ScePrecision() As Boolean
            Get
                ' Boolean cast: a stored True or False reads back unchanged, while DBNull raises
                ' an InvalidCastException.
                Return CType(Me(Me.tabletblScenario.ScePrecisionColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblScenario.ScePrecisionColumn) = value
            End Set
        End Property

        Public Property ScePreferentialFlux() As Boolean
            Get
                Return CType(Me(Me.tabletblScenario.ScePreferentialFluxColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblScenario.ScePreferentialFluxColumn) = value
            End Set
        End Property

        Public Property ScePFInfiltration() As Double
            Get
                Return CType(Me(Me.tabletblScenario.ScePFInfiltrationColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.ScePFInfiltrationColumn) = value
            End Set
        End Property

        Public Property ScePFSoil() As Double
            Get
                Return CType(Me(Me.tabletblScenario.ScePFSoilColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.ScePFSoilColumn) = value
            End Set
        End Property

        Public Property ScePFLayerName() As String
            Get
                ' Cast to String, so a DBNull layer name raises an InvalidCastException rather
                ' than returning Nothing.
                Return CType(Me(Me.tabletblScenario.ScePFLayerNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblScenario.ScePFLayerNameColumn) = value
            End Set
        End Property

        Public Property ScePFFluxFoc() As Double
            Get
                Return CType(Me(Me.tabletblScenario.ScePFFluxFocColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.ScePFFluxFocColumn) = value
            End Set
        End Property

        Public Property ScePFFluxKd() As Double
            Get
                Return CType(Me(Me.tabletblScenario.ScePFFluxKdColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblScenario.ScePFFluxKdColumn) = value
            End Set
        End Property

        Public Property SceDiffusionUpwards() As Boolean
            Get
                Return CType(Me(Me.tabletblScenario.SceDiffusionUpwardsColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblScenario.SceDiffusionUpwardsColumn) = value
            End Set
        End Property

        Public Property SceName() As String
            Get
                ' Cast to String, so SceName must hold a value before it is read here.
                Return CType(Me(Me.tabletblScenario.SceNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblScenario.SceNameColumn) = value
            End Set
        End Property

        Public Property IDSceType() As Long
            Get
                ' Cast to Long, so DBNull in IDSceType raises an InvalidCastException on read.
                Return CType(Me(Me.tabletblScenario.IDSceTypeColumn), Long)
            End Get
            Set(ByVal value As Long)
                ' Like every setter here, writing IDSceType raises RowChanged with Action Change,
                ' so restoring the accepted value marks the row Unchanged again.
                Me(Me.tabletblScenario.IDSceTypeColumn) = value
            End Set
        End Property
    End Class
End Class
