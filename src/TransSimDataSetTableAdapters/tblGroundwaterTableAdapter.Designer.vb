Option Strict Off
Option Explicit On

Namespace TransSimDataSetTableAdapters
	
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class tblGroundwaterTableAdapter
        Inherits System.ComponentModel.Component
		
		Private WithEvents _adapter As System.Data.SQLite.SQLiteDataAdapter
		
		Private _connection As System.Data.SQLite.SQLiteConnection
		
		Private _transaction As System.Data.SQLite.SQLiteTransaction
		
		Private _commandCollection() As System.Data.SQLite.SQLiteCommand
		
		Private _clearBeforeFill As Boolean
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Public Sub New()
			MyBase.New
			Me.ClearBeforeFill = true
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Protected Friend ReadOnly Property Adapter() As System.Data.SQLite.SQLiteDataAdapter
			Get
				If (Me._adapter Is Nothing) Then
					Me.InitAdapter
				End If
				Return Me._adapter
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Friend Property Connection() As System.Data.SQLite.SQLiteConnection
			Get
				If (Me._connection Is Nothing) Then
					Me.InitConnection
				End If
				Return Me._connection
			End Get
			Set
				Me._connection = value
				If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
					Me.Adapter.InsertCommand.Connection = value
				End If
				If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
					Me.Adapter.DeleteCommand.Connection = value
				End If
				If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
					Me.Adapter.UpdateCommand.Connection = value
				End If
				Dim i As Integer = 0
				Do While (i < Me.CommandCollection.Length)
					If (Not (Me.CommandCollection(i)) Is Nothing) Then
						CType(Me.CommandCollection(i),System.Data.SQLite.SQLiteCommand).Connection = value
					End If
					i = (i + 1)
				Loop
			End Set
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Friend Property Transaction() As System.Data.SQLite.SQLiteTransaction
			Get
				Return Me._transaction
			End Get
			Set
				Me._transaction = value
				Dim i As Integer = 0
				Do While (i < Me.CommandCollection.Length)
					Me.CommandCollection(i).Transaction = Me._transaction
					i = (i + 1)
				Loop
				If ((Not (Me.Adapter) Is Nothing)  _
							AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
					Me.Adapter.DeleteCommand.Transaction = Me._transaction
				End If
				If ((Not (Me.Adapter) Is Nothing)  _
							AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
					Me.Adapter.InsertCommand.Transaction = Me._transaction
				End If
				If ((Not (Me.Adapter) Is Nothing)  _
							AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
					Me.Adapter.UpdateCommand.Transaction = Me._transaction
				End If
			End Set
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Protected ReadOnly Property CommandCollection() As System.Data.SQLite.SQLiteCommand()
			Get
				If (Me._commandCollection Is Nothing) Then
					Me.InitCommandCollection
				End If
				Return Me._commandCollection
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Public Property ClearBeforeFill() As Boolean
			Get
				Return Me._clearBeforeFill
			End Get
			Set
				Me._clearBeforeFill = value
			End Set
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Private Sub InitAdapter()
			Me._adapter = New System.Data.SQLite.SQLiteDataAdapter
			Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping
			tableMapping.SourceTable = "Table"
			tableMapping.DataSetTable = "tblGroundwater"
			tableMapping.ColumnMappings.Add("IDSoilType", "IDSoilType")
			tableMapping.ColumnMappings.Add("GWI", "GWI")
			tableMapping.ColumnMappings.Add("GWFoc", "GWFoc")
			tableMapping.ColumnMappings.Add("GWKd", "GWKd")
			tableMapping.ColumnMappings.Add("GWMixZone", "GWMixZone")
			tableMapping.ColumnMappings.Add("GWWk", "GWWk")
			tableMapping.ColumnMappings.Add("ID", "ID")
			tableMapping.ColumnMappings.Add("GWv", "GWv")
			Me._adapter.TableMappings.Add(tableMapping)
			Me._adapter.DeleteCommand = New System.Data.SQLite.SQLiteCommand
			Me._adapter.DeleteCommand.Connection = Me.Connection
			Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[tblGroundwater] WHERE (([IDSoilType] ="& _ 
				" @Original_IDSoilType) AND ((@IsNull_GWI = 1 AND [GWI] IS NULL) OR ([GWI] = @Ori"& _ 
				"ginal_GWI)) AND ((@IsNull_GWFoc = 1 AND [GWFoc] IS NULL) OR ([GWFoc] = @Original"& _ 
				"_GWFoc)) AND ((@IsNull_GWKd = 1 AND [GWKd] IS NULL) OR ([GWKd] = @Original_GWKd)"& _ 
				") AND ((@IsNull_GWMixZone = 1 AND [GWMixZone] IS NULL) OR ([GWMixZone] = @Origin"& _ 
				"al_GWMixZone)) AND ((@IsNull_GWWk = 1 AND [GWWk] IS NULL) OR ([GWWk] = @Original"& _ 
				"_GWWk)) AND ([ID] = @Original_ID) AND ((@IsNull_GWv = 1 AND [GWv] IS NULL) OR (["& _ 
				"GWv] = @Original_GWv)))"
			Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
			Dim param As System.Data.SQLite.SQLiteParameter = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_IDSoilType"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "IDSoilType"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWI"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWI"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWI"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWI"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWFoc"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWFoc"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWFoc"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWFoc"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWKd"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWKd"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWKd"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWKd"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWMixZone"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWMixZone"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWMixZone"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWMixZone"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWWk"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWWk"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWWk"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWWk"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_ID"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "ID"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWv"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWv"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.DeleteCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWv"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWv"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.DeleteCommand.Parameters.Add(param)
			Me._adapter.InsertCommand = New System.Data.SQLite.SQLiteCommand
			Me._adapter.InsertCommand.Connection = Me.Connection
			Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[tblGroundwater] ([IDSoilType], [GWI], "& _ 
				"[GWFoc], [GWKd], [GWMixZone], [GWWk], [ID], [GWv]) VALUES (@IDSoilType, @GWI, @GW"& _ 
				"Foc, @GWKd, @GWMixZone, @GWWk, @ID, @GWv)"
			Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IDSoilType"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "IDSoilType"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWI"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWI"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWFoc"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWFoc"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWKd"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWKd"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWMixZone"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWMixZone"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWWk"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWWk"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@ID"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "ID"
			Me._adapter.InsertCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWv"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWv"
			Me._adapter.InsertCommand.Parameters.Add(param)
			Me._adapter.UpdateCommand = New System.Data.SQLite.SQLiteCommand
			Me._adapter.UpdateCommand.Connection = Me.Connection
			Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[tblGroundwater] SET [IDSoilType] = @IDSoil"& _ 
				"Type, [GWI] = @GWI, [GWFoc] = @GWFoc, [GWKd] = @GWKd, [GWMixZone] = @GWMixZone, "& _ 
				"[GWWk] = @GWWk, [ID] = @ID, [GWv] = @GWv WHERE (([IDSoilType] = @Original_IDSoil"& _ 
				"Type) AND ((@IsNull_GWI = 1 AND [GWI] IS NULL) OR ([GWI] = @Original_GWI)) AND (("& _ 
				"@IsNull_GWFoc = 1 AND [GWFoc] IS NULL) OR ([GWFoc] = @Original_GWFoc)) AND ((@Is"& _ 
				"Null_GWKd = 1 AND [GWKd] IS NULL) OR ([GWKd] = @Original_GWKd)) AND ((@IsNull_GW"& _ 
				"MixZone = 1 AND [GWMixZone] IS NULL) OR ([GWMixZone] = @Original_GWMixZone)) AND"& _ 
				" ((@IsNull_GWWk = 1 AND [GWWk] IS NULL) OR ([GWWk] = @Original_GWWk)) AND ([ID] ="& _ 
				" @Original_ID) AND ((@IsNull_GWv = 1 AND [GWv] IS NULL) OR ([GWv] = @Original_GWv"& _ 
				")))"
			Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IDSoilType"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "IDSoilType"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWI"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWI"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWFoc"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWFoc"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWKd"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWKd"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWMixZone"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWMixZone"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWWk"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWWk"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@ID"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "ID"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@GWv"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWv"
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_IDSoilType"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "IDSoilType"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWI"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWI"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWI"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWI"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWFoc"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWFoc"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWFoc"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWFoc"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWKd"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWKd"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWKd"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWKd"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWMixZone"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWMixZone"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWMixZone"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWMixZone"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWWk"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWWk"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWWk"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWWk"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_ID"
			param.DbType = System.Data.DbType.Int64
			param.DbType = System.Data.DbType.Int64
			param.SourceColumn = "ID"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@IsNull_GWv"
			param.DbType = System.Data.DbType.Int32
			param.DbType = System.Data.DbType.Int32
			param.SourceColumn = "GWv"
			param.SourceVersion = System.Data.DataRowVersion.Original
			param.SourceColumnNullMapping = true
			Me._adapter.UpdateCommand.Parameters.Add(param)
			param = New System.Data.SQLite.SQLiteParameter
			param.ParameterName = "@Original_GWv"
			param.DbType = System.Data.DbType.Double
			param.DbType = System.Data.DbType.Double
			param.SourceColumn = "GWv"
			param.SourceVersion = System.Data.DataRowVersion.Original
			Me._adapter.UpdateCommand.Parameters.Add(param)
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Private Sub InitConnection()
			Me._connection = New System.Data.SQLite.SQLiteConnection
			Me._connection.ConnectionString = My.MySettings.Default.SQLiteConnectionString
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
		Private Sub InitCommandCollection()
			Me._commandCollection = New System.Data.SQLite.SQLiteCommand(0) {}
			Me._commandCollection(0) = New System.Data.SQLite.SQLiteCommand
			Me._commandCollection(0).Connection = Me.Connection
			Me._commandCollection(0).CommandText = "SELECT [IDSoilType], [GWI], [GWFoc], [GWKd], [GWMixZone], [GWWk], [ID], [GWv] FRO"& _ 
				"M [tblGroundwater]"
			Me._commandCollection(0).CommandType = System.Data.CommandType.Text
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
		Public Overridable Overloads Function Fill(ByVal dataTable As TransSimDataSet.tblGroundwaterDataTable) As Integer
			Me.Adapter.SelectCommand = Me.CommandCollection(0)
			If (Me.ClearBeforeFill = true) Then
				dataTable.Clear
			End If
			Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
			Return returnValue
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
		Public Overridable Overloads Function GetData() As TransSimDataSet.tblGroundwaterDataTable
			Me.Adapter.SelectCommand = Me.CommandCollection(0)
			Dim dataTable As TransSimDataSet.tblGroundwaterDataTable = New TransSimDataSet.tblGroundwaterDataTable
			Me.Adapter.Fill(dataTable)
			Return dataTable
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
		Public Overridable Overloads Function Update(ByVal dataTable As TransSimDataSet.tblGroundwaterDataTable) As Integer
			Return Me.Adapter.Update(dataTable)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
		Public Overridable Overloads Function Update(ByVal dataSet As TransSimDataSet) As Integer
			Return Me.Adapter.Update(dataSet, "tblGroundwater")
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
		Public Overridable Overloads Function Update(ByVal dataRow As System.Data.DataRow) As Integer
			Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
		Public Overridable Overloads Function Update(ByVal dataRows() As System.Data.DataRow) As Integer
			Return Me.Adapter.Update(dataRows)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
		Public Overridable Overloads Function Delete(ByVal Original_IDSoilType As Long, ByVal Original_GWI As System.Nullable(Of Double), ByVal Original_GWFoc As System.Nullable(Of Double), ByVal Original_GWKd As System.Nullable(Of Double), ByVal Original_GWMixZone As System.Nullable(Of Double), ByVal Original_GWWk As System.Nullable(Of Double), ByVal Original_ID As Long, ByVal Original_GWv As System.Nullable(Of Double)) As Integer
			Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_IDSoilType,Long)
			If (Original_GWI.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_GWI.Value,Double)
			Else
				Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(2).Value = System.DBNull.Value
			End If
			If (Original_GWFoc.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_GWFoc.Value,Double)
			Else
				Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(4).Value = System.DBNull.Value
			End If
			If (Original_GWKd.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_GWKd.Value,Double)
			Else
				Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(6).Value = System.DBNull.Value
			End If
			If (Original_GWMixZone.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_GWMixZone.Value,Double)
			Else
				Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(8).Value = System.DBNull.Value
			End If
			If (Original_GWWk.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_GWWk.Value,Double)
			Else
				Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(10).Value = System.DBNull.Value
			End If
			Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_ID,Long)
			If (Original_GWv.HasValue = true) Then
				Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
				Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_GWv.Value,Double)
			Else
				Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
				Me.Adapter.DeleteCommand.Parameters(13).Value = System.DBNull.Value
			End If
			Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
			If ((Me.Adapter.DeleteCommand.Connection.State And System.Data.ConnectionState.Open)  _
						<> System.Data.ConnectionState.Open) Then
				Me.Adapter.DeleteCommand.Connection.Open
			End If
			Try 
				Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
				Return returnValue
			Finally
				If (previousConnectionState = System.Data.ConnectionState.Closed) Then
					Me.Adapter.DeleteCommand.Connection.Close
				End If
			End Try
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
		Public Overridable Overloads Function Insert(ByVal IDSoilType As Long, ByVal GWI As System.Nullable(Of Double), ByVal GWFoc As System.Nullable(Of Double), ByVal GWKd As System.Nullable(Of Double), ByVal GWMixZone As System.Nullable(Of Double), ByVal GWWk As System.Nullable(Of Double), ByVal ID As Long, ByVal GWv As System.Nullable(Of Double)) As Integer
			Me.Adapter.InsertCommand.Parameters(0).Value = CType(IDSoilType,Long)
			If (GWI.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(1).Value = CType(GWI.Value,Double)
			Else
				Me.Adapter.InsertCommand.Parameters(1).Value = System.DBNull.Value
			End If
			If (GWFoc.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(2).Value = CType(GWFoc.Value,Double)
			Else
				Me.Adapter.InsertCommand.Parameters(2).Value = System.DBNull.Value
			End If
			If (GWKd.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(3).Value = CType(GWKd.Value,Double)
			Else
				Me.Adapter.InsertCommand.Parameters(3).Value = System.DBNull.Value
			End If
			If (GWMixZone.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(4).Value = CType(GWMixZone.Value,Double)
			Else
				Me.Adapter.InsertCommand.Parameters(4).Value = System.DBNull.Value
			End If
			If (GWWk.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(5).Value = CType(GWWk.Value,Double)
			Else
				Me.Adapter.InsertCommand.Parameters(5).Value = System.DBNull.Value
			End If
			Me.Adapter.InsertCommand.Parameters(6).Value = CType(ID,Long)
			If (GWv.HasValue = true) Then
				Me.Adapter.InsertCommand.Parameters(7).Value = CType(GWv.Value,Double)
			Else
				Me.Adapter.InsertCommand.Parameters(7).Value = System.DBNull.Value
			End If
			Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
			If ((Me.Adapter.InsertCommand.Connection.State And System.Data.ConnectionState.Open)  _
						<> System.Data.ConnectionState.Open) Then
				Me.Adapter.InsertCommand.Connection.Open
			End If
			Try 
				Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
				Return returnValue
			Finally
				If (previousConnectionState = System.Data.ConnectionState.Closed) Then
					Me.Adapter.InsertCommand.Connection.Close
				End If
			End Try
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
		Public Overridable Overloads Function Update(ByVal IDSoilType As Long, ByVal GWI As System.Nullable(Of Double), ByVal GWFoc As System.Nullable(Of Double), ByVal GWKd As System.Nullable(Of Double), ByVal GWMixZone As System.Nullable(Of Double), ByVal GWWk As System.Nullable(Of Double), ByVal ID As Long, ByVal GWv As System.Nullable(Of Double), ByVal Original_IDSoilType As Long, ByVal Original_GWI As System.Nullable(Of Double), ByVal Original_GWFoc As System.Nullable(Of Double), ByVal Original_GWKd As System.Nullable(Of Double), ByVal Original_GWMixZone As System.Nullable(Of Double), ByVal Original_GWWk As System.Nullable(Of Double), ByVal Original_ID As Long, ByVal Original_GWv As System.Nullable(Of Double)) As Integer
			Me.Adapter.UpdateCommand.Parameters(0).Value = CType(IDSoilType,Long)
			If (GWI.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(1).Value = CType(GWI.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(1).Value = System.DBNull.Value
			End If
			If (GWFoc.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(2).Value = CType(GWFoc.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(2).Value = System.DBNull.Value
			End If
			If (GWKd.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(3).Value = CType(GWKd.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(3).Value = System.DBNull.Value
			End If
			If (GWMixZone.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(4).Value = CType(GWMixZone.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(4).Value = System.DBNull.Value
			End If
			If (GWWk.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(5).Value = CType(GWWk.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(5).Value = System.DBNull.Value
			End If
			Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ID,Long)
			If (GWv.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(7).Value = CType(GWv.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(7).Value = System.DBNull.Value
			End If
			Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_IDSoilType,Long)
			If (Original_GWI.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0,Object)
				Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_GWI.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1,Object)
				Me.Adapter.UpdateCommand.Parameters(10).Value = System.DBNull.Value
			End If
			If (Original_GWFoc.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0,Object)
				Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_GWFoc.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1,Object)
				Me.Adapter.UpdateCommand.Parameters(12).Value = System.DBNull.Value
			End If
			If (Original_GWKd.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
				Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_GWKd.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
				Me.Adapter.UpdateCommand.Parameters(14).Value = System.DBNull.Value
			End If
			If (Original_GWMixZone.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(15).Value = CType(0,Object)
				Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_GWMixZone.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(15).Value = CType(1,Object)
				Me.Adapter.UpdateCommand.Parameters(16).Value = System.DBNull.Value
			End If
			If (Original_GWWk.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
				Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_GWWk.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
				Me.Adapter.UpdateCommand.Parameters(18).Value = System.DBNull.Value
			End If
			Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_ID,Long)
			If (Original_GWv.HasValue = true) Then
				Me.Adapter.UpdateCommand.Parameters(20).Value = CType(0,Object)
				Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_GWv.Value,Double)
			Else
				Me.Adapter.UpdateCommand.Parameters(20).Value = CType(1,Object)
				Me.Adapter.UpdateCommand.Parameters(21).Value = System.DBNull.Value
			End If
			Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
			If ((Me.Adapter.UpdateCommand.Connection.State And System.Data.ConnectionState.Open)  _
						<> System.Data.ConnectionState.Open) Then
				Me.Adapter.UpdateCommand.Connection.Open
			End If
			Try 
				Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
				Return returnValue
			Finally
				If (previousConnectionState = System.Data.ConnectionState.Closed) Then
					Me.Adapter.UpdateCommand.Connection.Close
				End If
			End Try
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
		 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
		 System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
		Public Overridable Overloads Function Update(ByVal IDSoilType As Long, ByVal GWI As System.Nullable(Of Double), ByVal GWFoc As System.Nullable(Of Double), ByVal GWKd As System.Nullable(Of Double), ByVal GWMixZone As System.Nullable(Of Double), ByVal GWWk As System.Nullable(Of Double), ByVal GWv As System.Nullable(Of Double), ByVal Original_IDSoilType As Long, ByVal Original_GWI As System.Nullable(Of Double), ByVal Original_GWFoc As System.Nullable(Of Double), ByVal Original_GWKd As System.Nullable(Of Double), ByVal Original_GWMixZone As System.Nullable(Of Double), ByVal Original_GWWk As System.Nullable(Of Double), ByVal Original_ID As Long, ByVal Original_GWv As System.Nullable(Of Double)) As Integer
			Return Me.Update(IDSoilType, GWI, GWFoc, GWKd, GWMixZone, GWWk, Original_ID, GWv, Original_IDSoilType, Original_GWI, Original_GWFoc, Original_GWKd, Original_GWMixZone, Original_GWWk, Original_ID, Original_GWv)
		End Function
	End Class
	
End Namespace
