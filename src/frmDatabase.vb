Option Compare Text

Public Class frmDatabase


    ''' <summary>
    ''' Pollutants with an ID up to this value are built in. They are read-only when the tab is
    ''' entered and cannot be deleted.
    ''' </summary>
    Private Const builtin As Integer = 60

    ''' <summary>
    ''' True while the sites list is not to be kept quiet: while the grid is rebuilt, or the dialog closes.
    ''' </summary>
    Private sitesSettled As Boolean = False

    Private Sub frmDatabase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A grid that is bound while its table is filled adds a row of its own under Mono (its current cell
        ' lands on the new-row line), so the grids are bound only after the Fills.
        For Each dgv As DataGridView In {dgvPollutant, dgvSoiltype, dgvSites}
            dgv.DataSource = Nothing
        Next
        Me.TblPrecipitationTableAdapter.Fill(Me.TransSimDataSet.tblPrecipitation)
        Me.TblPollutantNameTableAdapter.Fill(Me.TransSimDataSet.tblPollutantName)
        Me.TransSimDataSet.tblPollutantName.AcceptChanges()
        Me.TblPollutantTableAdapter.Fill(Me.TransSimDataSet.tblPollutant)
        Me.TransSimDataSet.tblPollutant.AcceptChanges()
        Me.TblSoilTypeTableAdapter.Fill(Me.TransSimDataSet.tblSoilType)
        Me.TransSimDataSet.tblSoilType.AcceptChanges()
        ' tblContamination is loaded only so UserDeletingRow can refuse to delete a pollutant that
        ' is still referenced.
        Me.TblContaminationTableAdapter1.Fill(Me.TransSimDataSet.tblContamination)

        ' Only de-CH and fr-CH change the name column and the count text. Any other culture keeps
        ' the designer settings.
        Select Case Threading.Thread.CurrentThread.CurrentUICulture.Name
            Case Is = "de-CH"
                NameDataGridViewComboBoxColumn.DataPropertyName = "Deutsch"
                BindingNavigator1.CountItemFormat = "von {0}"
                myBindingNavigator.CountItemFormat = "von {0}"
            Case Is = "fr-CH"
                NameDataGridViewComboBoxColumn.DataPropertyName = "Francais"
                BindingNavigator1.CountItemFormat = "sur {0}"
                myBindingNavigator.CountItemFormat = "sur {0}"
        End Select
        ' Mono's grids drop the rows that the Fill above brought into a bound list; binding them anew shows them.
        dgvPollutant.DataSource = TblPollutantBindingSource
        dgvSoiltype.DataSource = TblSoilTypeBindingSource
        dgvSites.DataSource = tblPrecipitationBindingSource
    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Tag = 1
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Tag = 0
        Me.Close()
    End Sub 'cmdCancel_Click


    Private Sub frmDatabase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Saves only after OK, read from the DialogResult that the OK button sets: Mono closes a modal form
        ' as soon as the button sets it, before cmdOK_Click sets Tag. Cancel or a close without either
        ' button leaves no OK. A row still being typed is left and written first: it takes its ID on leaving and
        ' counts as a change once written; a row nothing was typed into is dropped, also when Mono's grid wrote it
        ' on leaving it. A value its cell refuses keeps the grid in that cell: the value, which is not written, is
        ' given up, so that the grid keeps no current cell on a row dropped here.
        If Me.DialogResult = DialogResult.OK Then
            sitesSettled = True
            For Each dgv As DataGridView In {dgvPollutant, dgvSoiltype, dgvSites}
                dgv.CurrentCell = Nothing
                If dgv.CurrentCell IsNot Nothing Then
                    dgv.CancelEdit()
                    dgv.CurrentCell = Nothing
                End If
                Dim myList As BindingSource = CType(dgv.DataSource, BindingSource)
                Dim i As Integer = NewListRowIndex(myList)
                If i >= 0 AndAlso Untouched(CType(myList(i), DataRowView), "ID") Then CType(myList(i), DataRowView).CancelEdit() Else myList.EndEdit()
                For Each myRow As DataRowView In CType(myList.List, DataView).Cast(Of DataRowView).Where(Function(r) r.Row.RowState = DataRowState.Added AndAlso Untouched(r, "ID")).ToList()
                    myRow.Delete()
                Next
            Next
        End If
        If (TransSimDataSet.HasChanges And Me.DialogResult = DialogResult.OK) Then
            Me.TblPollutantBindingSource.EndEdit()
            If (MsgBox(myRM.GetString("strSaveChangesToDB"), _
                       MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes) Then
                If (Not IsNothing(Me.TransSimDataSet.Tables("tblPollutant").GetChanges)) Then
                    ' Update gets the copy from GetChanges, so the bound rows keep their change
                    ' state until AcceptChanges marks them unchanged.
                    TblPollutantTableAdapter.Update(Me.TransSimDataSet.Tables("tblPollutant").GetChanges)
                    Me.TransSimDataSet.tblPollutant.AcceptChanges()
                End If

                If (Not IsNothing(Me.TransSimDataSet.Tables("tblPrecipitation").GetChanges)) Then
                    TblPrecipitationTableAdapter.Update(Me.TransSimDataSet.Tables("tblPrecipitation").GetChanges)
                End If

                If (Not IsNothing(Me.TransSimDataSet.Tables("tblSoilType").GetChanges)) Then
                    TblSoilTypeTableAdapter.Update(Me.TransSimDataSet.Tables("tblSoilType").GetChanges)
                End If
            End If
        End If
    End Sub

    Private Sub tabPollutant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPollutant.Enter
        'Sorgt dafür, dass alte, prädefinierte Datensätze nicht zum Editieren in der GUI vorhanden sind 
        For Each checkRow As DataGridViewRow In dgvPollutant.Rows
            ' The new row has no ID yet and stays editable.
            If (Not checkRow.IsNewRow AndAlso Not IsDBNull(checkRow.Cells(0).Value)) Then
                If (CLng(checkRow.Cells(0).Value) <= builtin) Then
                    checkRow.ReadOnly = True
                End If
            End If
        Next

    End Sub 'tabPollutant_Enter


    Private Sub TabControl_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles DBTabControl.DrawItem
        ' Create a new Rectangle with the bounds of the last Rectangle in the TabControl 
        Dim lastTabRect As Rectangle
        ' Fills the strip to the right of the last tab, 5 px higher than the tabs, so the default
        ' background does not show there.
        lastTabRect = Me.DBTabControl.GetTabRect(Me.DBTabControl.TabPages.Count - 1)
        ' Create another RectangleF - right of and some pixels up from "lastTabRect" 
        Dim lastTabRectF As New RectangleF(lastTabRect.X + lastTabRect.Width, lastTabRect.Y - 5, Me.DBTabControl.Width - (lastTabRect.X + lastTabRect.Width), lastTabRect.Height + 5)
        ' Fill the areas of "lastTabRectF" and "e.Bounds" (current Tab space) 
        With e.Graphics
            .FillRectangle(Brushes.LightSkyBlue, lastTabRectF)
            .FillRectangle(Brushes.LightSkyBlue, e.Bounds)
        End With
        ' Draw text on Tab (current Tab) 
        Dim tabFont As Font
        ' The font is the form font plus 4, measured in pixels. The text is centred across the tab
        ' and drawn 5 px below its top.
        tabFont = New Font(Me.Font.FontFamily, Me.Font.Size + 4, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim tabTitleSize As SizeF
        tabTitleSize = e.Graphics.MeasureString(Me.DBTabControl.TabPages(e.Index).Text, tabFont)
        e.Graphics.DrawString(Me.DBTabControl.TabPages(e.Index).Text, _
                              tabFont, Brushes.White, e.Bounds.X + (e.Bounds.Width - tabTitleSize.Width) / 2, _
                              e.Bounds.Y + 5)
        tabFont.Dispose()
    End Sub 'TabControl_DrawItem

    Private Sub dgvPollutant_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvPollutant.UserDeletingRow
        Dim myID As Integer = CInt(e.Row.Cells(0).FormattedValue)
        If (myID <= builtin) Then
            MsgBox(myRM.GetString("strPollutantNoDelete"), MsgBoxStyle.OkOnly, My.Application.Info.Title)
            e.Cancel = True
        ElseIf (Me.TransSimDataSet.Tables("tblContamination").Select("IDPollutant=" & myID).Length > 0) Then
            MsgBox(myRM.GetString("strPollutantInUse"), MsgBoxStyle.OkOnly, My.Application.Info.Title)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' When a new row is written or moves to its place in the sort order, the grid's rows are built anew.
    ''' </summary>
    Private Sub Grid_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TblPollutantBindingSource.ListChanged, TblSoilTypeBindingSource.ListChanged, tblPrecipitationBindingSource.ListChanged
        If IsHandleCreated AndAlso NewRowWrittenOrMoved(CType(sender, BindingSource), e) Then
            Dim dgv As DataGridView = {dgvPollutant, dgvSoiltype, dgvSites}.First(Function(g) g.DataSource Is sender)
            BeginInvoke(New MethodInvoker(Sub() RebuildGridRows(dgv)))
        End If
    End Sub

    Private Sub Grid_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvPollutant.UserAddedRow, dgvSoiltype.UserAddedRow, dgvSites.UserAddedRow
        ' Mono raises this while it is still adding the row; its new-row line is kept once that is done.
        BeginInvoke(New MethodInvoker(Sub() KeepNewRowLine(CType(sender, DataGridView))))
    End Sub

    Private Sub Grid_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPollutant.RowEnter, dgvSoiltype.RowEnter, dgvSites.RowEnter
        SettleNewRow(CType(sender, DataGridView), e.RowIndex, "ID")
    End Sub

    Private Sub dgvPollutant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPollutant.KeyDown
        ' Mono's grid deletes the selected row on the Delete key without raising UserDeletingRow: the check
        ' runs here, and a refused row is unselected, so the key deletes nothing.
        If (e.KeyCode = Keys.Delete AndAlso dgvPollutant.SelectedRows.Count = 1 AndAlso Not dgvPollutant.SelectedRows(0).IsNewRow) Then
            Dim deletingArgs As New DataGridViewRowCancelEventArgs(dgvPollutant.SelectedRows(0))
            dgvPollutant_UserDeletingRow(sender, deletingArgs)
            If deletingArgs.Cancel Then
                dgvPollutant.ClearSelection()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub dgvPollutant_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPollutant.RowLeave
        ' Rows from index builtin onward that have no ID yet get the highest ID plus one, which no
        ' other row holds, also after a deletion. This is a row index, so it relies on the ID sort
        ' set on the binding source.
        If (e.RowIndex >= builtin AndAlso IsDBNull(dgvPollutant.Rows(e.RowIndex).Cells("ID").Value)) Then
            dgvPollutant.Rows(e.RowIndex).Cells(0).Value = CInt(Me.TransSimDataSet.tblPollutant.Compute("MAX(ID)", "")) + 1
        End If
    End Sub

    Private Sub dgvPollutant_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvPollutant.ColumnAdded
        ' Header clicks cannot sort, so the rows keep the ID order that the builtin checks depend
        ' on.
        e.Column.SortMode = DataGridViewColumnSortMode.NotSortable
    End Sub

    Private Sub dgvSoiltype_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvSoiltype.ColumnAdded
        e.Column.SortMode = DataGridViewColumnSortMode.NotSortable
    End Sub


    Private Sub btnHelp_Kd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_Kd.Click
        ' The file path is BaseDirectory\Files\<culture>\Kd.pdf, or Kd_f.pdf under fr-CH.
        ' Process.Start opens it with the viewer registered for PDF.
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Kd" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub btnHelp_Koc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_Koc.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Koc" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub btnHelp_KH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_KH.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\KHenry" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub dgvPollutant_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvPollutant.Scroll
        If (e.ScrollOrientation = ScrollOrientation.HorizontalScroll) Then
            paintHelpButtons(dgvPollutant.FirstDisplayedScrollingColumnHiddenWidth)
        End If
    End Sub

    Private Sub dgvPollutant_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvPollutant.Paint
        paintHelpButtons(dgvPollutant.FirstDisplayedScrollingColumnHiddenWidth)

    End Sub

    ''' <summary>
    ''' Places the three help buttons over the centres of the Kh, Koc and Kd columns. The code
    ''' expects these columns to sit side by side in that order. A button is hidden when it would
    ''' reach past the grid's display rectangle.
    ''' </summary>
    Private Sub paintHelpButtons(ByVal leftOffset As Integer)
        If (DBTabControl.SelectedIndex = 0) Then
            Dim whichDGV As DataGridView
            whichDGV = dgvPollutant
            Dim offSetLeft As Integer = whichDGV.Left + whichDGV.RowHeadersWidth

            ' Sums the widths of the displayed columns left of Kh. For example, with row headers
            ' 40 wide and columns of 100, 80, 60 and 70, the offset is 350, so the KH button goes
            ' at 350 + Kh width / 2.
            For colCount As Integer = whichDGV.Columns.Count - 1 To 0 Step -1
                If (colCount >= whichDGV.FirstDisplayedScrollingColumnIndex And colCount < (whichDGV.Columns("KhDataGridViewTextBoxColumn").Index)) Then
                    offSetLeft += whichDGV.Columns(colCount).Width
                End If
            Next
            ' leftOffset is the part of the first scrolled column hidden off the left edge.
            ' Subtracting it keeps the buttons in line while scrolling.
            offSetLeft -= leftOffset
            Dim offSetTop As Integer = whichDGV.Top + 40

            Dim newPoint As New Point(offSetLeft + CInt(Me.KhDataGridViewTextBoxColumn.Width / 2), offSetTop)
            If ((newPoint.X + btnHelp_KH.Width) <= whichDGV.DisplayRectangle.Width) Then
                Me.btnHelp_KH.Visible = True
                Me.btnHelp_KH.Location = newPoint
            Else
                Me.btnHelp_KH.Visible = False
            End If

            newPoint = New Point(offSetLeft + Me.KhDataGridViewTextBoxColumn.Width + CInt(Me.KocDataGridViewTextBoxColumn.Width / 2), offSetTop)
            If ((newPoint.X + btnHelp_Koc.Width) < whichDGV.DisplayRectangle.Width) Then
                Me.btnHelp_Koc.Location = newPoint
                Me.btnHelp_Koc.Visible = True
            Else
                Me.btnHelp_Koc.Visible = False
            End If

            newPoint = New Point(offSetLeft + Me.KhDataGridViewTextBoxColumn.Width + Me.KocDataGridViewTextBoxColumn.Width +
                                            CInt(Me.KdDataGridViewTextBoxColumn.Width / 2), offSetTop)
            If ((newPoint.X + Me.btnHelp_Kd.Width) <= whichDGV.DisplayRectangle.Width) Then
                Me.btnHelp_Kd.Visible = True
                Me.btnHelp_Kd.Location = newPoint
            Else
                Me.btnHelp_Kd.Visible = False
            End If
        Else
            btnHelp_Kd.Visible = False
            btnHelp_KH.Visible = False
            btnHelp_Koc.Visible = False
        End If
        ' Hides the ID column on every repaint; setting it again would make Mono repaint without end.
        If ID.Visible Then ID.Visible = False
    End Sub 'paintHelpButtons

    Private Sub tabPrecipitation_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPrecipitation.Enter
        If dgvSites.Columns("colID").Visible Then dgvSites.Columns("colID").Visible = False
    End Sub

    Private Sub dgvSites_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSites.DataError
        ' Shows the missing-data hint beside the grid (Mono's grid has no editing panel, here and in the
        ' cell checks below) and cancels, instead of letting the grid raise its own error.
        myErrProvider.SetError(CType(sender, DataGridView), myRM.GetString("strMissingData"))
        e.Cancel = True
    End Sub

    Private Sub dgvSites_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvSites.CellValidating
        ' Builds the decimal-separator hint from the current culture. CStr(0.5) gives "0.5" or
        ' "0,5", so the character at index 1 is the separator.
        Dim strexemple As String = myRM.GetString("strDecimalSeparator") & " '" & CStr(0.5).Substring(1, 1) & "'"
        If (Not dgvSites.Rows(e.RowIndex).IsNewRow) Then
            Dim validated As Boolean = True

            Select Case dgvSites.Columns(e.ColumnIndex).Name
                Case Is = "colPostcode"
                    If (e.RowIndex > 0) Then
                        If (Not IsNumeric(e.FormattedValue)) Then
                            myErrProvider.SetError(dgvSites, strexemple)
                            validated = False
                        ElseIf (CStr(e.FormattedValue).Length > Me.TransSimDataSet.tblPrecipitation.Columns("Postcode").MaxLength) Then
                            myErrProvider.SetError(dgvSites, myRM.GetString("strStringTooLong"))
                            validated = False
                        End If
                    End If
                Case Is = "colPrecipitation"
                    If (e.RowIndex > 0) Then
                        If (Not IsNumeric(e.FormattedValue)) Then
                            myErrProvider.SetError(dgvSites, strexemple)
                            validated = False
                        ElseIf (CStr(e.FormattedValue).Length > Me.TransSimDataSet.tblPrecipitation.Columns("Precipitation").MaxLength) Then
                            myErrProvider.SetError(dgvSites, myRM.GetString("strStringTooLong"))
                            validated = False
                        End If
                    End If
                Case Is = "colMunicipality", "colSite"
                    If (CStr(e.FormattedValue).Length > Me.TransSimDataSet.tblPrecipitation.Columns(dgvSites.Columns(e.ColumnIndex).DataPropertyName).MaxLength) Then
                        myErrProvider.SetError(dgvSites, myRM.GetString("strStringTooLong"))
                        validated = False
                    End If
            End Select

            If Not validated Then
                ' A red cell plus Cancel keeps the user in the cell until the value passes. A
                ' valid value clears every error shown by the provider.
                dgvSites.CurrentCell.Style.BackColor = Color.Tomato
                e.Cancel = True
                ' Mono's grid writes the list's current row when a cell refuses a value, which would write the new
                ' row: the list holds no current row until the grid is done, then the same one, or the last when the new
                ' row has been dropped meanwhile.
                If CType(dgvSites.Rows(e.RowIndex).DataBoundItem, DataRowView).IsNew Then
                    Dim listPositionField As Reflection.FieldInfo = GetType(CurrencyManager).GetField("listposition", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Dim myManager As CurrencyManager = tblPrecipitationBindingSource.CurrencyManager
                    Dim savedPosition As Object = listPositionField.GetValue(myManager)
                    listPositionField.SetValue(myManager, -1)
                    BeginInvoke(New MethodInvoker(Sub() listPositionField.SetValue(myManager, Math.Min(CInt(savedPosition), myManager.Count - 1))))
                End If
            Else
                dgvSites.CurrentCell.Style.BackColor = SystemColors.Window
                myErrProvider.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A site takes its place by postcode as soon as it is written, and Mono's grid, told, rebuilds its rows
    ''' under the current cell it is moving: while an edited cell or a new row is left, the list keeps quiet.
    ''' </summary>
    Private Sub dgvSites_Leave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSites.CellValidated, dgvSites.RowLeave
        Dim myRow As DataRowView = TryCast(dgvSites.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If dgvSites.IsCurrentCellInEditMode OrElse (myRow IsNot Nothing AndAlso myRow.IsNew) Then QuietSites()
    End Sub

    ''' <summary>
    ''' The sites list keeps quiet until the grid is done; then sites written with nothing filled in (Mono's grid
    ''' writes a new row it leaves, or whose cell refuses a value) are taken away and the grid's rows built anew.
    ''' </summary>
    Private Sub QuietSites()
        If sitesSettled OrElse Not tblPrecipitationBindingSource.RaiseListChangedEvents Then Exit Sub
        tblPrecipitationBindingSource.RaiseListChangedEvents = False
        BeginInvoke(New MethodInvoker(Sub()
                                          sitesSettled = True
                                          For Each myRow As DataRow In TransSimDataSet.tblPrecipitation.Select("Postcode IS NULL AND Municipality IS NULL AND Site IS NULL AND Precipitation IS NULL", "", DataViewRowState.Added)
                                              myRow.Table.Rows.Remove(myRow)
                                          Next
                                          tblPrecipitationBindingSource.RaiseListChangedEvents = True
                                          RebuildGridRows(dgvSites)
                                          sitesSettled = False
                                      End Sub))
    End Sub

    Private Sub dgvSites_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvSites.Paint
        ' colID is hidden on every paint as well as on tab entry.
        If dgvSites.Columns("colID").Visible Then dgvSites.Columns("colID").Visible = False
    End Sub


End Class
