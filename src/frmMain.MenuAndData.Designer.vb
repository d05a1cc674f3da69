Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated Code "
    Friend WithEvents myStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents myProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents myStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents myMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuesModellToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModellladenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModellExportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenbankToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberTransSimToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents myTreeView As System.Windows.Forms.TreeView
    Friend WithEvents tabModel As System.Windows.Forms.TabPage
    Friend WithEvents tabSoil As System.Windows.Forms.TabPage
    Friend WithEvents tabContamination As System.Windows.Forms.TabPage
    Friend WithEvents tabScenario As System.Windows.Forms.TabPage
    Friend WithEvents tabCalculation As System.Windows.Forms.TabPage
    Friend WithEvents myImageList As System.Windows.Forms.ImageList
    Friend WithEvents TransSimDataSet As TransSim.TransSimDataSet
    Friend WithEvents TblModelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblModelTableAdapter As TransSim.TransSimDataSetTableAdapters.tblModelTableAdapter
    Friend WithEvents TableAdapterManager As TransSim.TransSimDataSetTableAdapters.TableAdapterManager
    Friend WithEvents ModelDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModelNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TblLayerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblLayerTableAdapter As TransSim.TransSimDataSetTableAdapters.tblLayerTableAdapter
    Friend WithEvents TblSoilTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSoilTypeTableAdapter As TransSim.TransSimDataSetTableAdapters.tblSoilTypeTableAdapter
    Friend WithEvents TblGroundwaterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblGroundwaterTableAdapter As TransSim.TransSimDataSetTableAdapters.tblGroundwaterTableAdapter
    Friend WithEvents TblContaminationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblContaminationTableAdapter As TransSim.TransSimDataSetTableAdapters.tblContaminationTableAdapter
    Friend WithEvents ContaminantNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TblPollutantBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPollutantTableAdapter As TransSim.TransSimDataSetTableAdapters.tblPollutantTableAdapter
    Friend WithEvents dgvContamination As System.Windows.Forms.DataGridView
    Friend WithEvents ContAreaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ContPrecipitationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TblContaminationLayersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblContaminationLayersTableAdapter As TransSim.TransSimDataSetTableAdapters.tblContaminationLayersTableAdapter
    Friend WithEvents TblConcTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblConcTypeTableAdapter As TransSim.TransSimDataSetTableAdapters.tblConcTypeTableAdapter
    Friend WithEvents TblScenarioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblScenarioTableAdapter As TransSim.TransSimDataSetTableAdapters.tblScenarioTableAdapter
    Friend WithEvents SceTypeComboBox As System.Windows.Forms.ComboBox
#End Region

End Class
