Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports ExcelLibrary.SpreadSheet
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Conversion errors on the contamination grid come here instead of the grid's default error
    ''' dialog.
    ''' </summary>
    Private Sub Gridview_DataErrorContamination(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvContamination.DataError
        ' the error provider handles the showing of the error
        myErrProvider.SetError(CType(sender, DataGridView), myRM.GetString("strMissingData"))
        ' Cancel keeps the bad value from being committed, so the cell stays in edit mode until it
        ' is corrected.
        e.Cancel = True
    End Sub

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
    ''' once the list has been reset.
    ''' </summary>
    Private Sub GridBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TblLayerBindingSource.ListChanged, TblContaminationLayersBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso IsHandleCreated Then
            BeginInvoke(New MethodInvoker(AddressOf DropUntouchedNewRows))
        End If
    End Sub

    Private Sub DropUntouchedNewRows()
        For Each dgv As DataGridView In {dgvSoil, dgvContamination}
            If dgv.DataSource IsNot Nothing Then
                Dim newRows As List(Of DataRowView) = CType(CType(dgv.DataSource, BindingSource).List, DataView).Cast(Of DataRowView).Where(Function(r) r.IsNew).ToList()
                If newRows.Count > 0 Then
                    dgv.CurrentCell = Nothing
                    newRows.ForEach(Sub(r) r.CancelEdit())
                End If
            End If
        Next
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


    Private Sub FillByToolStripButton_Click(sender As System.Object, e As System.EventArgs)
        Try
            Me.TblSoilTypeTableAdapter.Fill(Me.TransSimDataSet.tblSoilType)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
