Option Strict Off
Option Explicit On

Namespace TransSimDataSetTableAdapters

    '''<summary>
    '''Models (tblModel). Update by values renames a model, as GetNewModelID does.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class tblModelTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created on first read of Adapter. The by-value Update writes straight into the
        ''' parameters of its UpdateCommand, while Update(dataTable) lets DataAdapter fill them from
        ''' each row.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SQLite.SQLiteDataAdapter
        
        ''' <summary>
        ''' One connection serves every command. The by-value Update opens and closes it itself,
        ''' while Fill and Update(dataTable) leave that to DataAdapter.
        ''' </summary>
        Private _connection As Global.System.Data.SQLite.SQLiteConnection
        
        ''' <summary>
        ''' Index 0 holds the whole-table SELECT; nothing else is stored.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SQLite.SQLiteCommand
        
        Private _clearBeforeFill As Boolean
        
        Public Sub New()
            MyBase.New
            ' True by default, so Fill discards any rows the table already held.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Building the adapter on first read also builds the connection through Connection.
        ''' </summary>
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SQLite.SQLiteDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        Friend ReadOnly Property Connection() As Global.System.Data.SQLite.SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
        End Property
        
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SQLite.SQLiteCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        ''' <summary>
        ''' SourceColumn and SourceVersion let DataAdapter.Update fill each parameter from a row.
        ''' Original supplies the values last loaded or accepted, which the WHERE clauses below
        ''' compare against.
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
            ' "Table" is DataAdapter's default name for the first result set, and the mapping
            ' sends it into the tblModel DataTable under identical column names.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "tblModel"
            tableMapping.ColumnMappings.Add("ModelName", "ModelName")
            tableMapping.ColumnMappings.Add("ModelDescription", "ModelDescription")
            tableMapping.ColumnMappings.Add("ID", "ID")
            Me._adapter.TableMappings.Add(tableMapping)
            Dim param As Global.System.Data.SQLite.SQLiteParameter
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' A row is deleted only if ID, ModelName and ModelDescription all still equal the
            ' values first loaded. A row changed elsewhere since loading is therefore left in
            ' place, and DataAdapter.Update reports a concurrency failure. The IsNull term is
            ' needed because NULL = NULL is not true in SQL, so a null original description is
            ' matched by the IS NULL branch instead.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [tblModel] WHERE ([ID] = @Original_ID) AND ([ModelName] = @Original_ModelName) AND ((@IsNull_ModelDescription = 1 AND [ModelDescription] IS NULL) OR ([ModelDescription] = @Original_ModelDescription))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(NewParameter("@Original_ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Original))
            Me._adapter.DeleteCommand.Parameters.Add(NewParameter("@Original_ModelName", Global.System.Data.DbType.String, "ModelName", Global.System.Data.DataRowVersion.Original))
            ' With SourceColumnNullMapping set, the adapter gives this parameter 1 when the
            ' original ModelDescription is null and 0 otherwise. A loaded null gives
            ' @IsNull_ModelDescription = 1 and selects the IS NULL branch; a loaded "x" gives 0,
            ' so only the equality branch can match.
            param = NewParameter("@IsNull_ModelDescription", Global.System.Data.DbType.Int32, "ModelDescription", Global.System.Data.DataRowVersion.Original)
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.DeleteCommand.Parameters.Add(NewParameter("@Original_ModelDescription", Global.System.Data.DbType.String, "ModelDescription", Global.System.Data.DataRowVersion.Original))
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The ID comes from the row, so it must be set before the insert.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [tblModel] ([ModelName], [ModelDescription], [ID]) VALUES (@ModelName, @ModelDescription, @ID)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ModelName", Global.System.Data.DbType.String, "ModelName", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ModelDescription", Global.System.Data.DbType.String, "ModelDescription", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Uses the same optimistic check as the delete, and a matching row receives all three
            ' columns, ID included, from the current values.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [tblModel] SET [ModelName] = @ModelName, [ModelDescription] = @ModelDescription, [ID] = @ID WHERE ([ID] = @Original_ID) AND ([ModelName] = @Original_ModelName) AND ((@IsNull_ModelDescription = 1 AND [ModelDescription] IS NULL) OR ([ModelDescription] = @Original_ModelDescription))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ModelName", Global.System.Data.DbType.String, "ModelName", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ModelDescription", Global.System.Data.DbType.String, "ModelDescription", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Original_ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Original))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Original_ModelName", Global.System.Data.DbType.String, "ModelName", Global.System.Data.DataRowVersion.Original))
            param = NewParameter("@IsNull_ModelDescription", Global.System.Data.DbType.Int32, "ModelDescription", Global.System.Data.DataRowVersion.Original)
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Original_ModelDescription", Global.System.Data.DbType.String, "ModelDescription", Global.System.Data.DataRowVersion.Original))
        End Sub
        
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = My.MySettings.Default.SQLiteConnectionString
        End Sub
        
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [ModelName], [ModelDescription], [ID] FROM [tblModel]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        Public Overloads Overridable Function Fill(ByVal dataTable As TransSimDataSet.tblModelDataTable) As Integer
            ' The select command is attached on each call, so Adapter has no SelectCommand until
            ' Fill first runs.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' DataAdapter.Fill opens a closed connection and closes it again. The count returned
            ' is the number of rows added or refreshed.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        Public Overloads Overridable Function Update(ByVal dataTable As TransSimDataSet.tblModelDataTable) As Integer
            ' Runs the commands from InitAdapter row by row. An update or delete that matches no
            ' row, because the originals no longer agree, makes DataAdapter raise
            ' DBConcurrencyException.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Indexes 0 to 6 follow the order in which InitAdapter added the parameters: ModelName,
        ''' ModelDescription, ID, Original_ID, Original_ModelName, the IsNull flag and
        ''' Original_ModelDescription. Reordering those Add calls would send these values to the
        ''' wrong parameters.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal ModelName As String, ByVal ModelDescription As String, ByVal ID As Long, ByVal Original_ModelName As String, ByVal Original_ModelDescription As String, ByVal Original_ID As Long) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ModelName,String)
            ' Nothing becomes DBNull, so the column is written as NULL.
            If (ModelDescription Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ModelDescription,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ID,Long)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Original_ID,Long)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Original_ModelName,String)
            ' Sets the null flag by hand, as SourceColumnNullMapping does for row-based updates.
            ' Nothing gives 1 and DBNull, so the stored description must be NULL to match; any
            ' string gives 0 and an equality test.
            If (Original_ModelDescription Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_ModelDescription,String)
            End If
            ' The state is recorded so the Finally block can restore it, which leaves a connection
            ' the caller already opened still open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            ' Tested with a bit mask, so any state that includes Open counts as open.
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows changed. A result of 0 means no row still holds the
                ' given original ID, name and description, and no exception is raised for that
                ' here.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection this method opened, and does so even when
                ' ExecuteNonQuery throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
