' Handles the form's help buttons, field validation and tab navigation. Each help button opens a
' PDF from the program's Files folder, chosen by myUICult. Each Validating handler checks a
' field's text or selection. On failure it sets an error on myErrProvider, colours the control,
' puts focus back, brings its tab to front and cancels the focus change; ControlValidated undoes
' this once a control passes. CheckTabPage and CheckDataGridView move focus through a page's
' controls and grid cells so those handlers run, then read myErrProvider to decide whether the
' page passes. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both buttons open one shared PDF. The path is BaseDirectory &amp;
    ''' Files\&lt;culture&gt;\&lt;name&gt;[_f].pdf: with myUICult "de-CH" this gives
    ''' Files\de-CH\kAbbau.pdf, and with "fr-CH" it gives Files\fr-CH\kAbbau_f.pdf. The _f suffix is
    ''' added for fr-CH only, and Process.Start is given the document path itself, not a program.
    ''' </summary>
    Private Sub BtnHelp_kAbbau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_kAbbau.Click, btnHelp_kAbbauAquifer.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "kAbbau" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    ''' <summary>
    ''' Same path rule as the handler above, with only the base name changing; every help handler
    ''' below builds its path the same way.
    ''' </summary>
    Private Sub BtnHelp_KonzNiederschlag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_KonzNiederschlag.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "KonzNiederschlag" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Precipitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Precipitation.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Niederschlag" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Berechnungstyp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Berechnungstyp.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Infiltration" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Beobachtungspunkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Beobachtungspunkt.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Beobachtungspkt_GW" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Belastung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Belastung.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Schadstoff_Belastung" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    ''' <summary>
    ''' One handler serves the three buttons btnHelp_focLayer, btnHelp_focAquifer and btnHelp_focPF
    ''' with a single file.
    ''' </summary>
    Private Sub BtnHelp_foc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_focLayer.Click, btnHelp_focAquifer.Click, btnHelp_focPF.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "foc" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Kd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Kd.Click, btnHelp_KdAquifer.Click, btnHelp_KdPF.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Kd" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Mischzone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Mischzone.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Mischzone" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_GWFliess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_GWFliess.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Fliessgeschw" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Untergrundmaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_UntergrundLayer.Click, btnHelp_UntergrundAquifer.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Untergrundmaterialien" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Versickerung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Versickerung.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Versick_Bruchteil" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_PF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_PF.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "praefFlow" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    ''' <summary>
    ''' Opens the same Untergrundmaterialien file as BtnHelp_Untergrundmaterial_Click.
    ''' </summary>
    Private Sub BtnHelp_PFUntergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_PFUntergrund.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Untergrundmaterialien" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_Precision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Precision.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Berechnungspräzision" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    Private Sub BtnHelp_schadstoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_Schadstoff.Click
        System.Diagnostics.Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\" & "Schadstoff" & IIf(myUICult = "fr-CH", "_f", "") & ".pdf")
    End Sub

    ''' <summary>
    ''' Accepts only a number from 0 to 1 inclusive; empty text is rejected. myValid starts True
    ''' and is cleared on any failure, so True means the value passed.
    ''' </summary>
    Private Sub Validate_0to1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SceInfiltrationTextBox.Validating, _
        GWFocTextBox.Validating, ScePFInfiltrationTextBox.Validating, ScePFFluxFocTextBox.Validating, ScePFSoilTextBox.Validating
        Dim myValid As Boolean = True
        If CType(sender, TextBox).Text = "" Then myValid = False
        If Not IsNumeric(CType(sender, TextBox).Text) Then myValid = False
        If IsNumeric(CType(sender, TextBox).Text) Then
            ' Comparing Text with a number converts the text to Double, so the test is numeric:
            ' "0.5" passes, "1.2" and "-0.1" fail, and the bounds 0 and 1 themselves pass.
            If CType(sender, TextBox).Text < 0 Or CType(sender, TextBox).Text > 1 Then myValid = False
        End If

        ' On failure the error text comes from myRM, the background turns Tomato, focus returns to
        ' the control and its tab is brought to front; the Validate_ handlers below repeat this
        ' same sequence.
        If Not myValid Then
            myErrProvider.SetError(CType(sender, TextBox), myRM.GetString("strValueBetween0And1"))
            CType(sender, TextBox).BackColor = Color.Tomato
            CType(sender, TextBox).Focus()
            ' Only a control placed directly on a TabPage switches tabs; inside a GroupBox the
            ' Parent is the group and the tab stays as it is. SelectTab raises
            ' myTabControl.Selecting, which MyTabControl_Selecting cancels while selectedModel is
            ' 0.
            If TypeOf CType(sender, Control).Parent Is TabPage Then
                myTabControl.SelectTab(CType(sender, Control).Parent)
            End If
            ' Cancelling Validating keeps focus in the control and suppresses its Validated event,
            ' so ControlValidated does not clear this error.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Rejects empty or non-numeric text and any value at or below zero: "0" fails, "0.001" passes.
    ''' SceTimeTextBox also has Validate_geq0 attached, so its text goes through both checks.
    ''' </summary>
    Private Sub Validate_gt0(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SceTimeTextBox.Validating, _
        GWvTextBox.Validating, ScePrecipitationTextBox.Validating, ContAreaTextBox.Validating, GWMixZoneTextBox.Validating
        Dim myValid As Boolean = True
        If CType(sender, TextBox).Text = "" Then myValid = False
        If Not IsNumeric(CType(sender, TextBox).Text) Then myValid = False
        If IsNumeric(CType(sender, TextBox).Text) Then
            If CType(sender, TextBox).Text <= 0 Then myValid = False
        End If

        If Not myValid Then
            myErrProvider.SetError(CType(sender, TextBox), myRM.GetString("strValueGreater0"))
            CType(sender, TextBox).BackColor = Color.Tomato
            CType(sender, TextBox).Focus()
            If TypeOf CType(sender, Control).Parent Is TabPage Then
                myTabControl.SelectTab(CType(sender, Control).Parent)
            End If
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same as Validate_gt0, except that zero is allowed: "0" passes, "-1" fails.
    ''' </summary>
    Private Sub Validate_geq0(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SceXobsTextBox.Validating, _
        SceZobsTextBox.Validating, ScePFFluxKdTextBox.Validating, GWKdTextBox.Validating, _
        ContPrecipitationTextBox.Validating, SceTimeTextBox.Validating, SceYobsTextBox.Validating, GWWkTextBox.Validating
        Dim myValid As Boolean = True
        If CType(sender, TextBox).Text = "" Then myValid = False
        If Not IsNumeric(CType(sender, TextBox).Text) Then myValid = False
        If IsNumeric(CType(sender, TextBox).Text) Then
            If CType(sender, TextBox).Text < 0 Then myValid = False
        End If

        If Not myValid Then
            myErrProvider.SetError(CType(sender, TextBox), myRM.GetString("strValueGreaterEqual0"))
            CType(sender, TextBox).BackColor = Color.Tomato
            CType(sender, TextBox).Focus()
            If TypeOf CType(sender, Control).Parent Is TabPage Then
                myTabControl.SelectTab(CType(sender, Control).Parent)
            End If
            e.Cancel = True
        End If
    End Sub

    Private Sub Validate_numeric(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim myValid As Boolean = True

        If CType(sender, TextBox).Text = "" Then myValid = False
        If Not IsNumeric(CType(sender, TextBox).Text) Then myValid = False

        If Not myValid Then
            myErrProvider.SetError(CType(sender, TextBox), myRM.GetString("strMissingValue"))
            CType(sender, TextBox).BackColor = Color.Tomato
            CType(sender, TextBox).Focus()
            If TypeOf CType(sender, Control).Parent Is TabPage Then
                myTabControl.SelectTab(CType(sender, Control).Parent)
            End If
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Any non-empty text passes, including text made only of blanks, since the test compares
    ''' against "" only.
    ''' </summary>
    Private Sub Validate_empty(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ModelNameTextBox.Validating
        Dim myValid As Boolean = True
        If CType(sender, TextBox).Text = "" Then myValid = False

        If Not myValid Then
            myErrProvider.SetError(CType(sender, TextBox), myRM.GetString("strMissingName"))
            CType(sender, TextBox).BackColor = Color.Tomato
            CType(sender, TextBox).Focus()
            If TypeOf CType(sender, Control).Parent Is TabPage Then
                myTabControl.SelectTab(CType(sender, Control).Parent)
            End If
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A combo fails when nothing is selected or when its SelectedValue converts to -1.
    ''' </summary>
    Private Sub Validate_emptyList(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContaminantNameComboBox.Validating, SceTypeComboBox.Validating, ScePFLayerNameComboBox.Validating, IDSoilTypeComboBox.Validating
        Dim myValid As Boolean = True
        ' Or evaluates both sides even when SelectedValue is Nothing; CInt(Nothing) gives 0, so
        ' that case fails through the first test alone.
        If CType(sender, ComboBox).SelectedValue Is Nothing Or CInt(CType(sender, ComboBox).SelectedValue) = -1 Then myValid = False

        If Not myValid Then
            myErrProvider.SetError(CType(sender, ComboBox), myRM.GetString("strSelectValue"))
            CType(sender, ComboBox).BackColor = Color.Tomato
            CType(sender, ComboBox).Focus()
            If TypeOf CType(sender, Control).Parent Is TabPage Then
                myTabControl.SelectTab(CType(sender, Control).Parent)
            End If
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only for a control whose Validating handler let it pass.
    ''' </summary>
    Private Sub ControlValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    ModelNameTextBox.Validated, _
                    ContaminantNameComboBox.Validated, _
                    ContAreaTextBox.Validated, _
                    SceTypeComboBox.Validated, _
                    SceTimeTextBox.Validated, _
                    SceXobsTextBox.Validated, _
                    ScePFFluxKdTextBox.Validated, _
                    ScePFFluxFocTextBox.Validated, _
                    ScePFLayerNameComboBox.Validated, _
                    ScePFInfiltrationTextBox.Validated, _
                    ScePFSoilTextBox.Validated, _
                    SceInfiltrationTextBox.Validated, _
                    ScePrecipitationTextBox.Validated, _
                    SceZobsTextBox.Validated, _
                    SceYobsTextBox.Validated, _
                    IDSoilTypeComboBox.Validated, _
                    GWMixZoneTextBox.Validated, _
                    GWWkTextBox.Validated, _
                    GWKdTextBox.Validated, _
                    GWFocTextBox.Validated, _
                    GWvTextBox.Validated

        ' Clear removes the error from every control on the provider, not only the sender,
        ' including a message Gridview_DataErrorSoil put on a grid.
        myErrProvider.Clear()
        If TypeOf sender Is TextBox Then
            CType(sender, TextBox).BackColor = SystemColors.Window
        End If
        If TypeOf sender Is ComboBox Then
            CType(sender, ComboBox).BackColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Moves one tab forward. MyTabControl_Selecting can cancel the move while no model is
    ''' selected, and MyTabControl_ChangeImages runs in either case.
    ''' </summary>
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       btnModel_Next.Click, btnSoil_Next.Click, btnContamination_Next.Click, btnScenario_Next.Click

        myTabControl.SelectTab(myTabControl.SelectedIndex + 1)
        Call MyTabControl_ChangeImages()
    End Sub

    ''' <summary>
    ''' Mirror of BtnNext_Click, moving one tab back under the same Selecting guard.
    ''' </summary>
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnSoil_Back.Click, btnContamination_Back.Click, btnScenario_Back.Click, btnCalculation_Back.Click
        myTabControl.SelectTab(myTabControl.SelectedIndex - 1)
        Call MyTabControl_ChangeImages()

    End Sub

    ''' <summary>
    ''' Guards every tab change, including those made by SelectTab in this file: while selectedModel
    ''' is still 0, the user is told to pick a model and the current tab stays.
    ''' </summary>
    Private Sub MyTabControl_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles myTabControl.Selecting
        If selectedModel = 0 Then
            MsgBox("Bitte ein Modell auswählen", MsgBoxStyle.Critical, My.Application.Info.Title)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole entry on a mouse click so that typing replaces the old value; empty boxes
    ''' are left alone.
    ''' </summary>
    Private Sub Textbox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GWMixZoneTextBox.MouseDown, GWWkTextBox.MouseDown, GWKdTextBox.MouseDown, GWFocTextBox.MouseDown, GWvTextBox.MouseDown
        If CType(sender, TextBox).Text <> String.Empty Then
            CType(sender, TextBox).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no checked control on the page carries an error. It scans the page's
    ''' direct controls and looks only at enabled TextBox, ComboBox, GroupBox and DataGridView.
    ''' Select moves focus onto each in turn, so the control losing focus runs its Validating
    ''' handler before myErrProvider is read. A container's children are visited the same way, and
    ''' grids among them go to CheckDataGridView.
    ''' </summary>
    Private Function CheckTabPage(ByVal myPage As TabPage) As Boolean
        Dim myResult As Boolean = True

        For Each myControl As Control In myPage.Controls
            ' Once myResult is False this test fails for every later control, so the scan
            ' effectively stops there.
            If myResult And myControl.Enabled And (TypeOf myControl Is TextBox Or TypeOf myControl Is ComboBox Or TypeOf myControl Is GroupBox Or TypeOf myControl Is DataGridView) Then

                If TypeOf myControl Is DataGridView Then
                    myResult = CheckDataGridView(myControl)
                End If

                ' A grid failure returns at once, before ToolStripMenuItem1 below is updated.
                If Not myResult Then
                    Return myResult
                Else
                    myControl.Select()
                    myResult = myErrProvider.GetError(myControl) = ""

                    If myControl.Controls.Count > 0 Then
                        For Each myChild As Control In myControl.Controls
                            myChild.Select()
                            If myResult And myChild.Enabled And (TypeOf myChild Is TextBox Or TypeOf myChild Is ComboBox) Then
                                ' SelectNextControl moves focus past the child (forward, tab stops
                                ' only, into nested containers, wrapping). The child thus loses
                                ' focus and is validated before its error is read.
                                Me.SelectNextControl(myChild, True, True, True, True)
                                myResult = myErrProvider.GetError(myChild) = ""
                            End If
                            If (myResult And TypeOf myChild Is DataGridView) Then
                                myResult = CheckDataGridView(CType(myChild, DataGridView))
                            End If
                            ' A failing child also returns here and leaves ToolStripMenuItem1
                            ' unchanged.
                            If Not myResult Then Return myResult
                        Next
                    End If
                End If
            End If
        Next

        ' Reached when the scan finished or when a plain control without children failed; the menu
        ' item is enabled only when the whole page passed.
        If Not myResult Then
            Me.ToolStripMenuItem1.Enabled = False
        Else
            Me.ToolStripMenuItem1.Enabled = True
        End If
        Return myResult
    End Function


    ''' <summary>
    ''' Walks the grid from row 0 and stops at the first new-row placeholder or at the first error.
    ''' Making each visible cell current forces the grid to leave the previous cell, which runs its
    ''' validation and, for dgvSoil, DataError. The grid's own error on myErrProvider is read after
    ''' every column. Example: two data rows plus the new row visit rows 0 and 1 and stop at row 2.
    ''' </summary>
    Private Function CheckDataGridView(ByVal myGridView As DataGridView) As Boolean
        Dim myResult As Boolean = True
        Dim iRow As Integer = 0
        Dim iCol As Integer = 0
        While myResult And Not myGridView.Rows(iRow).IsNewRow And iRow <= myGridView.Rows.Count - 1
            iCol = 0
            While myResult And iCol < myGridView.Columns.Count
                If myGridView.Rows(iRow).Cells(iCol).Visible Then
                    Try
                        ' Setting CurrentCell can throw when the grid refuses to leave the current
                        ' cell; the exception is dropped, and any error is read from myErrProvider
                        ' just below.
                        myGridView.CurrentCell = myGridView.Rows(iRow).Cells(iCol)
                    Catch
                    End Try
                End If
                myResult = myErrProvider.GetError(myGridView) = ""
                iCol += 1
            End While
            iRow += 1
        End While
        Return myResult
    End Function

    ''' <summary>
    ''' Before the grid leaves a row, the current cell is stepped through each visible cell of that
    ''' row so every cell is committed and checked. Cells are moved through only while the grid has
    ''' no error. The row change is cancelled as soon as an error appears, which keeps the user in
    ''' the faulty row.
    ''' </summary>
    Private Sub Gridview_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvContamination.RowValidating, dgvSoil.RowValidating
        Dim dgv As DataGridView = sender
        For Each cell As DataGridViewCell In dgv.Rows(e.RowIndex).Cells
            If cell.Visible Then
                If myErrProvider.GetError(dgv) Is String.Empty Then
                    Try
                        dgv.CurrentCell = cell
                    Catch ex As Exception
                    End Try
                End If

                e.Cancel = myErrProvider.GetError(dgv) <> ""
                If e.Cancel Then Exit For
            End If
        Next
    End Sub

    Private Sub Gridview_DataErrorSoil(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSoil.DataError
        ' When CommitComboBoxValue returns True, the handler leaves without recording an error.
        If CommitComboBoxValue(CType(sender, DataGridView)) Then Exit Sub
        ' The error is attached to the grid (Mono has no EditingPanel), where GetError reads it.
        myErrProvider.SetError(CType(sender, DataGridView), myRM.GetString("strMissingData"))
        ' Cancel stops the grid from going on with the change that raised the error.
        e.Cancel = True
    End Sub

End Class
