' Drives the main form's menus, its model tree and the tab pages that edit one model's rows in
' TransSimDataSet. Picking a node below a model sets selectedModel, filters every binding source
' to that ID and shows the matching tab. Leaving a tab raises Validated, which asks once whether
' to keep that tab's pending changes: kept changes go to the database through the table adapters
' and are reloaded, and refused ones are rejected and the bindings reset. BeforeSelect keeps the
' user on a tab that fails CheckTabPage unless deleting is set. The soil and contamination grids
' share one set of validation, new-row and Delete-key handlers, and Option Compare Text makes
' string = and Select Case in this file ignore case.
Option Compare Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the modal database dialog closes, so pollutants or precipitation sites edited
    ''' there reach this form's lists before the user works on again.
    ''' </summary>
    Private Sub MnuItem_Datenbank_Click(sender As Object, e As EventArgs) Handles DatenbankToolStripMenuItem.Click
        frmDatabase.ShowDialog()
        'Aktualisieren der Stoffliste und Niederschlagsliste
        'Stoffliste aktualisieren
        TblPollutantTableAdapter.Fill(TransSimDataSet.tblPollutant)
        ContaminantNameComboBox.DataSource = TblPollutantBindingSource
        ' Puts the list position at pollutant ID minus one, so the list must hold pollutants in ID
        ' order from 1: IDPollutant 22 selects index 21. FindByID(selectedModel) must find a row.
        ContaminantNameComboBox.SelectedIndex = TransSimDataSet.tblContamination.FindByID(selectedModel).IDPollutant - 1
        'tblContamination aktualisieren um Änderungen in 'PollutantNotes' zu erhalten
        TblContaminationBindingSource.EndEdit()
        ' GetChanges returns Nothing when the table has no pending change, so the empty Then
        ' branch skips the database call and Update runs only with real changes.
        If TransSimDataSet.tblContamination.GetChanges Is Nothing Then
        Else
            TblContaminationTableAdapter.Update(TransSimDataSet.tblContamination.GetChanges)
        End If
        ' After Update, AcceptChanges marks the rows unchanged, so a later GetChanges or UpdateAll
        ' does not send them again.
        TransSimDataSet.tblContamination.AcceptChanges()

        'Niederschlagsliste aktualisieren
        TblPrecipitationTableAdapter.Fill(TransSimDataSet.tblPrecipitation)
        ' Same save pattern as for tblContamination, run on the precipitation table right after
        ' its Fill.
        tblPrecipitationBindingSource.EndEdit()
        If TransSimDataSet.tblPrecipitation.GetChanges Is Nothing Then
        Else
            TblPrecipitationTableAdapter.Update(TransSimDataSet.tblPrecipitation.GetChanges)
        End If
        TransSimDataSet.tblPrecipitation.AcceptChanges()

        ' myPrecipTable is emptied before FillBy reloads it. The combo box then shows each row's
        ' Summary and yields its ID as SelectedValue.
        myPrecipTable.Clear()
        TblPrecipitationTableAdapter.FillBy(myPrecipTable)
        With PrecipitationComboBox
            .DataSource = myPrecipTable
            .DisplayMember = "Summary"
            .ValueMember = "ID"
        End With

    End Sub

    ''' <summary>
    ''' Puts example models 41 and 42 back to fixed values in six tables. Each block sets fields in
    ''' the dataset and then writes that table alone, so every FindByID below needs rows 41 and 42
    ''' loaded in its table.
    ''' </summary>
    Private Sub BeispielmodelleWiederherstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeispielmodelleWiederherstellenToolStripMenuItem.Click
        ' Answering No leaves every table untouched.
        If MsgBox(myRM.GetString("strOverwriteExampleModels"), MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then Exit Sub

        'tblModel r e s e t
        With TransSimDataSet
            .tblModel.FindByID(42).ModelName = "2: CB"
            .tblModel.FindByID(42).ModelDescription = "Deutsch: Chlorbenzol-Unfall an einem Chemie-Standort
     zusätzliche Kontamination mit 1,4-Dichlorbenzol 
     Belastung versiegelt, Belag brüchig; 
     Infiltration via Gleisanlagen zu erwarten

Français: Pollution au chlorobenzène sur un site chimique 
     Contamination additionnelle par du 1,4-dichlorobenzène
     Périmètre pollué revêtu d’asphalte, parfois fissuré
     Infiltration possible à travers la voie ferrée"
            .tblModel.FindByID(41).ModelName = "1: Per"
            .tblModel.FindByID(41).ModelDescription = "Deutsch: Per-Belastung an einem Textilreinigungs-Standort
     Per ist durch Betonboden des Gebäudes in den Untergrund verlagert worden.
     Grundwasser-Fliessgeschwindigkeit: 1.44 m/d
     Szenario: Ausbreitung via Diffusion
Français: Pollution au Per sur un site de nettoyage chimique
     Du Per a pénétré dans le sous-sol après avoir traversé le radier du bâtiment.
     Vitesse d'écoulement des eaux souterraines: 1.44 m/j
     Scénario: dissémination par diffusion"
        End With
        ' Only the two changed tblModel rows are sent; Update writes each modified row by its key.
        TblModelTableAdapter.Update(TransSimDataSet.tblModel)

        ''tblGroundwater r e s e t
        With TransSimDataSet
            ' Groundwater values of example 42; example 41 below differs only in GWI and GWv.
            .tblGroundwater.FindByID(42).GWFoc = 0.001
            .tblGroundwater.FindByID(42).GWI = 0.00201
            .tblGroundwater.FindByID(42).GWKd = 0.0
            .tblGroundwater.FindByID(42).GWMixZone = 5.0
            .tblGroundwater.FindByID(42).GWv = 2.9
            .tblGroundwater.FindByID(42).GWWk = 0.0
            .tblGroundwater.FindByID(42).IDSoilType = 1
            .tblGroundwater.FindByID(41).GWFoc = 0.001
            .tblGroundwater.FindByID(41).GWI = 0.001
            .tblGroundwater.FindByID(41).GWKd = 0.0
            .tblGroundwater.FindByID(41).GWMixZone = 5.0
            .tblGroundwater.FindByID(41).GWv = 1.44
            .tblGroundwater.FindByID(41).GWWk = 0.0
            .tblGroundwater.FindByID(41).IDSoilType = 1
        End With
        TblGroundwaterTableAdapter.Update(TransSimDataSet.tblGroundwater)

        ''tblContamination r e s e t
        With TransSimDataSet
            ' Contaminated area and pollutant per example; the pollutant IDs index the list read
            ' in MnuItem_Datenbank_Click.
            .tblContamination.FindByID(42).ContArea = 200.0
            .tblContamination.FindByID(42).ContPrecipitation = 0.0
            .tblContamination.FindByID(42).IDPollutant = 22
            .tblContamination.FindByID(41).ContArea = 160.0
            .tblContamination.FindByID(41).ContPrecipitation = 0.0
            .tblContamination.FindByID(41).IDPollutant = 16
        End With
        TblContaminationTableAdapter.Update(TransSimDataSet.tblContamination)

        ''tblScenario r e s e t
        With TransSimDataSet
            ' Example 42 gets scenario type 0 and example 41 type 1;
            ' SceTypeComboBox_SelectedIndexChanged opens different fields for these two types.
            .tblScenario.FindByID(42).IDSceType = 0
            .tblScenario.FindByID(42).SceDiffusionUpwards = False
            .tblScenario.FindByID(42).SceInfiltration = 0.2
            .tblScenario.FindByID(42).SceName = ""
            .tblScenario.FindByID(42).ScePFFluxFoc = 0.0
            .tblScenario.FindByID(42).ScePFFluxKd = 0.0
            .tblScenario.FindByID(42).ScePFInfiltration = 0.0
            .tblScenario.FindByID(42).ScePFLayerName = "1"
            .tblScenario.FindByID(42).ScePFSoil = 0.0
            .tblScenario.FindByID(42).ScePrecipitaton = 1200.0
            .tblScenario.FindByID(42).ScePrecision = False
            .tblScenario.FindByID(42).ScePreferentialFlux = False
            .tblScenario.FindByID(42).SceTime = 100.0
            .tblScenario.FindByID(42).SceXobs = 25.0
            .tblScenario.FindByID(42).SceYobs = 0.0
            .tblScenario.FindByID(42).SceZobs = 2.5
            .tblScenario.FindByID(41).IDSceType = 1
            .tblScenario.FindByID(41).SceDiffusionUpwards = False
            .tblScenario.FindByID(41).SceInfiltration = 0.5
            .tblScenario.FindByID(41).SceName = ""
            .tblScenario.FindByID(41).ScePFFluxFoc = 0.0
            .tblScenario.FindByID(41).ScePFFluxKd = 0.0
            .tblScenario.FindByID(41).ScePFInfiltration = 0.0
            .tblScenario.FindByID(41).ScePFLayerName = "1"
            .tblScenario.FindByID(41).ScePFSoil = 0.0
            .tblScenario.FindByID(41).ScePrecipitaton = 1200.0
            .tblScenario.FindByID(41).ScePrecision = False
            .tblScenario.FindByID(41).ScePreferentialFlux = False
            .tblScenario.FindByID(41).SceTime = 20.0
            .tblScenario.FindByID(41).SceXobs = 20.0
            .tblScenario.FindByID(41).SceYobs = 0.0
            .tblScenario.FindByID(41).SceZobs = 2.5
        End With
        TblScenarioTableAdapter.Update(TransSimDataSet.tblScenario)

        ' The grid is unbound while the layer layerRows of models 41 and 42 are removed and rebuilt. It
        ' is rebound after the reload.
        dgvSoil.DataSource = Nothing

        ''tblLayer d e l e t e
        Dim layerRows() As DataRow = TransSimDataSet.tblLayer.Select("IDModel=41 OR IDModel=42")
        ' Delete only marks each row as deleted; the rows stay in the table until AcceptChanges.
        For i As Integer = 0 To layerRows.Length - 1
            layerRows(i).Delete()
        Next
        ' Update must run before AcceptChanges. AcceptChanges removes deleted layerRows from the table,
        ' and their DELETE would then never reach the database.
        TblLayerTableAdapter.Update(TransSimDataSet.tblLayer)
        ' Clears the deleted rows from the table before the new rows are added.
        TransSimDataSet.tblLayer.AcceptChanges()


        ' Adds five layers for model 42 and three for model 41; they go in as new rows and reach
        ' the database with the next Update.
        With TransSimDataSet.tblLayer
            ''tblLayer a d d  r o w s
            .AddtblLayerRow(42, 2, 0.008, 0, 0, 9, 1)
            .AddtblLayerRow(42, 3, 0.006, 0, 0, 9, 2)
            .AddtblLayerRow(42, 6, 0.004, 0, 0, 3, 3)
            .AddtblLayerRow(42, 8, 0.002, 0, 0, 3, 4)
            .AddtblLayerRow(42, 12, 0.002, 0, 0, 2, 5)
            .AddtblLayerRow(41, 1, 0.005, 0, 0, 11, 6)
            .AddtblLayerRow(41, 3, 0.002, 0, 0, 11, 7)
            .AddtblLayerRow(41, 6, 0.001, 0, 0, 3, 8)
        End With
        ' Writes the new rows, then Fill reloads the table so it holds exactly what the database
        ' now has.
        TblLayerTableAdapter.Update(TransSimDataSet.tblLayer)
        TransSimDataSet.tblLayer.AcceptChanges()
        TblLayerTableAdapter.Fill(TransSimDataSet.tblLayer)

        ' Rebinding after the reload makes the grid read the rebuilt rows through the binding
        ' source's current filter.
        dgvSoil.DataSource = TblLayerBindingSource

        ' Same rebuild as for tblLayer. The grid is unbound and pending edits are ended first, so
        ' no open edit points at a row that is about to be deleted.
        dgvContamination.DataSource = Nothing
        TblContaminationLayersBindingSource.EndEdit()
        dgvContamination.EndEdit()

        Dim contaminationLayerRows() As DataRow = TransSimDataSet.tblContaminationLayers.Select("IDModel=41 OR IDModel=42")
        For i As Integer = 0 To contaminationLayerRows.Length - 1
            contaminationLayerRows(i).Delete()
        Next
        TblContaminationLayersTableAdapter.Update(TransSimDataSet.tblContaminationLayers)
        TransSimDataSet.tblContaminationLayers.AcceptChanges()


        ' Five contamination layers for 42 and three for 41.
        With TransSimDataSet.tblContaminationLayers
            ''tblContaminationLayers a d d  r o w s
            .AddtblContaminationLayersRow(42, 1.0, 1.5, 400, 0, 1)
            .AddtblContaminationLayersRow(42, 1.5, 2.0, 350, 0, 2)
            .AddtblContaminationLayersRow(42, 2.0, 3.0, 220, 0, 3)
            .AddtblContaminationLayersRow(42, 3.0, 4.0, 40, 0, 4)
            .AddtblContaminationLayersRow(42, 4.0, 5.5, 20, 0, 5)
            .AddtblContaminationLayersRow(41, 0.0, 0.5, 20, 0, 6)
            .AddtblContaminationLayersRow(41, 0.5, 1.0, 5, 0, 7)
            .AddtblContaminationLayersRow(41, 1.0, 2.0, 0.8, 0, 8)
        End With
        TblContaminationLayersTableAdapter.Update(TransSimDataSet.tblContaminationLayers)
        TransSimDataSet.tblContaminationLayers.AcceptChanges()
        TblContaminationLayersTableAdapter.Fill(TransSimDataSet.tblContaminationLayers)

        dgvContamination.DataSource = TblContaminationLayersBindingSource

        ' UpdateAll writes whatever is still pending in any table of the dataset; with nothing
        ' pending, GetChanges is Nothing and the call is skipped.
        If TransSimDataSet.GetChanges Is Nothing Then
        Else
            TableAdapterManager.UpdateAll(TransSimDataSet)
        End If
        ' Marks the whole dataset unchanged, so the tab Validated handlers find no pending changes
        ' from this reset.
        TransSimDataSet.AcceptChanges()

        ' Repaints the tab control so the visible tab shows the restored values.
        myTabControl.Refresh()
    End Sub

    Private Sub HandbuchMenuItem_Click(sender As Object, e As EventArgs) Handles HandbuchMenuItem.Click
        ' The file path comes from the program folder, the UI culture and a suffix: with myUICult
        ' "fr-CH" this opens ...\Files\fr-CH\Handbuch_f.pdf, and with "de-CH"
        ' ...\Files\de-CH\Handbuch.pdf. Process.Start hands the file to the program that opens
        ' PDFs, and a missing file throws. Every help item below builds its path the same way.
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Handbuch" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub BeispieleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeispieleMenuItem.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Anwendungsbeispiele" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Hilfstexte" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Getting Started" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\TransSim Step_by_Step" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Parameter Checkliste" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\physikal_chem_Beschreibung" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub


    Private Sub SchadstoffeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchadstoffeToolStripMenuItem.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Stoffdatenbank" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub


    Private Sub BodentypenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BodentypenToolStripMenuItem.Click
        Process.Start(System.AppDomain.CurrentDomain.BaseDirectory & "Files\" & myUICult & "\Eigenschaften von Lockergesteinen" & CStr(IIf(myUICult = "fr-CH", "_f", "")) & ".pdf")
    End Sub


    Private Sub MnuItem_ÜberClick(sender As Object, e As EventArgs) Handles ÜberTransSimToolStripMenuItem.Click
        ' Modal; the main form waits until the dialog closes.
        frmAbout.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        frmDisclaimer.ShowDialog()
    End Sub

    'TREEVIEW===========================================================================================
    Private Sub MyTreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles myTreeView.AfterSelect
        'Werte refresh
        If myTreeView.SelectedNode.Parent Is Nothing Then
        ElseIf myTreeView.SelectedNode.Parent.Parent Is Nothing Then

        Else

            ' Only nodes two or more levels down reach this branch: a model node or its Soil,
            ' Contamination or Scenario child, which all carry the model ID in Tag. The root and
            ' the two group nodes do nothing.
            selectedModel = CInt(myTreeView.SelectedNode.Tag)
            ' The grids are unbound while the six filters change, so they do not redraw with a
            ' half-filtered row set.
            dgvContamination.DataSource = Nothing
            dgvSoil.DataSource = Nothing

            ' Each binding source keeps only the rows of the chosen model: tables keyed by the
            ' model use ID, and the layer tables use IDModel.
            TblModelBindingSource.Filter = "ID=" & selectedModel
            TblLayerBindingSource.Filter = "IDModel=" & selectedModel
            TblGroundwaterBindingSource.Filter = "ID=" & selectedModel
            TblContaminationBindingSource.Filter = "ID=" & selectedModel
            TblContaminationLayersBindingSource.Filter = "IDModel=" & selectedModel
            TblScenarioBindingSource.Filter = "ID=" & selectedModel

            dgvSoil.DataSource = TblLayerBindingSource
            dgvContamination.DataSource = TblContaminationLayersBindingSource
            ' The tab name comes from the node name: "Model" selects tabModel, "Soil" tabSoil,
            ' "Contamination" tabContamination and "Scenario" tabScenario.
            myTabControl.SelectTab("tab" & e.Node.Name)
            myTabControl.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from tblModel and selects a node. myTag names the own model to
    ''' select; 0 stands for the default choice.
    ''' </summary>
    Private Sub PopulateTree(Optional myTag As Long = 0)
        Dim myMainNode As New TreeNode
        Dim mySubNode As New TreeNode()
        Dim myGroup As Short

        If myTag = 0 Then
            ' Turns 0 into intIndexEigeneModelle - 2, the value that later selects the first own
            ' model.
            myTag = intIndexEigeneModelle - 2
        End If

        ' Takes away the existing nodes so the tree is built from scratch.
        For Each myMainNode In myTreeView.Nodes
            myMainNode.Remove()
        Next

        'create Mainnode
        myMainNode = myTreeView.Nodes.Add(myRM.GetString("strNodeModels")) 'Modelle
        ' The root's Name differs from "Model", "Soil", "Contamination" and "Scenario", so no tab
        ' is named after it.
        myMainNode.Name = "TransSim Modelle"

        'Create Subnode
        myMainNode.Nodes.Add(myRM.GetString("strNodeExamples")) 'Beispiele"
        myMainNode.Nodes.Add(myRM.GetString("strNodeOwnModels")) 'meine Modelle

        ' Lists models from ID intIndexEigeneModelle - 2 upward. IDs below intIndexEigeneModelle
        ' go under the examples node and higher ones under own models; with intIndexEigeneModelle
        ' = 43, models 41 and 42 are examples.
        For Each datrow As DataRow In TransSimDataSet.tblModel.Select("ID>=" & intIndexEigeneModelle - 2)
            ' myMainNode is reused here for the model node; its Tag holds the model ID that
            ' AfterSelect reads.
            myMainNode = New TreeNode(CStr(datrow("ModelName"))) With {.Name = "Model", .Tag = datrow("ID")}
            If CLng(datrow("ID")) < intIndexEigeneModelle Then
                myGroup = 0
            Else
                myGroup = 1
            End If
            ' myGroup picks the group node here: 0 is Examples and 1 is own models.
            myTreeView.Nodes(0).Nodes(myGroup).Nodes.Add(myMainNode)
            'Subnode Boden
            mySubNode = New TreeNode(myRM.GetString("strNodeSoil")) With {.Name = "Soil", .Tag = datrow("ID")}
            ' The Soil, Contamination and Scenario children carry the same ID in Tag, so selecting
            ' any of them loads the same model.
            myMainNode.Nodes.Add(mySubNode)
            'Subnode Schadstoffe
            mySubNode = New TreeNode(myRM.GetString("strNodePollutant")) With {.Name = "Contamination", .Tag = datrow("ID")}
            myMainNode.Nodes.Add(mySubNode)
            'Subnode Szenarien
            mySubNode = New TreeNode(myRM.GetString("strNodeScenario")) With {.Name = "Scenario", .Tag = datrow("ID")}
            myMainNode.Nodes.Add(mySubNode)
        Next

        ' With no own models the first example is selected. With the default tag the first own
        ' model is selected. Otherwise the own model whose Tag equals myTag is selected, and if
        ' none matches the selection is not changed.
        If myTreeView.Nodes(0).Nodes(1).Nodes.Count = 0 Then
            ' Setting SelectedNode raises BeforeSelect and AfterSelect, which filter the bindings
            ' and choose the tab.
            myTreeView.SelectedNode = myTreeView.Nodes(0).Nodes(0).Nodes(0)
        ElseIf myTag = intIndexEigeneModelle - 2 Then
            myTreeView.SelectedNode = myTreeView.Nodes(0).Nodes(1).Nodes(0)
        Else
            For Each mySubNode In myTreeView.Nodes(0).Nodes(1).Nodes
                If CInt(mySubNode.Tag) = myTag Then
                    myTreeView.SelectedNode = mySubNode
                End If
            Next
        End If
        ' Expanding shows the model's three child nodes.
        If Not myTreeView.SelectedNode Is Nothing Then
            myTreeView.SelectedNode.Expand()
        End If

    End Sub

    ''' <summary>
    ''' Sets the tree text of the node for selectedModel to its current ModelName. Both groups are
    ''' searched because the model may be an example or an own model.
    ''' </summary>
    Private Sub UpdateNameinTree()
        For Each myNode As TreeNode In myTreeView.Nodes(0).Nodes(1).Nodes
            If CInt(myNode.Tag) = selectedModel Then
                myNode.Text = TransSimDataSet.tblModel.FindByID(selectedModel).ModelName
            End If
        Next
        For Each myNode As TreeNode In myTreeView.Nodes(0).Nodes(0).Nodes
            If CInt(myNode.Tag) = selectedModel Then
                myNode.Text = TransSimDataSet.tblModel.FindByID(selectedModel).ModelName
            End If
        Next
    End Sub

    Private Sub MyTreeView_BeforeSelect(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles myTreeView.BeforeSelect
        ' Cancels the switch while CheckTabPage rejects the open tab, so the user stays on it
        ' until the input passes. Setting deleting lets a selection through.
        If deleting OrElse CheckTabPage(myTabControl.SelectedTab) Then
        Else
            e.Cancel = True
        End If
    End Sub

    'TABCONTROL===========================================================================================

    Private Sub MyTabControl_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles myTabControl.MouseMove
        ' Highlights the tab under the mouse. Tab j uses image 2j normally and 2j+1 when
        ' highlighted: tab 2 switches between images 4 and 5.
        Dim hoveredIndex As Integer
        ' Only points inside the tab strip height are checked.
        If (e.Y <= myTabControl.ItemSize.Height) Then
            For i As Integer = 0 To myTabControl.TabPages.Count - 1
                If myTabControl.GetTabRect(i).Contains(e.X, e.Y) Then
                    hoveredIndex = i
                    Exit For
                End If
            Next
            For j As Integer = 0 To myTabControl.TabPages.Count - 1
                If (j = hoveredIndex) Then
                    ' ImageIndex is set only when it differs, which avoids needless redraws while
                    ' the mouse moves.
                    If myTabControl.TabPages(j).ImageIndex <> (j * 2) + 1 Then
                        myTabControl.TabPages(j).ImageIndex = (j * 2) + 1
                    End If
                Else
                    If myTabControl.TabPages(j).ImageIndex <> (j * 2) Then
                        myTabControl.TabPages(j).ImageIndex = (j * 2)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub MyTabControl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles myTabControl.MouseLeave
        ' When the mouse leaves, only the selected tab keeps its highlight image.
        MyTabControl_ChangeImages()
    End Sub

    Private Sub MyTabControl_ChangeImages()
        For j As Integer = 0 To myTabControl.TabPages.Count - 1
            If (j = myTabControl.SelectedIndex) Then
                myTabControl.TabPages(j).ImageIndex = (j * 2) + 1
            Else
                myTabControl.TabPages(j).ImageIndex = (j * 2)
            End If
        Next
    End Sub

    Private Sub MyTabControl_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles myTabControl.DrawItem

        ' remainingSpace is the strip to the right of the last tab header. With the last tab at X
        ' 300, width 100 and a control 600 wide, it starts at 400 and is 200 wide, and it begins 5
        ' pixels higher and is 5 pixels taller.
        Dim rect As Rectangle = myTabControl.GetTabRect(myTabControl.TabPages.Count - 1)
        Dim remainingSpace As New RectangleF(rect.X + rect.Width, rect.Y - 5, myTabControl.Width - (rect.X + rect.Width), rect.Height + 5)

        Dim tabRect As Rectangle = myTabControl.SelectedTab.ClientRectangle
        ' Paints the selected page's area below the header height, so header and page form one
        ' light blue surface.
        Dim newRect As Rectangle = New Rectangle(tabRect.X, CInt(tabRect.Y + remainingSpace.Height), tabRect.Width, CInt((tabRect.Height - remainingSpace.Height)))
        e.Graphics.FillRectangle(Brushes.LightSkyBlue, newRect)
        e.Graphics.FillRectangle(Brushes.LightSkyBlue, remainingSpace)
        e.Graphics.FillRectangle(Brushes.LightSkyBlue, e.Bounds)

        e.Graphics.DrawString(myTabControl.TabPages(e.Index).Text,
                              Me.Font,
                              Brushes.Black,
                              e.Bounds.X,
                              e.Bounds.Y)

        ' A negative ImageIndex means the tab has no image, and only the text is drawn.
        If myTabControl.TabPages(e.Index).ImageIndex >= 0 Then

            Dim tabImages As New ImageList

            ' The image set is chosen by the first two letters of the culture. For any other
            ' prefix tabImages stays the new empty list.
            Select Case myUICult.Substring(0, 2)
                Case "de"
                    tabImages = Me.myImageList
                Case "fr"
                    tabImages = Me.myImageList_fr
            End Select

            ' The image is drawn 5 pixels right of and 10 pixels below the tab's top left corner,
            ' over the text drawn before.
            e.Graphics.DrawImage(tabImages.Images(myTabControl.TabPages(e.Index).ImageIndex), e.Bounds.X + 5, e.Bounds.Y + 10)
        End If
    End Sub

    ' TAB MODEL===========================================================================================
    Private Sub TabModel_validated(sender As Object, e As EventArgs) Handles tabModel.Validated
        ' EndEdit commits the binding's open edit into the row, so GetChanges sees what was typed.
        TblModelBindingSource.EndEdit()
        Dim myTable As TransSimDataSet.tblModelDataTable = CType(TransSimDataSet.tblModel.GetChanges, TransSimDataSet.tblModelDataTable)
        If IsNothing(myTable) Then
            'Nothing
        Else
            ' One prompt covers all pending tblModel changes.
            If MsgBox(myRM.GetString("strChangeDescription"), MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                TblModelTableAdapter.Update(myTable)
                TransSimDataSet.tblModel.AcceptChanges()
                ' After saving, the table is reloaded and the tree names are taken again from the
                ' saved rows.
                TblModelTableAdapter.Fill(TransSimDataSet.tblModel)
                UpdateNameinTree()
            Else
                ' RejectChanges brings back the values the rows had at the last AcceptChanges or
                ' Fill.
                TransSimDataSet.tblModel.RejectChanges()
                ' Mono's bound controls show the old values again only after a reset.
                TblModelBindingSource.ResetBindings(False)
            End If
        End If
        ' Enabled again at the end of each tab's Validated handler, whatever the answer.
        ToolStripMenuItem1.Enabled = True
    End Sub

    Private Sub ModelNameTextBox_TextChanged(sender As Object, e As EventArgs) Handles ModelNameTextBox.TextChanged
        ' Keeps the tree text in step with the name while it is being typed.
        UpdateNameinTree()
    End Sub

    'TAB SOIL===========================================================================================
    Private Sub TabSoil_Paint(sender As Object, e As PaintEventArgs) Handles tabSoil.Paint
        ' Runs at every paint of the soil tab: it hides the ID columns, recomputes the gradient
        ' and lays out the group box again.
        IDModel.Visible = False
        ID.Visible = False
        Recalc_Gradient()
        gbUntergrund.Top = 3
        ' The group box fills the tab except for 310 pixels: a tab 700 high gives it 390.
        gbUntergrund.Height = tabSoil.Height - 310
        dgvSoil.Columns("TiefeVon").DefaultCellStyle.BackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' The hydraulic gradient follows from the velocity (m/d) and the aquifer's soil type by the
    ''' relation of Simulation.GrundwasserParameters: pore velocity = GWI * PERMEABILI / POROSITY.
    ''' </summary>
    Private Sub Recalc_Gradient() Handles GWvTextBox.TextChanged, IDSoilTypeComboBox.SelectedIndexChanged
        ' The soil type row comes from the combo box value; FindByID returns Nothing when no row
        ' has that ID.
        Dim soilRow As TransSimDataSet.tblSoilTypeRow = TransSimDataSet.tblSoilType.FindByID(CInt(IDSoilTypeComboBox.SelectedValue))
        If IsNumeric(GWvTextBox.Text) AndAlso soilRow IsNot Nothing Then
            ' Velocity in m/d becomes m/s by dividing by 86400 and is multiplied by POROSITY /
            ' PERMEABILI. With 1.44 m/d, porosity 0.25 and permeability 0.001, GWi is 1.6667E-05 *
            ' 0.25 / 0.001 = 0.0041667. If the text is not a number or no soil row is found, GWi
            ' keeps its old value.
            GWi.Text = CStr(CDbl(GWvTextBox.Text) / (24 * 3600) * soilRow.POROSITY / soilRow.PERMEABILI)
        End If
    End Sub

    Private Sub TabContamination_Paint(sender As Object, e As PaintEventArgs) Handles tabContamination.Paint
        ' Hides the key columns at each paint of the contamination tab.
        dgvContaminationIDModel.Visible = False
        dgvContaminationID.Visible = False
    End Sub

    Private Sub TabCalculation_Paint(sender As Object, e As PaintEventArgs) Handles tabCalculation.Paint
        ' The button shows the simulate image, or the stop image while a run goes on.
        cmdSimulate.ImageIndex = If(simulating, 12, 10)
    End Sub

    Private Sub TabSoil_Validated(sender As Object, e As EventArgs) Handles tabSoil.Validated
        ' DropUntouchedNewRows runs first, before EndEdit and GetChanges look at the tables.
        DropUntouchedNewRows()
        TblLayerBindingSource.EndEdit()
        TblGroundwaterBindingSource.EndEdit()
        TblSoilTypeBindingSource.EndEdit()
        tblSoilTypeBindingSourceGW.EndEdit()
        ' Layers and groundwater are handled together: one prompt asks for both, and each table is
        ' saved only if it has changes.
        Dim myLayerTable As DataTable = TransSimDataSet.tblLayer.GetChanges
        Dim myGroundwaterTable As DataTable = TransSimDataSet.tblGroundwater.GetChanges
        If IsNothing(myLayerTable) And IsNothing(myGroundwaterTable) Then
            'Nothing
        Else
            If MsgBox(myRM.GetString("strChangeSoil"), MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                If IsNothing(myLayerTable) Then
                Else
                    TblLayerTableAdapter.Update(myLayerTable)
                    TransSimDataSet.tblLayer.AcceptChanges()
                    TblLayerTableAdapter.Fill(TransSimDataSet.tblLayer)
                    ' After the reload the grid's rows are rebuilt from the reloaded layer rows.
                    RebuildGridRows(dgvSoil)
                End If
                If IsNothing(myGroundwaterTable) Then
                Else
                    TblGroundwaterTableAdapter.Update(myGroundwaterTable)
                    TransSimDataSet.tblGroundwater.AcceptChanges()
                    TblGroundwaterTableAdapter.Fill(TransSimDataSet.tblGroundwater)
                End If
            Else
                ' Refusing rejects the changes in both tables and resets both bindings, so the
                ' controls show the old values.
                TransSimDataSet.tblLayer.RejectChanges()
                TransSimDataSet.tblGroundwater.RejectChanges()
                TblLayerBindingSource.ResetBindings(False)
                TblGroundwaterBindingSource.ResetBindings(False)
            End If
        End If
        ToolStripMenuItem1.Enabled = True
    End Sub

    ''' <summary>
    ''' Serves both grids.
    ''' </summary>
    Private Sub DgvSoil_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgvSoil.UserAddedRow, dgvContamination.UserAddedRow
        ' Mono raises this while it is still adding the row; its new-row line is kept once that is done.
        BeginInvoke(New MethodInvoker(Sub() KeepNewRowLine(CType(sender, DataGridView))))
    End Sub

    Private Sub Gridview_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSoil.CellValueChanged, dgvContamination.CellValueChanged
        ' The row begun in the new-row line takes its IDModel from the row above it and a new ID with its first
        ' value; until then Mono's grid may write it or drop it on its own, outside the model.
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim myList As BindingSource = CType(dgv.DataSource, BindingSource)
        ' i is the list position of the row begun in the new-row line.
        Dim i As Integer = NewListRowIndex(myList)
        ' i > 0 makes sure a row above exists to copy IDModel from. A DBNull ID means the row has
        ' no ID yet, so IDs are given only once per row.
        If i > 0 AndAlso IsDBNull(myList(i)("ID")) Then
            ' The model comes from the row above: a row begun under layers of model 42 gets
            ' IDModel 42.
            myList(i)("IDModel") = myList(i - 1)("IDModel")
            ' The new layer gets its ID from getNextLayerID before the row is written.
            myList(i)("ID") = If(dgv Is dgvSoil, getNextLayerID(), getNextContLayerID())
        End If
    End Sub

    Private Sub TabContamination_Validated(sender As Object, e As EventArgs) Handles tabContamination.Validated
        ' Same pattern as TabSoil_Validated: contamination and its layers share one prompt, and
        ' each table is saved only if it has changes.
        DropUntouchedNewRows()
        TblContaminationBindingSource.EndEdit()
        TblContaminationLayersBindingSource.EndEdit()
        Dim myContaminationTable As DataTable = TransSimDataSet.tblContamination.GetChanges
        Dim myLayerTable As DataTable = TransSimDataSet.tblContaminationLayers.GetChanges
        If IsNothing(myContaminationTable) And IsNothing(myLayerTable) Then
            'Nothing
        Else
            If MsgBox(myRM.GetString("strChangePollutant"), MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                If Not IsNothing(myContaminationTable) Then
                    TblContaminationTableAdapter.Update(myContaminationTable)
                    TransSimDataSet.tblContamination.AcceptChanges()
                    TblContaminationTableAdapter.Fill(TransSimDataSet.tblContamination)
                End If
                If Not IsNothing(myLayerTable) Then
                    TblContaminationLayersTableAdapter.Update(myLayerTable)
                    TransSimDataSet.tblContaminationLayers.AcceptChanges()
                    TblContaminationLayersTableAdapter.Fill(TransSimDataSet.tblContaminationLayers)
                    ' The contamination grid's rows are rebuilt after the layer reload.
                    RebuildGridRows(dgvContamination)
                End If
            Else
                TransSimDataSet.tblContamination.RejectChanges()
                TransSimDataSet.tblContaminationLayers.RejectChanges()
                TblContaminationBindingSource.ResetBindings(False)
                TblContaminationLayersBindingSource.ResetBindings(False)
            End If
        End If
        ToolStripMenuItem1.Enabled = True
    End Sub

    Private Sub TabScenario_Validated(sender As Object, e As EventArgs) Handles tabScenario.Validated
        ' Scenario values are single bound fields, so only one table is checked and no grid is
        ' rebuilt.
        TblScenarioBindingSource.EndEdit()
        Dim myScenarioTable As DataTable = TransSimDataSet.tblScenario.GetChanges
        If Not IsNothing(myScenarioTable) Then
            If MsgBox(myRM.GetString("strChangeScenario"), MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                TblScenarioTableAdapter.Update(myScenarioTable)
                TransSimDataSet.tblScenario.AcceptChanges()
                TblScenarioTableAdapter.Fill(TransSimDataSet.tblScenario)
            Else
                TransSimDataSet.tblScenario.RejectChanges()
                TblScenarioBindingSource.ResetBindings(False)
            End If
        End If
        ToolStripMenuItem1.Enabled = True
    End Sub

    ''' <summary>
    ''' Numbers only, not negative, foc at most 1, and depths in order: a layer ends below the
    ''' layer above it and above the layer below it, a contamination ends below its start.
    ''' </summary>
    Private Sub Gridview_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvSoil.CellValidating, dgvContamination.CellValidating
        ' Checks each edited cell of both grids. On an error the cell turns red and the edit
        ' cannot be left.
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim myColumn As DataGridViewColumn = dgv.Columns(e.ColumnIndex)
        ' Skips the new-row line, which has no bound row yet, and read-only, hidden and combo box
        ' columns. Or evaluates every test here.
        If dgv.Rows(e.RowIndex).DataBoundItem Is Nothing Or myColumn.ReadOnly Or Not myColumn.Visible Or TypeOf myColumn Is DataGridViewComboBoxColumn Then Exit Sub
        Dim myError As String = ""
        If Not IsNumeric(e.FormattedValue) Then
            ' A non-numeric value in the soil grid gets the soil tooltip text; in the
            ' contamination grid it gets the missing-value text.
            myError = myRM.GetString(CStr(IIf(dgv Is dgvSoil, "strTooltipDGVSoil", "strMissingValue")))
        ElseIf CDbl(e.FormattedValue) < 0 Then
            myError = myRM.GetString("strValueGreaterEqual0")
        Else
            Dim myValue As Double = CDbl(e.FormattedValue)
            Dim myRow As DataGridViewRow = dgv.Rows(e.RowIndex)
            Select Case myColumn.Name
                Case "TiefeBis"
                    ' With depths 2, 3 and 6 in three rows, setting the middle one to 2 is too
                    ' small, 6 is too big and 4 passes. A neighbour that is not numeric is not
                    ' compared.
                    If e.RowIndex > 0 AndAlso IsNumeric(dgv.Rows(e.RowIndex - 1).Cells("TiefeBis").Value) AndAlso myValue <= CDbl(dgv.Rows(e.RowIndex - 1).Cells("TiefeBis").Value) Then
                        myError = myRM.GetString("strValueTooSmall")
                    ElseIf e.RowIndex < dgv.Rows.Count - 1 AndAlso IsNumeric(dgv.Rows(e.RowIndex + 1).Cells("TiefeBis").Value) AndAlso myValue >= CDbl(dgv.Rows(e.RowIndex + 1).Cells("TiefeBis").Value) Then
                        myError = myRM.GetString("strValueTooBig")
                    ElseIf myValue = 0 Then
                        myError = myRM.GetString("strValueGreater0")
                    End If
                Case "Foc"
                    If myValue > 1 Then myError = myRM.GetString("strValueBetween0And1")
                Case "ContTo"
                    ' From and To in the same row must differ, start below end: From 1.0 and To
                    ' 1.0 fails on either cell.
                    If IsNumeric(myRow.Cells("ContFrom").Value) AndAlso myValue <= CDbl(myRow.Cells("ContFrom").Value) Then myError = myRM.GetString("strValueTooSmall")
                Case "ContFrom"
                    If IsNumeric(myRow.Cells("ContTo").Value) AndAlso myValue >= CDbl(myRow.Cells("ContTo").Value) Then myError = myRM.GetString("strValueTooBig")
            End Select
        End If
        ' The error sits on the grid itself, where CheckDataGridView and RowValidating read it.
        myErrProvider.SetError(dgv, myError)
        If myError = "" Then
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = SystemColors.Window
        Else
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Tomato
            ' Cancelling keeps the current cell in edit mode until the value passes.
            e.Cancel = True
        End If
    End Sub

    Private Sub DgvSoil_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgvSoil.UserDeletingRow, dgvContamination.UserDeletingRow
        ' The first row can never be deleted, so each model keeps at least one row, and a later
        ' new row always has a row above to take its IDModel from.
        If e.Row.Index = 0 Then e.Cancel = True
    End Sub

    Private Sub Gridview_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvSoil.KeyDown, dgvContamination.KeyDown
        ' Mono's grid deletes the selected row on the Delete key without raising UserDeletingRow, and its
        ' current cell, left on that row, breaks the grid: the check runs here, the current cell moves to the
        ' row above, the row is removed from the list and nothing is left selected for the grid to delete.
        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Acts only when exactly one existing row is selected; the new-row line is left out.
        If e.KeyCode = Keys.Delete AndAlso dgv.SelectedRows.Count = 1 AndAlso Not dgv.SelectedRows(0).IsNewRow Then
            Dim deletingArgs As New DataGridViewRowCancelEventArgs(dgv.SelectedRows(0))
            ' Runs the same first-row check as the grid's own delete.
            DgvSoil_UserDeletingRow(sender, deletingArgs)
            If Not deletingArgs.Cancel Then
                Dim myIndex As Integer = deletingArgs.Row.Index
                ' myIndex - 1 is at least 0 because the check above refuses row 0.
                dgv.CurrentCell = dgv(dgv.CurrentCell.ColumnIndex, myIndex - 1)
                CType(dgv.DataSource, BindingSource).RemoveAt(myIndex)
            End If
            ' Clearing the selection and marking the key handled also applies when the delete was
            ' refused, so the grid deletes nothing on its own.
            dgv.ClearSelection()
            e.Handled = True
        End If
    End Sub

    'TAB SCENARIO===========================================================================================
    Private Sub PrecipitationComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PrecipitationComboBox.SelectedIndexChanged
        ' Only a site the user picks sets the precipitation, with the keyboard or from the open list (Mono's
        ' combo box is not focused then); the binding's own moves between models leave the model's value alone.
        ' A site without a precipitation of its own (the hand-entered one) leaves the value as it is. Site and
        ' value are written to the model's row, which the bindings would otherwise show again.
        If (PrecipitationComboBox.Focused OrElse PrecipitationComboBox.DroppedDown) AndAlso PrecipitationComboBox.SelectedIndex >= 0 Then
            ' The selected item is a row of myPrecipTable; a DBNull precipitation turns into an
            ' empty string here.
            Dim myPrecipitation As String = CType(PrecipitationComboBox.SelectedItem, DataRowView)("Precipitation").ToString
            If myPrecipitation <> "" Then
                ' WriteValue puts the site ID into the model's row now rather than when the
                ' control is validated.
                PrecipitationComboBox.DataBindings("SelectedValue").WriteValue()
                ScePrecipitationTextBox.Text = myPrecipitation
                ' Writes the new precipitation into the row as well, so rebinding does not bring
                ' back the old number.
                ScePrecipitationTextBox.DataBindings("Text").WriteValue()
            End If
        End If
    End Sub

    Private Sub ScePrecipitationTextBox_TextChanged(sender As Object, e As EventArgs) Handles ScePrecipitationTextBox.TextChanged
        ' A precipitation typed by hand that differs from the chosen site's belongs to no site, in the model's row too.
        If ScePrecipitationTextBox.Focused AndAlso PrecipitationComboBox.SelectedIndex >= 0 Then
            ' The comparison is on text: "1200" and "1200.0" count as different.
            If CType(PrecipitationComboBox.SelectedItem, DataRowView)("Precipitation").ToString <> ScePrecipitationTextBox.Text Then
                ' Setting -1 raises SelectedIndexChanged, but that handler stops at its
                ' SelectedIndex >= 0 test, so the typed value stands.
                PrecipitationComboBox.SelectedIndex = -1
                PrecipitationComboBox.DataBindings("SelectedValue").WriteValue()
            End If
        End If
    End Sub

    Private Sub SceTypeComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SceTypeComboBox.SelectedIndexChanged, ScePreferentialFluxCheckBox.CheckedChanged
        ' Upward diffusion belongs to the diffusion scenario (1), preferential flow to the
        ' infiltration scenario (0); its fields are open only while it is switched on.
        Dim mySceType As Integer = CInt(SceTypeComboBox.SelectedValue)
        ' Type 1 with preferential flow checked turns on only upward diffusion. Type 0 with
        ' preferential flow checked opens GroupBox1 too. Type 0 unchecked keeps GroupBox1 closed.
        SceDiffusionUpwardsCheckBox.Enabled = (mySceType = 1)
        ScePreferentialFluxCheckBox.Enabled = (mySceType = 0)
        GroupBox1.Enabled = (mySceType = 0) And ScePreferentialFluxCheckBox.Checked
    End Sub

End Class
