' Declares, as the designer-generated half of the main form's partial class, the controls and
' components the form holds as fields. Menu items, separators, labels, help buttons, a combo box,
' an image list, a binding source with a table adapter for tblPrecipitation, and typed
' DataGridView columns are all declared here as Friend WithEvents, so code in the class can handle
' their events through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets other code in the same assembly reach these controls, and WithEvents means
    ''' that reassigning a field moves any Handles-clause handlers over to the new instance.
    ''' </summary>
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchadstoffeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BodentypenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HandbuchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPrecipConc As System.Windows.Forms.Label
    Friend WithEvents lblPrecipConcUnit As System.Windows.Forms.Label
    Friend WithEvents BeispielmodelleWiederherstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tblPrecipitationBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The Global qualifier anchors the name at the root namespace, so a nested TransSim name
    ''' elsewhere cannot shadow it.
    ''' </summary>
    Friend WithEvents TblPrecipitationTableAdapter As Global.TransSim.TransSimDataSetTableAdapters.tblPrecipitationTableAdapter
    Friend WithEvents PrecipitationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents btnHelp_kAbbau As System.Windows.Forms.Button
    Friend WithEvents btnHelp_KonzNiederschlag As System.Windows.Forms.Button
    Friend WithEvents btnHelp_kAbbauAquifer As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Schadstoff As System.Windows.Forms.Button
    ''' <summary>
    ''' Image list holds images that controls can pick by index or key.
    ''' </summary>
    Friend WithEvents myImageList_fr As System.Windows.Forms.ImageList
    Friend WithEvents IDModel As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column shows a drop-down in each cell; a cell value not found among its items
    ''' makes the grid raise its DataError event.
    ''' </summary>
    Friend WithEvents IDSoilType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TiefeVon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TiefeBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Foc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KAbbau As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvContaminationIDModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvContaminationID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContConcValue As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Like IDSoilType, a drop-down column, so its cell values must match its item list.
    ''' </summary>
    Friend WithEvents IDConcType As System.Windows.Forms.DataGridViewComboBoxColumn

End Class
