Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Conversion errors on the contamination grid come here instead of the grid's default error
    ''' dialog.
    ''' </summary>
    Private Sub Gridview_DataErrorContamination(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvContamination.DataError
        If CommitComboBoxValue(CType(sender, DataGridView)) Then Exit Sub
        ' the error provider handles the showing of the error
        myErrProvider.SetError(CType(sender, DataGridView), myRM.GetString("strMissingData"))
        ' Cancel keeps the bad value from being committed, so the cell stays in edit mode until it
        ' is corrected.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' The soil type and concentration type columns show their names; TiefeVon shows where the layer starts:
    ''' the Tiefe bis of the layer above, 0 for the first layer.
    ''' </summary>
    Private Sub Gridview_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvSoil.CellFormatting, dgvContamination.CellFormatting
        Dim dgv As DataGridView = CType(sender, DataGridView)
        FormatComboBoxCell(dgv, e)
        If dgv.Columns(e.ColumnIndex) Is TiefeVon Then e.Value = If(e.RowIndex = 0, 0, dgv.Rows(e.RowIndex - 1).Cells("TiefeBis").Value)
    End Sub

    ''' <summary>
    ''' Mono's combo box opens on the first item of its list: it is set to the cell's own, or to none for an
    ''' empty cell. A picked item ends the edit, as leaving the cell would.
    ''' </summary>
    Private Sub Gridview_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvSoil.EditingControlShowing, dgvContamination.EditingControlShowing
        Dim myComboBox As ComboBox = TryCast(e.Control, ComboBox)
        If myComboBox Is Nothing Then Exit Sub
        Dim myValue As Object = CType(sender, DataGridView).CurrentCell.Value
        If myValue IsNot Nothing AndAlso Not IsDBNull(myValue) Then myComboBox.SelectedValue = myValue Else myComboBox.SelectedIndex = -1
        RemoveHandler myComboBox.DropDownClosed, AddressOf GridComboBox_DropDownClosed
        AddHandler myComboBox.DropDownClosed, AddressOf GridComboBox_DropDownClosed
    End Sub

    Private Sub GridComboBox_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs)
        CType(sender, IDataGridViewEditingControl).EditingControlDataGridView.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Mono's combo box cell cannot turn the picked name back into its value: the picked item's value is
    ''' written into the cell instead once the list is closed, and the edit ends. True when that was the error.
    ''' </summary>
    Private Function CommitComboBoxValue(ByVal dgv As DataGridView) As Boolean
        Dim myComboBox As ComboBox = TryCast(dgv.EditingControl, ComboBox)
        If myComboBox Is Nothing Then Return False
        If Not myComboBox.DroppedDown Then
            dgv.CurrentCell.Value = If(myComboBox.SelectedValue, DBNull.Value)
            dgv.CancelEdit()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Both grids share this handler, so validating a row in either grid writes the pending changes
    ''' of both tables.
    ''' </summary>
    Private Sub Gridview_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvContamination.RowValidated, dgvSoil.RowValidated

        Dim dgv As DataGridView = CType(sender, DataGridView)

        ' remove any existing error on the row if the user has corrected the data
        myErrProvider.Clear()

        ' Handle the last blank row in the grid.
        ' If the user never entered any data do not try to update
        If Not dgv.Rows(e.RowIndex).IsNewRow Then

            ' The binding source's EndEdit will cause the change to be written back
            ' to the data table, so force the EndEdit call.
            CType(dgv.DataSource, BindingSource).EndEdit()

            ' update DataSets
            If Not TransSimDataSet.tblLayer.GetChanges Is Nothing Then
                ' Update works on a copy of the changes, so the original rows stay marked as
                ' changed. AcceptChanges below stops the next row from writing them again.
                TblLayerTableAdapter.Update(TransSimDataSet.tblLayer.GetChanges)
                TransSimDataSet.tblLayer.AcceptChanges()

                ' Refill so that values assigned by the database during the write show in the
                ' grid.
                TblLayerTableAdapter.Fill(TransSimDataSet.tblLayer)

            End If

            If Not TransSimDataSet.tblContaminationLayers.GetChanges Is Nothing Then
                ' Same write, accept and refill order as for tblLayer.
                TblContaminationLayersTableAdapter.Update(TransSimDataSet.tblContaminationLayers.GetChanges)
                TransSimDataSet.tblContaminationLayers.AcceptChanges()

                TblContaminationLayersTableAdapter.Fill(TransSimDataSet.tblContaminationLayers)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mono's grid adds a row as soon as its current cell lands on the new-row line, as it does
    ''' while a bound table is filled or filtered. Such rows, which nobody typed in, are dropped
    ''' once the list has been reset. When a new row is written or moves to its place in the sort order, the
    ''' grid's rows are built anew.
    ''' </summary>
    Private Sub GridBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TblLayerBindingSource.ListChanged, TblContaminationLayersBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso IsHandleCreated Then
            BeginInvoke(New MethodInvoker(AddressOf DropUntouchedNewRows))
        ElseIf IsHandleCreated AndAlso NewRowWrittenOrMoved(CType(sender, BindingSource), e) Then
            BeginInvoke(New MethodInvoker(Sub() RebuildGridRows(If(sender Is TblLayerBindingSource, dgvSoil, dgvContamination))))
        End If
    End Sub

    Private Sub DropUntouchedNewRows()
        For Each dgv As DataGridView In {dgvSoil, dgvContamination}
            If dgv.DataSource IsNot Nothing Then
                Dim myView As DataView = CType(CType(dgv.DataSource, BindingSource).List, DataView)
                ' Rows that Mono's grid wrote while it was still adding one belong to no model.
                For Each myRow As DataRow In myView.Table.Select("IDModel IS NULL")
                    myView.Table.Rows.Remove(myRow)
                Next
                Dim newRows As List(Of DataRowView) = myView.Cast(Of DataRowView).Where(Function(r) r.IsNew AndAlso Untouched(r, "IDModel", "ID")).ToList()
                If newRows.Count > 0 Then
                    dgv.CurrentCell = Nothing
                    newRows.ForEach(Sub(r) r.CancelEdit())
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Landing on the new-row line while the list still holds the row added before breaks Mono's grid.
    ''' </summary>
    Private Sub Gridview_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSoil.RowEnter, dgvContamination.RowEnter
        SettleNewRow(CType(sender, DataGridView), e.RowIndex, "IDModel", "ID")
    End Sub

    Private Sub MyTabControl_Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles myTabControl.Deselecting
        ' Switching away from a tab is refused while its entries fail the check.
        If Not CheckTabPage(myTabControl.SelectedTab) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub MyTabControl_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles myTabControl.Validating
        ' Also stops focus from leaving the tab control, which Deselecting alone does not cover.
        If Not CheckTabPage(myTabControl.SelectedTab) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' This reaches only the tab's direct children and their children; controls nested deeper keep
    ''' CausesValidation.
    ''' </summary>
    Private Sub DisableValidation()
        For Each c As Control In myTabControl.SelectedTab.Controls
            For Each c2 As Control In c.Controls
                c2.CausesValidation = False
            Next
            c.CausesValidation = False
        Next

    End Sub

End Class
