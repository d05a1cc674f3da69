Option Strict Off
Option Explicit On

Namespace TransSimDataSetTableAdapters

    '''<summary>
    '''Precipitation sites (tblPrecipitation); FillBy adds the list text Summary.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class tblPrecipitationTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Built lazily. Fill and FillBy each attach their own select command before filling, so
        ''' whichever ran last stays attached.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SQLite.SQLiteDataAdapter
        
        ''' <summary>
        ''' One connection per instance, shared by the select, insert, update and delete commands.
        ''' </summary>
        Private _connection As Global.System.Data.SQLite.SQLiteConnection
        
        ''' <summary>
        ''' Two select queries: index 0 returns the bare columns, and index 1 adds the computed
        ''' Summary.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SQLite.SQLiteCommand
        
        ''' <summary>
        ''' When False, filling keeps the rows already in the table and adds the new ones to them.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Creating the adapter also creates the connection, because InitAdapter reads Connection
        ''' for each command.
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
        ''' The connection string is read once, when the connection is first needed. Later changes
        ''' to the setting do not affect this instance.
        ''' </summary>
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
        ''' Ties a parameter to a row column so that Update supplies each row's value. The Original
        ''' version is used for key lookups and Current for written values.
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
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "tblPrecipitation"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("Postcode", "Postcode")
            tableMapping.ColumnMappings.Add("Municipality", "Municipality")
            tableMapping.ColumnMappings.Add("Site", "Site")
            tableMapping.ColumnMappings.Add("Precipitation", "Precipitation")
            ' Summary is mapped so that FillBy can store it, but no insert or update command
            ' writes it back. It comes only from the query, and after a plain Fill it stays empty.
            tableMapping.ColumnMappings.Add("Summary", "Summary")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [tblPrecipitation] WHERE ([ID] = @Original_ID)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Deleted rows keep only their Original version, so the delete is keyed on the ID as
            ' loaded.
            Me._adapter.DeleteCommand.Parameters.Add(NewParameter("@Original_ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Original))
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' ID is inserted from the row, so new rows need their ID set before Update.
            ' Precipitation is sent as a String, like the address fields.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [tblPrecipitation] ([ID], [Postcode], [Municipality], [Site], [Precipitation]) VALUES (@ID, @Postcode, @Municipality, @Site, @Precipitation)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@Postcode", Global.System.Data.DbType.String, "Postcode", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@Municipality", Global.System.Data.DbType.String, "Municipality", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@Site", Global.System.Data.DbType.String, "Site", Global.System.Data.DataRowVersion.Current))
            Me._adapter.InsertCommand.Parameters.Add(NewParameter("@Precipitation", Global.System.Data.DbType.String, "Precipitation", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Keying on the original ID while setting ID from the current value allows an ID to be
            ' edited. A row that matches no stored ID makes Update throw a DBConcurrencyException.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [tblPrecipitation] SET [ID] = @ID, [Postcode] = @Postcode, [Municipality] = @Municipality, [Site] = @Site, [Precipitation] = @Precipitation WHERE ([ID] = @Original_ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Postcode", Global.System.Data.DbType.String, "Postcode", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Municipality", Global.System.Data.DbType.String, "Municipality", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Site", Global.System.Data.DbType.String, "Site", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Precipitation", Global.System.Data.DbType.String, "Precipitation", Global.System.Data.DataRowVersion.Current))
            Me._adapter.UpdateCommand.Parameters.Add(NewParameter("@Original_ID", Global.System.Data.DbType.Int64, "ID", Global.System.Data.DataRowVersion.Original))
        End Sub
        
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = My.MySettings.Default.SQLiteConnectionString
        End Sub
        
        Private Sub InitCommandCollection()
            ' An upper bound of 1 gives two commands.
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' There is no ORDER BY, so rows arrive in whatever order SQLite returns them.
            Me._commandCollection(0).CommandText = "SELECT [ID], [Postcode], [Municipality], [Site], [Precipitation] FROM [tblPrecipitation]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' If Postcode is null or empty, Summary is just Municipality. Otherwise, for Postcode
            ' '1000', Municipality 'A', Site 'B' and Precipitation '900', it reads "1000 A (B),
            ' 900 mm/a". In SQLite, || yields NULL when any part is NULL, so a missing Site or
            ' Precipitation alongside a Postcode gives a NULL Summary. [ID] <> 1 evaluates to 0
            ' for ID 1 and 1 otherwise, so that row sorts first, followed by the rest by
            ' Municipality, then Site.
            Me._commandCollection(1).CommandText = "SELECT [ID], [Postcode], [Municipality], [Site], [Precipitation], CASE WHEN IFNULL([Postcode], '') = '' THEN [Municipality] ELSE [Postcode] || ' ' || [Municipality] || ' (' || [Site] || '), ' || [Precipitation] || ' mm/a' END AS [Summary] FROM [tblPrecipitation] ORDER BY [ID] <> 1, [Municipality], [Site]"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        Public Overloads Overridable Function Fill(ByVal dataTable As TransSimDataSet.tblPrecipitationDataTable) As Integer
            ' Uses the query without Summary.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The connection is opened and closed around the query if it was closed. The result is
            ' the number of rows added or refreshed.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        '''<summary>Fills the sites with their list text in Summary.</summary>
        Public Overloads Overridable Function FillBy(ByVal dataTable As TransSimDataSet.tblPrecipitationDataTable) As Integer
            ' Selects the Summary query; everything else matches Fill.
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Any Summary values already in the table are lost when ClearBeforeFill is True, and
            ' are recomputed from the current database rows.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        Public Overloads Overridable Function Update(ByVal dataTable As TransSimDataSet.tblPrecipitationDataTable) As Integer
            ' Writes pending inserts, updates and deletes through the commands built in
            ' InitAdapter and returns the number of rows written. The SelectCommand left by either
            ' fill is not used here.
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class
    
End Namespace
