Public Class MainWindowTests

    <Fact>
    Public Sub M1_TreeHoldsExamplesAndOwnModels_AndSelectionFiltersEveryTab()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            Dim examples As TreeNode = main.myTreeView.Nodes(0).Nodes(0)
            Assert.Equal({"1: Per", "2: CB"}, examples.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            Assert.Equal(0, main.myTreeView.Nodes(0).Nodes(1).Nodes.Count)
            main.myTreeView.SelectedNode = examples.Nodes(1).Nodes(1)
            Application.DoEvents()
            Assert.Same(main.tabContamination, main.myTabControl.SelectedTab)
            Assert.Equal("2: CB", main.ModelNameTextBox.Text)
            Assert.Equal(5, main.TblLayerBindingSource.Count)
            Assert.Equal(5, main.TblContaminationLayersBindingSource.Count)
            Assert.Equal("200", main.ContAreaTextBox.Text)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

    <Fact>
    Public Sub M2_LeavingTheModelTabAsksToSave_AndTheTreeShowsTheNewName()
        Dim main As frmMain = TestDatabase.OpenMainWindow()
        Try
            main.myTabControl.SelectedTab = main.tabModel
            main.ModelNameTextBox.Focus()
            main.ModelNameTextBox.Text = "1: Per neu"
            Application.DoEvents()
            Dim asked As List(Of String) = TestDatabase.AnswerMessageBoxes(DialogResult.Yes)
            main.myTabControl.SelectedTab = main.tabSoil
            main.GWvTextBox.Focus()
            For i As Integer = 1 To 10
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next
            Assert.Single(asked)
            Assert.Equal("1: Per neu", main.myTreeView.Nodes(0).Nodes(0).Nodes(0).Text)
            Dim stored As New TransSimDataSet.tblModelDataTable
            Call New TransSimDataSetTableAdapters.tblModelTableAdapter().Fill(stored)
            Assert.Equal("1: Per neu", stored.FindByID(41).ModelName)
        Finally
            TestDatabase.CloseQuietly(main)
        End Try
    End Sub

End Class
