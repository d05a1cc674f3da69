Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnHelp_UntergrundAquifer As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Mischzone As System.Windows.Forms.Button
    Friend WithEvents btnHelp_KdAquifer As System.Windows.Forms.Button
    Friend WithEvents btnHelp_focAquifer As System.Windows.Forms.Button
    Friend WithEvents IDSoilTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GWMixZoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GWWkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GWKdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GWFocTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GWvTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnHelp_PFUntergrund As System.Windows.Forms.Button
    Friend WithEvents GWi As System.Windows.Forms.TextBox
    Friend WithEvents GWiLabel As System.Windows.Forms.Label
    Friend WithEvents btnModel_Next As System.Windows.Forms.Button
    Friend WithEvents btnSoil_Next As System.Windows.Forms.Button
    Friend WithEvents btnContamination_Next As System.Windows.Forms.Button
    Friend WithEvents btnScenario_Next As System.Windows.Forms.Button
    Friend WithEvents btnSoil_Back As System.Windows.Forms.Button
    Friend WithEvents btnContamination_Back As System.Windows.Forms.Button
    Friend WithEvents btnScenario_Back As System.Windows.Forms.Button
    Friend WithEvents btnCalculation_Back As System.Windows.Forms.Button
    Friend WithEvents rtb_GWfoc As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_Soilfoc As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_GWKd As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_SoilKd As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_GWkAbbau As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_SoilkAbbau As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_m2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_PFKd As myRichtextBox
    Friend WithEvents rtb_PFfoc As myRichtextBox
    Friend WithEvents btnHelp_PF As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Versickerung As System.Windows.Forms.Button
    Friend WithEvents tblSoilTypeBindingSourceGW As System.Windows.Forms.BindingSource
    Friend WithEvents tblSoilTypeBindingSourcePF As System.Windows.Forms.BindingSource
    Friend WithEvents btnHelp_focPF As System.Windows.Forms.Button
    Friend WithEvents btnHelp_KdPF As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Precision As System.Windows.Forms.Button
    Friend WithEvents myErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents myTabControl As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp_GWFliess As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
