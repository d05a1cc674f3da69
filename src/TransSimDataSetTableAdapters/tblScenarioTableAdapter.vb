Option Strict Off
Option Explicit On

Namespace TransSimDataSetTableAdapters

    '''<summary>
    '''Scenario of each model (tblScenario, ID = model ID).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class tblScenarioTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created on first access to Adapter. It holds the 18-column mapping and the insert,
        ''' update and delete commands, and receives the select command only when Fill runs.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SQLite.SQLiteDataAdapter
        
        ''' <summary>
        ''' One connection object per instance. Every command in this class is bound to it, so they
        ''' all reach the database named in the settings.
        ''' </summary>
        Private _connection As Global.System.Data.SQLite.SQLiteConnection
        
        ''' <summary>
        ''' Holds a single select query, at index 0.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SQLite.SQLiteCommand
        
        ''' <summary>
        ''' True from the constructor. False makes Fill add rows to those already in the table
        ''' instead of replacing them.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Building the adapter also builds the connection, since InitAdapter reads Connection for
        ''' each of its three commands.
        ''' </summary>
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SQLite.SQLiteDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Created from the SQLiteConnectionString setting the first time a command or caller asks
        ''' for it. Later changes to the setting do not reach this instance.
        ''' </summary>
        Friend ReadOnly Property Connection() As Global.System.Data.SQLite.SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
        End Property
        
        ''' <summary>
        ''' Built on first use; Fill is its only reader here.
        ''' </summary>
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SQLite.SQLiteCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' Fill reads this on each call, so a change affects only later fills.
        ''' </summary>
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' SourceColumn ties the parameter to a DataTable column, so Update reads each row's value
        ''' itself. version chooses between the row's current values and those it had when loaded or
        ''' last accepted.
        ''' </summary>
        Private Shared Function NewParameter(ByVal name As String, ByVal type As Global.System.Data.DbType, ByVal column As String, ByVal version As Global.System.Data.DataRowVersion) As Global.System.Data.SQLite.SQLiteParameter
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = name
            param.DbType = type
            param.SourceColumn = column
            param.SourceVersion = version
            Return param
        End Function
        
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' Maps the default result-set name "Table" onto the typed tblScenario table. Columns
            ' are matched by name, so their order here, with ID near the end, does not affect
            ' filling.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "tblScenario"
            ' Each name must match both the database column and the typed table column exactly,
            ' including the spelling ScePrecipitaton. The same names appear in the SQL and
            ' parameters below.
            tableMapping.ColumnMappings.Add("ScePrecipitaton", "ScePrecipitaton")
            tableMapping.ColumnMappings.Add("SceInfiltration", "SceInfiltration")
            tableMapping.ColumnMappings.Add("SceTime", "SceTime")
            tableMapping.ColumnMappings.Add("SceXobs", "SceXobs")
            tableMapping.ColumnMappings.Add("SceYobs", "SceYobs")
            tableMapping.ColumnMappings.Add("SceZobs", "SceZobs")
            tableMapping.ColumnMappings.Add("ScePrecision", "ScePrecision")
            tableMapping.ColumnMappings.Add("ScePreferentialFlux", "ScePreferentialFlux")
            tableMapping.ColumnMappings.Add("ScePFInfiltration", "ScePFInfiltration")
            tableMapping.ColumnMappings.Add("ScePFSoil", "ScePFSoil")
            tableMapping.ColumnMappings.Add("ScePFLayerName", "ScePFLayerName")
            tableMapping.ColumnMappings.Add("ScePFFluxFoc", "ScePFFluxFoc")
            tableMapping.ColumnMappings.Add("ScePFFluxKd", "ScePFFluxKd")
            tableMapping.ColumnMappings.Add("SceDiffusionUpwards", "SceDiffusionUpwards")
            tableMapping.ColumnMappings.Add("SceName", "SceName")
            tableMapping.ColumnMappings.Add("IDSceType", "IDSceType")
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("Site", "Site")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Deleted rows expose only their Original version, so the stored row is found by the
            ' ID it had when loaded.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [tblScenario] WHERE ([ID] = @Original_ID)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(NewParameter("@Original_ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Original))
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' All 18 columns, ID included, come from the row and nothing is generated by this
            ' statement. ID must therefore be set on a new row before Update.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [tblScenario] ([ScePrecipitaton], [SceInfiltration], [SceTime], [SceXobs], [SceYobs], [SceZobs], [ScePrecision], [ScePreferentialFlux], [ScePFInfiltration], [ScePFSoil], [ScePFLayerName], [ScePFFluxFoc], [ScePFFluxKd], [SceDiffusionUpwards], [SceName], [IDSceType], [ID], [Site]) VALUES (@ScePrecipitaton, @SceInfiltration, @SceTime, @SceXobs, @SceYobs, @SceZobs, @ScePrecision, @ScePreferentialFlux, @ScePFInfiltration, @ScePFSoil, @ScePFLayerName, @ScePFFluxFoc, @ScePFFluxKd, @SceDiffusionUpwards, @SceName, @IDSceType, @ID, @Site)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Most settings go as Double. ScePrecision, ScePreferentialFlux and
            ' SceDiffusionUpwards go as Boolean; ScePFLayerName and SceName as String; IDSceType,
            ' ID and Site as Int64.
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePrecipitaton", Global.System.Data.DbType.Double, "ScePrecipitaton", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceInfiltration", Global.System.Data.DbType.Double, "SceInfiltration", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceTime", Global.System.Data.DbType.Double, "SceTime", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceXobs", Global.System.Data.DbType.Double, "SceXobs", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceYobs", Global.System.Data.DbType.Double, "SceYobs", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceZobs", Global.System.Data.DbType.Double, "SceZobs", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePrecision", Global.System.Data.DbType.Boolean, "ScePrecision", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePreferentialFlux", Global.System.Data.DbType.Boolean, "ScePreferentialFlux", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePFInfiltration", Global.System.Data.DbType.Double, "ScePFInfiltration", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePFSoil", Global.System.Data.DbType.Double, "ScePFSoil", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePFLayerName", Global.System.Data.DbType.String, "ScePFLayerName", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePFFluxFoc", Global.System.Data.DbType.Double, "ScePFFluxFoc", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ScePFFluxKd", Global.System.Data.DbType.Double, "ScePFFluxKd", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceDiffusionUpwards", Global.System.Data.DbType.Boolean, "SceDiffusionUpwards", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@SceName", Global.System.Data.DbType.String, "SceName", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@IDSceType", Global.System.Data.DbType.Int64, "IDSceType", Global.System.Data.DataRowVersion.Current))
            ' ID and Site use Int64 to match SQLite's 64-bit integers. A new row therefore needs
            ' its ID set before Update.
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@Site", Global.System.Data.DbType.Int64, "Site", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Rewrites every column of the matched row, not only the changed ones. Because ID is
            ' set from @ID and matched on @Original_ID, editing a row's ID from 2 to 4 turns the
            ' record stored under 2 into ID 4 in one statement.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [tblScenario] SET [ScePrecipitaton] = @ScePrecipitaton, [SceInfiltration] = @SceInfiltration, [SceTime] = @SceTime, [SceXobs] = @SceXobs, [SceYobs] = @SceYobs, [SceZobs] = @SceZobs, [ScePrecision] = @ScePrecision, [ScePreferentialFlux] = @ScePreferentialFlux, [ScePFInfiltration] = @ScePFInfiltration, [ScePFSoil] = @ScePFSoil, [ScePFLayerName] = @ScePFLayerName, [ScePFFluxFoc] = @ScePFFluxFoc, [ScePFFluxKd] = @ScePFFluxKd, [SceDiffusionUpwards] = @SceDiffusionUpwards, [SceName] = @SceName, [IDSceType] = @IDSceType, [ID] = @ID, [Site] = @Site WHERE ([ID] = @Original_ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' The parameter list mirrors the insert's 18 values in the same order, followed by one
            ' key parameter.
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePrecipitaton", Global.System.Data.DbType.Double, "ScePrecipitaton", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceInfiltration", Global.System.Data.DbType.Double, "SceInfiltration", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceTime", Global.System.Data.DbType.Double, "SceTime", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceXobs", Global.System.Data.DbType.Double, "SceXobs", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceYobs", Global.System.Data.DbType.Double, "SceYobs", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceZobs", Global.System.Data.DbType.Double, "SceZobs", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePrecision", Global.System.Data.DbType.Boolean, "ScePrecision", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePreferentialFlux", Global.System.Data.DbType.Boolean, "ScePreferentialFlux", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePFInfiltration", Global.System.Data.DbType.Double, "ScePFInfiltration", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePFSoil", Global.System.Data.DbType.Double, "ScePFSoil", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePFLayerName", Global.System.Data.DbType.String, "ScePFLayerName", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePFFluxFoc", Global.System.Data.DbType.Double, "ScePFFluxFoc", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ScePFFluxKd", Global.System.Data.DbType.Double, "ScePFFluxKd", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceDiffusionUpwards", Global.System.Data.DbType.Boolean, "SceDiffusionUpwards", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@SceName", Global.System.Data.DbType.String, "SceName", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@IDSceType", Global.System.Data.DbType.Int64, "IDSceType", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Site", Global.System.Data.DbType.Int64, "Site", Global.System.Data.DataRowVersion.Current))
            ' The 19th parameter is the only one bound to the Original version and keys the WHERE
            ' clause. If no stored row has that ID, Update raises a DBConcurrencyException.
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Original_ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Original))
        End Sub
        
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = My.MySettings.Default.SQLiteConnectionString
        End Sub
        
        Private Sub InitCommandCollection()
            ' An upper bound of 0 gives a one-element array.
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' There is no WHERE and no ORDER BY. Every scenario row is loaded in the order SQLite
            ' returns them, so a row's position in the table says nothing about its ID.
            Me._commandCollection(0).CommandText = "SELECT [ScePrecipitaton], [SceInfiltration], [SceTime], [SceXobs], [SceYobs], [SceZobs], [ScePrecision], [ScePreferentialFlux], [ScePFInfiltration], [ScePFSoil], [ScePFLayerName], [ScePFFluxFoc], [ScePFFluxKd], [SceDiffusionUpwards], [SceName], [IDSceType], [ID], [Site] FROM [tblScenario]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        Public Overloads Overridable Function Fill(ByVal dataTable As TransSimDataSet.tblScenarioDataTable) As Integer
            ' The select command is assigned on every call, just before filling, rather than in
            ' InitAdapter.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Clearing avoids duplicate rows after a repeated Fill. With a null table, this line
            ' throws before any query runs.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The adapter opens the connection if it is closed and closes it afterwards. It
            ' returns the number of rows added or refreshed.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Sends added, modified and deleted rows through the matching commands, accepts the
        ''' changes of each row written, and returns the number of rows written.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal dataTable As TransSimDataSet.tblScenarioDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class
    
End Namespace
