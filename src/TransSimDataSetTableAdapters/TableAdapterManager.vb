Option Strict Off
Option Explicit On

Namespace TransSimDataSetTableAdapters

    '''<summary>
    '''Writes the changes of every table of a TransSimDataSet through its table adapter in one
    '''transaction: inserts and updates parents first (soil types, pollutants, ... models, then the
    '''model's rows), deletes children first.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Starts as InsertUpdateDelete, the enum's zero value. UpdateAll tests only for
        ''' UpdateInsertDelete, so any other value sends added rows before modified rows.
        ''' </summary>
        Private _updateOrder As UpdateOrderOption

        ''' <summary>
        ''' Each adapter field may stay Nothing. GetSteps then leaves that table out, so its pending
        ''' changes are neither written nor accepted by UpdateAll.
        ''' </summary>
        Private _tblConcTypeTableAdapter As tblConcTypeTableAdapter

        Private _tblContaminationLayersTableAdapter As tblContaminationLayersTableAdapter

        Private _tblContaminationTableAdapter As tblContaminationTableAdapter

        Private _tblGroundwaterTableAdapter As tblGroundwaterTableAdapter

        Private _tblLayerTableAdapter As tblLayerTableAdapter

        Private _tblModelTableAdapter As tblModelTableAdapter

        Private _tblPollutantNameTableAdapter As tblPollutantNameTableAdapter

        Private _tblPollutantTableAdapter As tblPollutantTableAdapter

        Private _tblPrecipitationTableAdapter As tblPrecipitationTableAdapter

        Private _tblScenarioTableAdapter As tblScenarioTableAdapter

        Private _tblScenarioTypeTableAdapter As tblScenarioTypeTableAdapter

        Private _tblSoilTypeTableAdapter As tblSoilTypeTableAdapter

        ''' <summary>
        ''' Starts as False, so by default UpdateAll takes no copy and does not restore the dataset
        ''' after a failure.
        ''' </summary>
        Private _backupDataSetBeforeUpdate As Boolean

        ''' <summary>
        ''' Chooses only whether the added or the modified rows go first. Deleted rows are written
        ''' last in either order.
        ''' </summary>
        Public Property UpdateOrder() As UpdateOrderOption
            Get
                Return Me._updateOrder
            End Get
            Set
                Me._updateOrder = value
            End Set
        End Property

        ''' <summary>
        ''' Setting any adapter property to Nothing drops its table from the next UpdateAll. Setting
        ''' it to an adapter adds the table at its fixed place in GetSteps.
        ''' </summary>
        Public Property tblConcTypeTableAdapter() As tblConcTypeTableAdapter
            Get
                Return Me._tblConcTypeTableAdapter
            End Get
            Set
                Me._tblConcTypeTableAdapter = value
            End Set
        End Property

        Public Property tblContaminationLayersTableAdapter() As tblContaminationLayersTableAdapter
            Get
                Return Me._tblContaminationLayersTableAdapter
            End Get
            Set
                Me._tblContaminationLayersTableAdapter = value
            End Set
        End Property

        Public Property tblContaminationTableAdapter() As tblContaminationTableAdapter
            Get
                Return Me._tblContaminationTableAdapter
            End Get
            Set
                Me._tblContaminationTableAdapter = value
            End Set
        End Property

        Public Property tblGroundwaterTableAdapter() As tblGroundwaterTableAdapter
            Get
                Return Me._tblGroundwaterTableAdapter
            End Get
            Set
                Me._tblGroundwaterTableAdapter = value
            End Set
        End Property

        Public Property tblLayerTableAdapter() As tblLayerTableAdapter
            Get
                Return Me._tblLayerTableAdapter
            End Get
            Set
                Me._tblLayerTableAdapter = value
            End Set
        End Property

        Public Property tblModelTableAdapter() As tblModelTableAdapter
            Get
                Return Me._tblModelTableAdapter
            End Get
            Set
                Me._tblModelTableAdapter = value
            End Set
        End Property

        Public Property tblPollutantNameTableAdapter() As tblPollutantNameTableAdapter
            Get
                Return Me._tblPollutantNameTableAdapter
            End Get
            Set
                Me._tblPollutantNameTableAdapter = value
            End Set
        End Property

        Public Property tblPollutantTableAdapter() As tblPollutantTableAdapter
            Get
                Return Me._tblPollutantTableAdapter
            End Get
            Set
                Me._tblPollutantTableAdapter = value
            End Set
        End Property

        Public Property tblPrecipitationTableAdapter() As tblPrecipitationTableAdapter
            Get
                Return Me._tblPrecipitationTableAdapter
            End Get
            Set
                Me._tblPrecipitationTableAdapter = value
            End Set
        End Property

        Public Property tblScenarioTableAdapter() As tblScenarioTableAdapter
            Get
                Return Me._tblScenarioTableAdapter
            End Get
            Set
                Me._tblScenarioTableAdapter = value
            End Set
        End Property

        Public Property tblScenarioTypeTableAdapter() As tblScenarioTypeTableAdapter
            Get
                Return Me._tblScenarioTypeTableAdapter
            End Get
            Set
                Me._tblScenarioTypeTableAdapter = value
            End Set
        End Property

        Public Property tblSoilTypeTableAdapter() As tblSoilTypeTableAdapter
            Get
                Return Me._tblSoilTypeTableAdapter
            End Get
            Set
                Me._tblSoilTypeTableAdapter = value
            End Set
        End Property

        '''<summary>When set, a failed UpdateAll restores the dataset from a copy taken before it.</summary>
        Public Property BackupDataSetBeforeUpdate() As Boolean
            Get
                Return Me._backupDataSetBeforeUpdate
            End Get
            Set
                Me._backupDataSetBeforeUpdate = value
            End Set
        End Property

        ' The data adapters of the adapters that are set, with their tables, parents before children.
        Private Function GetSteps(ByVal dataSet As TransSimDataSet) As Global.System.Collections.Generic.List(Of Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable))
            ' The order of the Add calls below is the parent-first order used for inserts and
            ' updates. UpdateAll reverses a copy of it for deletes. A new table must be added
            ' after every table it refers to.
            Dim steps As New Global.System.Collections.Generic.List(Of Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable))
            ' The first adapter that is set becomes steps(0). Its InsertCommand's connection
            ' carries the whole transaction. With soil types unset, the pollutant name adapter
            ' would supply it.
            If (Not (Me._tblSoilTypeTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblSoilTypeTableAdapter.Adapter, dataSet.tblSoilType))
            If (Not (Me._tblPollutantNameTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblPollutantNameTableAdapter.Adapter, dataSet.tblPollutantName))
            If (Not (Me._tblPollutantTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblPollutantTableAdapter.Adapter, dataSet.tblPollutant))
            If (Not (Me._tblConcTypeTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblConcTypeTableAdapter.Adapter, dataSet.tblConcType))
            If (Not (Me._tblScenarioTypeTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblScenarioTypeTableAdapter.Adapter, dataSet.tblScenarioType))
            If (Not (Me._tblPrecipitationTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblPrecipitationTableAdapter.Adapter, dataSet.tblPrecipitation))
            If (Not (Me._tblModelTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblModelTableAdapter.Adapter, dataSet.tblModel))
            If (Not (Me._tblGroundwaterTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblGroundwaterTableAdapter.Adapter, dataSet.tblGroundwater))
            If (Not (Me._tblContaminationTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblContaminationTableAdapter.Adapter, dataSet.tblContamination))
            If (Not (Me._tblScenarioTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblScenarioTableAdapter.Adapter, dataSet.tblScenario))
            If (Not (Me._tblLayerTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblLayerTableAdapter.Adapter, dataSet.tblLayer))
            If (Not (Me._tblContaminationLayersTableAdapter) Is Nothing) Then steps.Add(New Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)(Me._tblContaminationLayersTableAdapter.Adapter, dataSet.tblContaminationLayers))
            Return steps
        End Function

        ' Writes the rows of one state of every step's table; the written rows are collected to be accepted after the commit.
        Private Shared Function UpdateState(ByVal steps As Global.System.Collections.Generic.List(Of Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable)), ByVal state As Global.System.Data.DataViewRowState, ByVal allChangedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            For Each stp As Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable) In steps
                ' No filter and no sort, only the row state. The Deleted state still returns rows
                ' that have been deleted but not yet accepted, which the delete pass needs.
                Dim rows() As Global.System.Data.DataRow = stp.Value.Select(Nothing, Nothing, state)
                ' Tables with nothing in this state are skipped, so their adapter is never called
                ' for this pass.
                If ((Not (rows) Is Nothing) AndAlso (0 < rows.Length)) Then
                    ' Update returns the rows it affected, and these counts are summed across
                    ' tables. For example, 3 modified soil types plus 2 modified layers give 5 for
                    ' a ModifiedCurrent pass.
                    result = (result + stp.Key.Update(rows))
                    ' Row states do not change until UpdateAll accepts them after the commit. So
                    ' each row matches only one of the three passes and is collected once.
                    allChangedRows.AddRange(rows)
                End If
            Next
            Return result
        End Function

        '''<summary>
        '''Update all changes to the dataset.
        '''</summary>
        Public Overridable Function UpdateAll(ByVal dataSet As TransSimDataSet) As Integer
            ' A null dataset is rejected before any connection is touched.
            If (dataSet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dataSet")
            End If
            ' With no pending changes the call returns 0 at once. It opens nothing, and it does
            ' not throw even when no adapter is set.
            If (dataSet.HasChanges = false) Then
                Return 0
            End If
            Dim steps = Me.GetSteps(dataSet)
            ' The adapter check comes after the HasChanges test. A manager with no adapters throws
            ' only when there is something to write.
            If (steps.Count = 0) Then
                Throw New Global.System.ApplicationException("TableAdapterManager contains no connection information. Set each TableAdapterManager TableAdapter property to a valid TableAdapter instance.")
            End If
            Dim backupDataSet As Global.System.Data.DataSet = Nothing
            ' The copy is taken before any adapter runs. A restore therefore brings back the rows
            ' as they were when UpdateAll was called.
            If Me.BackupDataSetBeforeUpdate Then
                backupDataSet = New Global.System.Data.DataSet()
                backupDataSet.Merge(dataSet)
            End If
            ' All commands run on the first adapter's connection inside one transaction.
            Dim workConnection As Global.System.Data.SQLite.SQLiteConnection = steps(0).Key.InsertCommand.Connection
            Dim workConnOpened As Boolean = False
            ' State is tested as flags with And. The connection is opened only when it is not
            ' already open. workConnOpened records this so Finally closes only a connection this
            ' method opened, and a caller's open connection stays open.
            If ((workConnection.State And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open) Then
                workConnection.Open()
                workConnOpened = True
            End If
            ' The insert, update and delete passes all share this one transaction, so a failure in
            ' any pass undoes every write made by the earlier ones.
            Dim workTransaction As Global.System.Data.SQLite.SQLiteTransaction = workConnection.BeginTransaction()
            ' Keyed by command, so Finally can hand each command back its own connection.
            Dim oldConnections As New Global.System.Collections.Generic.Dictionary(Of Global.System.Data.SQLite.SQLiteCommand, Global.System.Data.SQLite.SQLiteConnection)
            For Each stp In steps
                ' All three commands of every adapter are redirected, even when a state has no
                ' rows for that table.
                For Each cmd As Global.System.Data.SQLite.SQLiteCommand In New Global.System.Data.SQLite.SQLiteCommand() {stp.Key.InsertCommand, stp.Key.UpdateCommand, stp.Key.DeleteCommand}
                    oldConnections(cmd) = cmd.Connection
                    cmd.Connection = workConnection
                    cmd.Transaction = workTransaction
                Next
                ' Without this, each adapter would accept rows as it wrote them. A rollback would
                ' then leave rows marked Unchanged although nothing was stored, and later passes
                ' would stop seeing them.
                stp.Key.AcceptChangesDuringUpdate = False
            Next
            Dim allChangedRows As New Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)()
            Dim result As Integer = 0
            Try
                ' Inserts and updates run parent-first in both orders. Only the order of these two
                ' passes depends on UpdateOrder.
                If (Me.UpdateOrder = UpdateOrderOption.UpdateInsertDelete) Then
                    result = (result + UpdateState(steps, Global.System.Data.DataViewRowState.ModifiedCurrent, allChangedRows))
                    result = (result + UpdateState(steps, Global.System.Data.DataViewRowState.Added, allChangedRows))
                Else
                    result = (result + UpdateState(steps, Global.System.Data.DataViewRowState.Added, allChangedRows))
                    result = (result + UpdateState(steps, Global.System.Data.DataViewRowState.ModifiedCurrent, allChangedRows))
                End If
                ' Deletes use a reversed copy so steps itself stays parent-first. For example, a
                ' deleted model's contamination layers and layers are deleted before the model
                ' row.
                Dim childrenFirst = New Global.System.Collections.Generic.List(Of Global.System.Collections.Generic.KeyValuePair(Of Global.System.Data.SQLite.SQLiteDataAdapter, Global.System.Data.DataTable))(steps)
                childrenFirst.Reverse()
                result = (result + UpdateState(childrenFirst, Global.System.Data.DataViewRowState.Deleted, allChangedRows))
                ' The commit comes before any row is accepted. The dataset is marked saved only
                ' once the database holds the changes.
                workTransaction.Commit()
                ' Accepting removes the deleted rows from their tables. Added and modified rows
                ' become Unchanged.
                For Each row As Global.System.Data.DataRow In allChangedRows
                    row.AcceptChanges()
                Next
            Catch ex As Global.System.Exception
                ' Undoes every write from all three passes, whichever pass failed.
                workTransaction.Rollback()
                ' Clear then Merge replaces the current rows with the copy taken at the start.
                ' Without the backup option the dataset is left as the failed passes leave it.
                If Me.BackupDataSetBeforeUpdate Then
                    dataSet.Clear()
                    dataSet.Merge(backupDataSet)
                End If
                Throw ex
            Finally
                ' Runs on success and on failure. Each command gets its earlier connection back
                ' and no transaction, so the adapters work alone again.
                For Each pair In oldConnections
                    pair.Key.Connection = pair.Value
                    pair.Key.Transaction = Nothing
                Next
                ' Puts back the adapter setting turned off before the passes.
                For Each stp In steps
                    stp.Key.AcceptChangesDuringUpdate = True
                Next
                If workConnOpened Then
                    workConnection.Close()
                End If
            End Try
            ' The sum of the affected counts of the modified, added and deleted passes.
            Return result
        End Function

        '''<summary>
        '''Update Order Option
        '''</summary>
        Public Enum UpdateOrderOption

            ''' <summary>
            ''' The default. Added rows are written before modified rows, then deletes.
            ''' </summary>
            InsertUpdateDelete = 0

            ''' <summary>
            ''' Modified rows are written before added rows, then deletes.
            ''' </summary>
            UpdateInsertDelete = 1
        End Enum
    End Class
End Namespace
