Option Compare Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim folderName As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\TransSim 2.1"
        ' Must run before ReadTables, so that a |DataDirectory| token in a connection string
        ' resolves to this per-user folder when the tables are filled.
        AppDomain.CurrentDomain.SetData("DataDirectory", folderName)

        Call ReadTables()
        Call PopulateTree(0)

        'Translate comboboxes
        ' Throws if myUICult is shorter than two characters. A culture other than de or fr keeps
        ' the designer's DisplayMember and ImageList.
        Select Case myUICult.Substring(0, 2)
            Case "de"
                Me.ContaminantNameComboBox.DisplayMember = "Deutsch"
                Me.myTabControl.ImageList = Me.myImageList
            Case "fr"
                Me.ContaminantNameComboBox.DisplayMember = "Francais"
                Me.myTabControl.ImageList = Me.myImageList_fr
        End Select

        'add text with subscript 'oc'
        Me.rtb_GWfoc.Text = ""
        ' Text is cleared first so that SelectedRtf replaces the whole content instead of
        ' inserting at the caret.
        Me.rtb_GWfoc.SelectedRtf = "{\rtf1 f{\sub OC}}"
        Me.rtb_GWfoc.SelectionAlignment = HorizontalAlignment.Center

        Me.rtb_Soilfoc.Text = ""
        Me.rtb_Soilfoc.SelectedRtf = "{\rtf1 f{\sub OC}}"
        Me.rtb_Soilfoc.SelectionAlignment = HorizontalAlignment.Center

        'add text with subscript 'd'
        Me.rtb_GWKd.Text = ""
        Me.rtb_GWKd.SelectedRtf = "{\rtf1 K{\sub d}}"
        Me.rtb_GWKd.SelectionAlignment = HorizontalAlignment.Center

        Me.rtb_SoilKd.Text = ""
        Me.rtb_SoilKd.SelectedRtf = "{\rtf1 K{\sub d}}"
        Me.rtb_SoilKd.SelectionAlignment = HorizontalAlignment.Center

        'add text 'kAbbau'
        Me.rtb_GWkAbbau.Text = ""
        ' The resource string is assigned as RTF, so it is expected to hold RTF markup rather than
        ' plain text.
        Me.rtb_GWkAbbau.SelectedRtf = myRM.GetString("strKDegradation")
        Me.rtb_GWkAbbau.SelectionAlignment = HorizontalAlignment.Center

        Me.rtb_SoilkAbbau.Text = ""
        Me.rtb_SoilkAbbau.SelectedRtf = myRM.GetString("strKDegradation")
        Me.rtb_SoilkAbbau.SelectionAlignment = HorizontalAlignment.Center

        'add text with superscript '²'
        Me.rtb_m2.Text = ""
        Me.rtb_m2.SelectedRtf = "{\rtf1 m{\super 2}}"
        Me.rtb_m2.SelectionAlignment = HorizontalAlignment.Left

        'add text with subscript 'oc'
        Me.rtb_PFfoc.Text = ""
        Me.rtb_PFfoc.SelectedRtf = "{\rtf1 f{\sub OC}}"
        Me.rtb_PFfoc.SelectionAlignment = HorizontalAlignment.Center

        'add text with subscript 'd'
        Me.rtb_PFKd.Text = ""
        Me.rtb_PFKd.SelectedRtf = "{\rtf1 K{\sub d}}"
        Me.rtb_PFKd.SelectionAlignment = HorizontalAlignment.Center

        'populate precipitation combo boxes
        Me.myPrecipTable.Clear()
        ' Clearing first keeps rows from an earlier fill from staying in the list.
        Me.TblPrecipitationTableAdapter.FillBy(Me.myPrecipTable)

        With Me.PrecipitationComboBox
            .DataSource = myPrecipTable
            .DisplayMember = "Summary"
            .ValueMember = "ID"
        End With
        ' Set after ValueMember, so 1 is matched against the ID column rather than against a row
        ' object.
        Me.PrecipitationComboBox.SelectedValue = 1

    End Sub

Private Sub FrmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    'close Splash screen
    frmCircle.Close()

    'if necessary, open a file
    If myFileLoadedAtStart = False And Not myFileToLoad = "" Then
        ' The flag keeps the start-up file from being imported again if Shown fires a second time.
        ImportFile(myFileToLoad)
        myFileLoadedAtStart = True
    End If
End Sub

Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' Uses the client area, inside the borders and title bar, so the tab control fits in it.
    Me.myTabControl.Width = Me.ClientSize.Width - Me.myTreeView.Width
    Me.myTabControl.Height = Me.ClientSize.Height - Me.myMenuStrip.Height - Me.myStatusStrip.Height
End Sub

Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Only tables with pending edits are written. Answering No exits without writing anything. Rows the
    ' grids added that nobody typed in are no edits. Mono's close validates no tab page: the one being edited is
    ' left, which asks its own question, as .NET's close has done before (nothing is left to ask then).
    If myTabControl.ContainsFocus Then myTreeView.Focus()
    DropUntouchedNewRows()
    If TransSimDataSet.HasChanges Then
        If MsgBox(myRM.GetString("strSaveChangesToDB"), vbYesNo, My.Application.Info.Title) = vbYes Then
            ' GetChanges returns Nothing when a table has no edits, and Update would fail on
            ' Nothing.
            If Not IsNothing(TransSimDataSet.Tables("tblContamination").GetChanges) Then
                TblContaminationTableAdapter.Update(TransSimDataSet.Tables("tblContamination").GetChanges)
                ' Update works on the copy returned by GetChanges. The table's own rows still need
                ' AcceptChanges, or they would be reported as changed and sent again.
                TransSimDataSet.tblContamination.AcceptChanges()
            End If
            If Not IsNothing(TransSimDataSet.Tables("tblGroundwater").GetChanges) Then
                TblGroundwaterTableAdapter.Update(TransSimDataSet.Tables("tblGroundwater").GetChanges)
                TransSimDataSet.tblGroundwater.AcceptChanges()
            End If
            If Not IsNothing(TransSimDataSet.Tables("tblLayer").GetChanges) Then
                TblLayerTableAdapter.Update(TransSimDataSet.Tables("tblLayer").GetChanges)
                TransSimDataSet.tblLayer.AcceptChanges()
            End If
            If Not IsNothing(TransSimDataSet.Tables("tblModel").GetChanges) Then
                TblModelTableAdapter.Update(TransSimDataSet.Tables("tblModel").GetChanges)
                TransSimDataSet.tblModel.AcceptChanges()
            End If
            If Not IsNothing(TransSimDataSet.Tables("tblScenario").GetChanges) Then
                TblScenarioTableAdapter.Update(TransSimDataSet.Tables("tblScenario").GetChanges)
                TransSimDataSet.tblScenario.AcceptChanges()
            End If
        End If
    End If

    'check if we really want to close the programm
    If MsgBox(myRM.GetString("strEndTransSim"), vbInformation + vbYesNo, My.Application.Info.Title) = vbNo Then
        ' Any saving above has already happened, even when the user decides to stay.
        e.Cancel = True '--> do not exit
        Exit Sub
    Else
        'disable Validation, so that 0-values will be accepted
        Call DisableValidation()
        ' With CausesValidation off, leaving the tab control's fields raises no Validating event, so a
        ' 0 value cannot stop the close; a field that failed its check before does not stop it either.
        myTabControl.CausesValidation = False
        e.Cancel = False
        'save settings
        My.Settings.Save()

        'close subforms
        frmAbout.Close()
        ' Closing the default instances of the subforms stops them from keeping the application
        ' alive.
        frmGraph.Close()
    End If
End Sub

Private Sub ReadTables()
    ' Every Fill is followed by AcceptChanges, so loaded rows are Unchanged and HasChanges at
    ' closing reports only user edits.
    Me.TblScenarioTableAdapter.Fill(Me.TransSimDataSet.tblScenario)
    Me.TransSimDataSet.tblScenario.AcceptChanges()

    Me.TblConcTypeTableAdapter.Fill(Me.TransSimDataSet.tblConcType)
    Me.TransSimDataSet.tblConcType.AcceptChanges()

    Me.TblContaminationLayersTableAdapter.Fill(Me.TransSimDataSet.tblContaminationLayers)
    Me.TransSimDataSet.tblContaminationLayers.AcceptChanges()
    ' This is set after the first Fill, so it only affects later calls to ReadTables.
    Me.TblContaminationLayersTableAdapter.Adapter.AcceptChangesDuringFill = True 'fix bug that dataadapter.fill causes RowState = Added

    Me.TblPollutantTableAdapter.Fill(Me.TransSimDataSet.tblPollutant)
    Me.TransSimDataSet.tblPollutant.AcceptChanges()

    Me.TblContaminationTableAdapter.Fill(Me.TransSimDataSet.tblContamination)
    Me.TransSimDataSet.tblContamination.AcceptChanges()

    Me.TblGroundwaterTableAdapter.Fill(Me.TransSimDataSet.tblGroundwater)
    Me.TransSimDataSet.tblGroundwater.AcceptChanges()

    Me.TblSoilTypeTableAdapter.Fill(Me.TransSimDataSet.tblSoilType)
    Me.TransSimDataSet.tblSoilType.AcceptChanges()

    Me.TblLayerTableAdapter.Fill(Me.TransSimDataSet.tblLayer)
    Me.TransSimDataSet.tblLayer.AcceptChanges()
    Me.TblLayerTableAdapter.Adapter.AcceptChangesDuringFill = True 'fix bug that dataadapter.fill causes RowState = Added

    Me.TblModelTableAdapter.Fill(Me.TransSimDataSet.tblModel)
    Me.TransSimDataSet.tblModel.AcceptChanges()

    Me.TblScenarioTypeTableAdapter.Fill(Me.TransSimDataSet.tblScenarioType)
    Me.TransSimDataSet.tblScenarioType.AcceptChanges()
    ' The status label counts how often the tables were read: empty becomes 1, then 2, 3 and so
    ' on. Non-numeric text makes CInt throw.
    If myStatusLabel.Text = "" Then
        myStatusLabel.Text = "1"
    Else
        myStatusLabel.Text = CStr(CInt(myStatusLabel.Text) + 1)
    End If
End Sub
End Class
