Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents SceTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TblScenarioTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblScenarioTypeTableAdapter As TransSim.TransSimDataSetTableAdapters.tblScenarioTypeTableAdapter
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SceXobsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ScePFFluxKdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScePFFluxFocTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScePFLayerNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ScePFInfiltrationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScePFSoilTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScePreferentialFluxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SceInfiltrationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScePrecipitationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SceDiffusionUpwardsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SceZobsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SceYobsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ScePrecisionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSimulate As System.Windows.Forms.Button
    Friend WithEvents BeispieleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnHelp_Precipitation As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Berechnungstyp As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Beobachtungspunkt As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Belastung As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModellLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gbUntergrund As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSoil As System.Windows.Forms.DataGridView
    Friend WithEvents gbAquifer As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnHelp_Kd As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnHelp_focLayer As System.Windows.Forms.Button
    Friend WithEvents btnHelp_UntergrundLayer As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GWSoiltypeLabel As System.Windows.Forms.Label

End Class
