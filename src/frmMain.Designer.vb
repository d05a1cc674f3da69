Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ModelDescriptionLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim ModelNameLabel As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim GWMixZoneLabel As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim ContAreaLabel As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim SceZobsLabel As System.Windows.Forms.Label
        Dim SceYobsLabel As System.Windows.Forms.Label
        Dim SceXobsLabel As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim ScePFLayerNameLabel As System.Windows.Forms.Label
        Dim ScePFInfiltrationLabel As System.Windows.Forms.Label
        Dim ScePFSoilLabel As System.Windows.Forms.Label
        Dim SceInfiltrationLabel As System.Windows.Forms.Label
        Dim ScePrecipitatonLabel As System.Windows.Forms.Label
        Dim IDSceTypeLabel As System.Windows.Forms.Label
        Dim SceTimeLabel As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.myTreeView = New System.Windows.Forms.TreeView
        Me.myTabControl = New System.Windows.Forms.TabControl
        Me.tabModel = New System.Windows.Forms.TabPage
        Me.btnModel_Next = New System.Windows.Forms.Button
        Me.ModelDescriptionTextBox = New System.Windows.Forms.TextBox
        Me.TblModelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TransSimDataSet = New TransSim.TransSimDataSet
        Me.ModelNameTextBox = New System.Windows.Forms.TextBox
        Me.tabSoil = New System.Windows.Forms.TabPage
        Me.btnSoil_Back = New System.Windows.Forms.Button
        Me.btnSoil_Next = New System.Windows.Forms.Button
        Me.gbAquifer = New System.Windows.Forms.GroupBox
        Me.btnHelp_kAbbauAquifer = New System.Windows.Forms.Button
        Me.myImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnHelp_GWFliess = New System.Windows.Forms.Button
        Me.rtb_GWkAbbau = New System.Windows.Forms.RichTextBox
        Me.rtb_GWKd = New System.Windows.Forms.RichTextBox
        Me.rtb_GWfoc = New System.Windows.Forms.RichTextBox
        Me.GWiLabel = New System.Windows.Forms.Label
        Me.GWi = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.GWvTextBox = New System.Windows.Forms.TextBox
        Me.TblGroundwaterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GWSoiltypeLabel = New System.Windows.Forms.Label
        Me.btnHelp_UntergrundAquifer = New System.Windows.Forms.Button
        Me.btnHelp_Mischzone = New System.Windows.Forms.Button
        Me.btnHelp_KdAquifer = New System.Windows.Forms.Button
        Me.btnHelp_focAquifer = New System.Windows.Forms.Button
        Me.IDSoilTypeComboBox = New System.Windows.Forms.ComboBox
        Me.tblSoilTypeBindingSourceGW = New System.Windows.Forms.BindingSource(Me.components)
        Me.GWMixZoneTextBox = New System.Windows.Forms.TextBox
        Me.GWWkTextBox = New System.Windows.Forms.TextBox
        Me.GWKdTextBox = New System.Windows.Forms.TextBox
        Me.GWFocTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.gbUntergrund = New System.Windows.Forms.GroupBox
        Me.TblSoilTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblLayerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnHelp_kAbbau = New System.Windows.Forms.Button
        Me.rtb_SoilkAbbau = New System.Windows.Forms.RichTextBox
        Me.rtb_SoilKd = New System.Windows.Forms.RichTextBox
        Me.rtb_Soilfoc = New System.Windows.Forms.RichTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnHelp_Kd = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnHelp_focLayer = New System.Windows.Forms.Button
        Me.btnHelp_UntergrundLayer = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvSoil = New System.Windows.Forms.DataGridView
        Me.tabContamination = New System.Windows.Forms.TabPage
        Me.btnHelp_Schadstoff = New System.Windows.Forms.Button
        Me.btnHelp_KonzNiederschlag = New System.Windows.Forms.Button
        Me.lblPrecipConc = New System.Windows.Forms.Label
        Me.lblPrecipConcUnit = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rtb_m2 = New System.Windows.Forms.RichTextBox
        Me.btnContamination_Back = New System.Windows.Forms.Button
        Me.btnContamination_Next = New System.Windows.Forms.Button
        Me.btnHelp_Belastung = New System.Windows.Forms.Button
        Me.dgvContamination = New System.Windows.Forms.DataGridView
        Me.TblConcTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblContaminationLayersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContAreaTextBox = New System.Windows.Forms.TextBox
        Me.TblContaminationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContPrecipitationTextBox = New System.Windows.Forms.TextBox
        Me.ContaminantNameComboBox = New System.Windows.Forms.ComboBox
        Me.TblPollutantBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabScenario = New System.Windows.Forms.TabPage
        Me.PrecipitationComboBox = New System.Windows.Forms.ComboBox
        Me.TblScenarioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tblPrecipitationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnHelp_Versickerung = New System.Windows.Forms.Button
        Me.btnHelp_PF = New System.Windows.Forms.Button
        Me.btnScenario_Back = New System.Windows.Forms.Button
        Me.btnScenario_Next = New System.Windows.Forms.Button
        Me.btnHelp_Berechnungstyp = New System.Windows.Forms.Button
        Me.btnHelp_Precipitation = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnHelp_Beobachtungspunkt = New System.Windows.Forms.Button
        Me.SceZobsTextBox = New System.Windows.Forms.TextBox
        Me.SceYobsTextBox = New System.Windows.Forms.TextBox
        Me.SceXobsTextBox = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnHelp_KdPF = New System.Windows.Forms.Button
        Me.btnHelp_focPF = New System.Windows.Forms.Button
        Me.rtb_PFKd = New TransSim.myRichtextBox
        Me.rtb_PFfoc = New TransSim.myRichtextBox
        Me.btnHelp_PFUntergrund = New System.Windows.Forms.Button
        Me.ScePFFluxKdTextBox = New System.Windows.Forms.TextBox
        Me.ScePFFluxFocTextBox = New System.Windows.Forms.TextBox
        Me.ScePFLayerNameComboBox = New System.Windows.Forms.ComboBox
        Me.tblSoilTypeBindingSourcePF = New System.Windows.Forms.BindingSource(Me.components)
        Me.ScePFInfiltrationTextBox = New System.Windows.Forms.TextBox
        Me.ScePFSoilTextBox = New System.Windows.Forms.TextBox
        Me.ScePreferentialFluxCheckBox = New System.Windows.Forms.CheckBox
        Me.SceInfiltrationTextBox = New System.Windows.Forms.TextBox
        Me.ScePrecipitationTextBox = New System.Windows.Forms.TextBox
        Me.SceDiffusionUpwardsCheckBox = New System.Windows.Forms.CheckBox
        Me.SceTypeComboBox = New System.Windows.Forms.ComboBox
        Me.TblScenarioTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SceTimeTextBox = New System.Windows.Forms.TextBox
        Me.tabCalculation = New System.Windows.Forms.TabPage
        Me.btnHelp_Precision = New System.Windows.Forms.Button
        Me.btnCalculation_Back = New System.Windows.Forms.Button
        Me.cmdSimulate = New System.Windows.Forms.Button
        Me.ScePrecisionCheckBox = New System.Windows.Forms.CheckBox
        Me.myStatusStrip = New System.Windows.Forms.StatusStrip
        Me.myProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.myStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.myMenuStrip = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuesModellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModellladenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModellExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ModellLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenbankToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeispielmodelleWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HandbuchMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeispieleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.SchadstoffeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BodentypenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ÜberTransSimToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.myErrProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.myImageList_fr = New System.Windows.Forms.ImageList(Me.components)
        Me.TableAdapterManager = New TransSim.TransSimDataSetTableAdapters.TableAdapterManager
        Me.TblConcTypeTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblConcTypeTableAdapter
        Me.TblContaminationLayersTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblContaminationLayersTableAdapter
        Me.TblContaminationTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblContaminationTableAdapter
        Me.TblGroundwaterTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblGroundwaterTableAdapter
        Me.TblLayerTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblLayerTableAdapter
        Me.TblModelTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblModelTableAdapter
        Me.TblPollutantTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblPollutantTableAdapter
        Me.TblPrecipitationTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblPrecipitationTableAdapter
        Me.TblScenarioTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblScenarioTableAdapter
        Me.TblScenarioTypeTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblScenarioTypeTableAdapter
        Me.TblSoilTypeTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblSoilTypeTableAdapter
        Me.IDModel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IDSoilType = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.TiefeVon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TiefeBis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Foc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Kd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KAbbau = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvContaminationIDModel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvContaminationID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContFrom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContConcValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IDConcType = New System.Windows.Forms.DataGridViewComboBoxColumn
        ModelDescriptionLabel = New System.Windows.Forms.Label
        ModelNameLabel = New System.Windows.Forms.Label
        Label29 = New System.Windows.Forms.Label
        GWMixZoneLabel = New System.Windows.Forms.Label
        Label27 = New System.Windows.Forms.Label
        Label25 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        ContAreaLabel = New System.Windows.Forms.Label
        Label23 = New System.Windows.Forms.Label
        Label33 = New System.Windows.Forms.Label
        Label10 = New System.Windows.Forms.Label
        Label11 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        SceZobsLabel = New System.Windows.Forms.Label
        SceYobsLabel = New System.Windows.Forms.Label
        SceXobsLabel = New System.Windows.Forms.Label
        Label32 = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        Label30 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        ScePFLayerNameLabel = New System.Windows.Forms.Label
        ScePFInfiltrationLabel = New System.Windows.Forms.Label
        ScePFSoilLabel = New System.Windows.Forms.Label
        SceInfiltrationLabel = New System.Windows.Forms.Label
        ScePrecipitatonLabel = New System.Windows.Forms.Label
        IDSceTypeLabel = New System.Windows.Forms.Label
        SceTimeLabel = New System.Windows.Forms.Label
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.myTabControl.SuspendLayout()
        Me.tabModel.SuspendLayout()
        CType(Me.TblModelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransSimDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSoil.SuspendLayout()
        Me.gbAquifer.SuspendLayout()
        CType(Me.TblGroundwaterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblSoilTypeBindingSourceGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUntergrund.SuspendLayout()
        CType(Me.TblSoilTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblLayerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSoil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabContamination.SuspendLayout()
        CType(Me.dgvContamination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblConcTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblContaminationLayersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblContaminationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblPollutantBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabScenario.SuspendLayout()
        CType(Me.TblScenarioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblPrecipitationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tblSoilTypeBindingSourcePF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblScenarioTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCalculation.SuspendLayout()
        Me.myStatusStrip.SuspendLayout()
        Me.myMenuStrip.SuspendLayout()
        CType(Me.myErrProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'ModelDescriptionLabel
        resources.ApplyResources(ModelDescriptionLabel, "ModelDescriptionLabel")
        ModelDescriptionLabel.Name = "ModelDescriptionLabel"
        Me.ToolTip1.SetToolTip(ModelDescriptionLabel, resources.GetString("ModelDescriptionLabel.ToolTip"))
        'ModelNameLabel
        resources.ApplyResources(ModelNameLabel, "ModelNameLabel")
        ModelNameLabel.Name = "ModelNameLabel"
        Me.ToolTip1.SetToolTip(ModelNameLabel, resources.GetString("ModelNameLabel.ToolTip"))
        'Label29
        resources.ApplyResources(Label29, "Label29")
        Label29.Name = "Label29"
        Me.ToolTip1.SetToolTip(Label29, resources.GetString("Label29.ToolTip"))
        'GWMixZoneLabel
        resources.ApplyResources(GWMixZoneLabel, "GWMixZoneLabel")
        GWMixZoneLabel.Name = "GWMixZoneLabel"
        'Label27
        resources.ApplyResources(Label27, "Label27")
        Label27.Name = "Label27"
        'Label25
        resources.ApplyResources(Label25, "Label25")
        Label25.Name = "Label25"
        Me.ToolTip1.SetToolTip(Label25, resources.GetString("Label25.ToolTip"))
        'Label4
        resources.ApplyResources(Label4, "Label4")
        Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Label4, resources.GetString("Label4.ToolTip"))
        'Label5
        resources.ApplyResources(Label5, "Label5")
        Label5.Name = "Label5"
        'ContAreaLabel
        resources.ApplyResources(ContAreaLabel, "ContAreaLabel")
        ContAreaLabel.Name = "ContAreaLabel"
        'Label23
        resources.ApplyResources(Label23, "Label23")
        Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Label23, resources.GetString("Label23.ToolTip"))
        'Label33
        resources.ApplyResources(Label33, "Label33")
        Label33.Name = "Label33"
        'Label10
        resources.ApplyResources(Label10, "Label10")
        Label10.Name = "Label10"
        'Label11
        resources.ApplyResources(Label11, "Label11")
        Label11.Name = "Label11"
        'Label6
        resources.ApplyResources(Label6, "Label6")
        Label6.Name = "Label6"
        'Label7
        resources.ApplyResources(Label7, "Label7")
        Label7.Name = "Label7"
        'Label8
        resources.ApplyResources(Label8, "Label8")
        Label8.Name = "Label8"
        'SceZobsLabel
        resources.ApplyResources(SceZobsLabel, "SceZobsLabel")
        SceZobsLabel.Name = "SceZobsLabel"
        'SceYobsLabel
        resources.ApplyResources(SceYobsLabel, "SceYobsLabel")
        SceYobsLabel.Name = "SceYobsLabel"
        'SceXobsLabel
        resources.ApplyResources(SceXobsLabel, "SceXobsLabel")
        SceXobsLabel.Name = "SceXobsLabel"
        'Label32
        resources.ApplyResources(Label32, "Label32")
        Label32.Name = "Label32"
        'Label31
        resources.ApplyResources(Label31, "Label31")
        Label31.Name = "Label31"
        'Label30
        resources.ApplyResources(Label30, "Label30")
        Label30.Name = "Label30"
        'Label9
        resources.ApplyResources(Label9, "Label9")
        Label9.Name = "Label9"
        'ScePFLayerNameLabel
        resources.ApplyResources(ScePFLayerNameLabel, "ScePFLayerNameLabel")
        ScePFLayerNameLabel.Name = "ScePFLayerNameLabel"
        'ScePFInfiltrationLabel
        resources.ApplyResources(ScePFInfiltrationLabel, "ScePFInfiltrationLabel")
        ScePFInfiltrationLabel.Name = "ScePFInfiltrationLabel"
        'ScePFSoilLabel
        resources.ApplyResources(ScePFSoilLabel, "ScePFSoilLabel")
        ScePFSoilLabel.Name = "ScePFSoilLabel"
        'SceInfiltrationLabel
        resources.ApplyResources(SceInfiltrationLabel, "SceInfiltrationLabel")
        SceInfiltrationLabel.Name = "SceInfiltrationLabel"
        'ScePrecipitatonLabel
        resources.ApplyResources(ScePrecipitatonLabel, "ScePrecipitatonLabel")
        ScePrecipitatonLabel.Name = "ScePrecipitatonLabel"
        'IDSceTypeLabel
        resources.ApplyResources(IDSceTypeLabel, "IDSceTypeLabel")
        IDSceTypeLabel.Name = "IDSceTypeLabel"
        'SceTimeLabel
        resources.ApplyResources(SceTimeLabel, "SceTimeLabel")
        SceTimeLabel.Name = "SceTimeLabel"
        Me.ToolTip1.SetToolTip(SceTimeLabel, resources.GetString("SceTimeLabel.ToolTip"))
        'SplitContainer1
        Me.SplitContainer1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.SplitContainer1.CausesValidation = False
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.Controls.Add(Me.myTreeView)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.Controls.Add(Me.myTabControl)
        'myTreeView
        Me.myTreeView.BackColor = System.Drawing.Color.LightSkyBlue
        resources.ApplyResources(Me.myTreeView, "myTreeView")
        Me.myTreeView.HideSelection = False
        Me.myTreeView.Name = "myTreeView"
        Me.myTreeView.ShowNodeToolTips = True
        'myTabControl
        Me.myTabControl.Controls.Add(Me.tabModel)
        Me.myTabControl.Controls.Add(Me.tabSoil)
        Me.myTabControl.Controls.Add(Me.tabContamination)
        Me.myTabControl.Controls.Add(Me.tabScenario)
        Me.myTabControl.Controls.Add(Me.tabCalculation)
        resources.ApplyResources(Me.myTabControl, "myTabControl")
        Me.myTabControl.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.myTabControl.Name = "myTabControl"
        Me.myTabControl.SelectedIndex = 0
        Me.myTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        'tabModel
        Me.tabModel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabModel.Controls.Add(Me.btnModel_Next)
        Me.tabModel.Controls.Add(ModelDescriptionLabel)
        Me.tabModel.Controls.Add(Me.ModelDescriptionTextBox)
        Me.tabModel.Controls.Add(ModelNameLabel)
        Me.tabModel.Controls.Add(Me.ModelNameTextBox)
        resources.ApplyResources(Me.tabModel, "tabModel")
        Me.tabModel.Name = "tabModel"
        Me.tabModel.Tag = "1"
        'btnModel_Next
        resources.ApplyResources(Me.btnModel_Next, "btnModel_Next")
        Me.btnModel_Next.BackColor = System.Drawing.Color.Transparent
        Me.btnModel_Next.FlatAppearance.BorderSize = 0
        Me.btnModel_Next.ForeColor = System.Drawing.Color.Transparent
        Me.btnModel_Next.Name = "btnModel_Next"
        Me.ToolTip1.SetToolTip(Me.btnModel_Next, resources.GetString("btnModel_Next.ToolTip"))
        Me.btnModel_Next.UseVisualStyleBackColor = True
        'ModelDescriptionTextBox
        Me.ModelDescriptionTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblModelBindingSource, "ModelDescription", True))
        resources.ApplyResources(Me.ModelDescriptionTextBox, "ModelDescriptionTextBox")
        Me.ModelDescriptionTextBox.Name = "ModelDescriptionTextBox"
        'TblModelBindingSource
        Me.TblModelBindingSource.DataMember = "tblModel"
        Me.TblModelBindingSource.DataSource = Me.TransSimDataSet
        'TransSimDataSet
        Me.TransSimDataSet.DataSetName = "TransSimDataSet"
        Me.TransSimDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'ModelNameTextBox
        Me.ModelNameTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ModelNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblModelBindingSource, "ModelName", True))
        resources.ApplyResources(Me.ModelNameTextBox, "ModelNameTextBox")
        Me.ModelNameTextBox.Name = "ModelNameTextBox"
        'tabSoil
        Me.tabSoil.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabSoil.Controls.Add(Me.btnSoil_Back)
        Me.tabSoil.Controls.Add(Me.btnSoil_Next)
        Me.tabSoil.Controls.Add(Me.gbAquifer)
        Me.tabSoil.Controls.Add(Me.gbUntergrund)
        resources.ApplyResources(Me.tabSoil, "tabSoil")
        Me.tabSoil.Name = "tabSoil"
        Me.tabSoil.Tag = "3"
        'btnSoil_Back
        resources.ApplyResources(Me.btnSoil_Back, "btnSoil_Back")
        Me.btnSoil_Back.BackColor = System.Drawing.Color.Transparent
        Me.btnSoil_Back.FlatAppearance.BorderSize = 0
        Me.btnSoil_Back.ForeColor = System.Drawing.Color.Transparent
        Me.btnSoil_Back.Name = "btnSoil_Back"
        Me.ToolTip1.SetToolTip(Me.btnSoil_Back, resources.GetString("btnSoil_Back.ToolTip"))
        Me.btnSoil_Back.UseVisualStyleBackColor = False
        'btnSoil_Next
        resources.ApplyResources(Me.btnSoil_Next, "btnSoil_Next")
        Me.btnSoil_Next.BackColor = System.Drawing.Color.Transparent
        Me.btnSoil_Next.FlatAppearance.BorderSize = 0
        Me.btnSoil_Next.ForeColor = System.Drawing.Color.Transparent
        Me.btnSoil_Next.Name = "btnSoil_Next"
        Me.ToolTip1.SetToolTip(Me.btnSoil_Next, resources.GetString("btnSoil_Next.ToolTip"))
        Me.btnSoil_Next.UseVisualStyleBackColor = False
        'gbAquifer
        resources.ApplyResources(Me.gbAquifer, "gbAquifer")
        Me.gbAquifer.Controls.Add(Me.btnHelp_kAbbauAquifer)
        Me.gbAquifer.Controls.Add(Me.btnHelp_GWFliess)
        Me.gbAquifer.Controls.Add(Me.rtb_GWkAbbau)
        Me.gbAquifer.Controls.Add(Me.rtb_GWKd)
        Me.gbAquifer.Controls.Add(Me.rtb_GWfoc)
        Me.gbAquifer.Controls.Add(Me.GWiLabel)
        Me.gbAquifer.Controls.Add(Me.GWi)
        Me.gbAquifer.Controls.Add(Me.Label28)
        Me.gbAquifer.Controls.Add(Label29)
        Me.gbAquifer.Controls.Add(Me.GWvTextBox)
        Me.gbAquifer.Controls.Add(Me.Label17)
        Me.gbAquifer.Controls.Add(Me.Label16)
        Me.gbAquifer.Controls.Add(Me.Label15)
        Me.gbAquifer.Controls.Add(Me.Label14)
        Me.gbAquifer.Controls.Add(Me.GWSoiltypeLabel)
        Me.gbAquifer.Controls.Add(Me.btnHelp_UntergrundAquifer)
        Me.gbAquifer.Controls.Add(Me.btnHelp_Mischzone)
        Me.gbAquifer.Controls.Add(Me.btnHelp_KdAquifer)
        Me.gbAquifer.Controls.Add(Me.btnHelp_focAquifer)
        Me.gbAquifer.Controls.Add(Me.IDSoilTypeComboBox)
        Me.gbAquifer.Controls.Add(GWMixZoneLabel)
        Me.gbAquifer.Controls.Add(Me.GWMixZoneTextBox)
        Me.gbAquifer.Controls.Add(Me.GWWkTextBox)
        Me.gbAquifer.Controls.Add(Me.GWKdTextBox)
        Me.gbAquifer.Controls.Add(Me.GWFocTextBox)
        Me.gbAquifer.Controls.Add(Me.Label2)
        Me.gbAquifer.Name = "gbAquifer"
        Me.gbAquifer.TabStop = False
        'btnHelp_kAbbauAquifer
        resources.ApplyResources(Me.btnHelp_kAbbauAquifer, "btnHelp_kAbbauAquifer")
        Me.btnHelp_kAbbauAquifer.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_kAbbauAquifer.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_kAbbauAquifer.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_kAbbauAquifer.FlatAppearance.BorderSize = 0
        Me.btnHelp_kAbbauAquifer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_kAbbauAquifer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_kAbbauAquifer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_kAbbauAquifer.ImageList = Me.myImageList
        Me.btnHelp_kAbbauAquifer.Name = "btnHelp_kAbbauAquifer"
        Me.btnHelp_kAbbauAquifer.UseVisualStyleBackColor = False
        'myImageList
        Me.myImageList.ImageStream = CType(resources.GetObject("myImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.myImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.myImageList.Images.SetKeyName(0, "btnModell_grey.png")
        Me.myImageList.Images.SetKeyName(1, "btnModell_blue.png")
        Me.myImageList.Images.SetKeyName(2, "btnUntergrund_grey.png")
        Me.myImageList.Images.SetKeyName(3, "btnUntergrund_blue.png")
        Me.myImageList.Images.SetKeyName(4, "btnSchadstoff_grey.png")
        Me.myImageList.Images.SetKeyName(5, "btnSchadstoff_blue.png")
        Me.myImageList.Images.SetKeyName(6, "btnSzenario_grey.png")
        Me.myImageList.Images.SetKeyName(7, "btnSzenario_blue.png")
        Me.myImageList.Images.SetKeyName(8, "btnBerechnung_grey.png")
        Me.myImageList.Images.SetKeyName(9, "btnBerechnung_blue.png")
        Me.myImageList.Images.SetKeyName(10, "btnSimulate_grey.png")
        Me.myImageList.Images.SetKeyName(11, "btnSimulation_blue.png")
        Me.myImageList.Images.SetKeyName(12, "btnStop_grey.png")
        Me.myImageList.Images.SetKeyName(13, "btnStop_blue.png")
        'btnHelp_GWFliess
        resources.ApplyResources(Me.btnHelp_GWFliess, "btnHelp_GWFliess")
        Me.btnHelp_GWFliess.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_GWFliess.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_GWFliess.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_GWFliess.FlatAppearance.BorderSize = 0
        Me.btnHelp_GWFliess.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_GWFliess.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_GWFliess.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_GWFliess.ImageList = Me.myImageList
        Me.btnHelp_GWFliess.Name = "btnHelp_GWFliess"
        Me.btnHelp_GWFliess.UseVisualStyleBackColor = False
        'rtb_GWkAbbau
        Me.rtb_GWkAbbau.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_GWkAbbau.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_GWkAbbau.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_GWkAbbau.DetectUrls = False
        resources.ApplyResources(Me.rtb_GWkAbbau, "rtb_GWkAbbau")
        Me.rtb_GWkAbbau.Name = "rtb_GWkAbbau"
        Me.rtb_GWkAbbau.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.rtb_GWkAbbau, resources.GetString("rtb_GWkAbbau.ToolTip"))
        'rtb_GWKd
        Me.rtb_GWKd.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_GWKd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_GWKd.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_GWKd.DetectUrls = False
        resources.ApplyResources(Me.rtb_GWKd, "rtb_GWKd")
        Me.rtb_GWKd.Name = "rtb_GWKd"
        Me.rtb_GWKd.ReadOnly = True
        'rtb_GWfoc
        Me.rtb_GWfoc.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_GWfoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_GWfoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_GWfoc.DetectUrls = False
        resources.ApplyResources(Me.rtb_GWfoc, "rtb_GWfoc")
        Me.rtb_GWfoc.Name = "rtb_GWfoc"
        Me.rtb_GWfoc.ReadOnly = True
        'GWiLabel
        resources.ApplyResources(Me.GWiLabel, "GWiLabel")
        Me.GWiLabel.Name = "GWiLabel"
        Me.ToolTip1.SetToolTip(Me.GWiLabel, resources.GetString("GWiLabel.ToolTip"))
        'GWi
        resources.ApplyResources(Me.GWi, "GWi")
        Me.GWi.Name = "GWi"
        'Label28
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        'GWvTextBox
        Me.GWvTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWv", True))
        resources.ApplyResources(Me.GWvTextBox, "GWvTextBox")
        Me.GWvTextBox.Name = "GWvTextBox"
        'TblGroundwaterBindingSource
        Me.TblGroundwaterBindingSource.DataMember = "tblGroundwater"
        Me.TblGroundwaterBindingSource.DataSource = Me.TransSimDataSet
        'Label17
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        'Label16
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        'Label15
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        'Label14
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        'GWSoiltypeLabel
        resources.ApplyResources(Me.GWSoiltypeLabel, "GWSoiltypeLabel")
        Me.GWSoiltypeLabel.Name = "GWSoiltypeLabel"
        'btnHelp_UntergrundAquifer
        resources.ApplyResources(Me.btnHelp_UntergrundAquifer, "btnHelp_UntergrundAquifer")
        Me.btnHelp_UntergrundAquifer.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_UntergrundAquifer.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_UntergrundAquifer.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_UntergrundAquifer.FlatAppearance.BorderSize = 0
        Me.btnHelp_UntergrundAquifer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_UntergrundAquifer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_UntergrundAquifer.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_UntergrundAquifer.ImageList = Me.myImageList
        Me.btnHelp_UntergrundAquifer.Name = "btnHelp_UntergrundAquifer"
        Me.btnHelp_UntergrundAquifer.UseVisualStyleBackColor = False
        'btnHelp_Mischzone
        resources.ApplyResources(Me.btnHelp_Mischzone, "btnHelp_Mischzone")
        Me.btnHelp_Mischzone.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Mischzone.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Mischzone.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Mischzone.FlatAppearance.BorderSize = 0
        Me.btnHelp_Mischzone.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Mischzone.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Mischzone.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_Mischzone.ImageList = Me.myImageList
        Me.btnHelp_Mischzone.Name = "btnHelp_Mischzone"
        Me.btnHelp_Mischzone.UseVisualStyleBackColor = False
        'btnHelp_KdAquifer
        resources.ApplyResources(Me.btnHelp_KdAquifer, "btnHelp_KdAquifer")
        Me.btnHelp_KdAquifer.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_KdAquifer.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_KdAquifer.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KdAquifer.FlatAppearance.BorderSize = 0
        Me.btnHelp_KdAquifer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KdAquifer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KdAquifer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_KdAquifer.ImageList = Me.myImageList
        Me.btnHelp_KdAquifer.Name = "btnHelp_KdAquifer"
        Me.btnHelp_KdAquifer.UseVisualStyleBackColor = False
        'btnHelp_focAquifer
        resources.ApplyResources(Me.btnHelp_focAquifer, "btnHelp_focAquifer")
        Me.btnHelp_focAquifer.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_focAquifer.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_focAquifer.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focAquifer.FlatAppearance.BorderSize = 0
        Me.btnHelp_focAquifer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focAquifer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focAquifer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_focAquifer.ImageList = Me.myImageList
        Me.btnHelp_focAquifer.Name = "btnHelp_focAquifer"
        Me.btnHelp_focAquifer.UseVisualStyleBackColor = False
        'IDSoilTypeComboBox
        Me.IDSoilTypeComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.TblGroundwaterBindingSource, "IDSoilType", True))
        Me.IDSoilTypeComboBox.DataSource = Me.tblSoilTypeBindingSourceGW
        Me.IDSoilTypeComboBox.DisplayMember = "USCS"
        Me.IDSoilTypeComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.IDSoilTypeComboBox, "IDSoilTypeComboBox")
        Me.IDSoilTypeComboBox.Name = "IDSoilTypeComboBox"
        Me.IDSoilTypeComboBox.ValueMember = "ID"
        'tblSoilTypeBindingSourceGW
        Me.tblSoilTypeBindingSourceGW.DataMember = "tblSoilType"
        Me.tblSoilTypeBindingSourceGW.DataSource = Me.TransSimDataSet
        Me.tblSoilTypeBindingSourceGW.Filter = "ID>=0"
        'GWMixZoneTextBox
        Me.GWMixZoneTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWMixZone", True))
        resources.ApplyResources(Me.GWMixZoneTextBox, "GWMixZoneTextBox")
        Me.GWMixZoneTextBox.Name = "GWMixZoneTextBox"
        'GWWkTextBox
        Me.GWWkTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWWk", True))
        resources.ApplyResources(Me.GWWkTextBox, "GWWkTextBox")
        Me.GWWkTextBox.Name = "GWWkTextBox"
        'GWKdTextBox
        Me.GWKdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWKd", True))
        resources.ApplyResources(Me.GWKdTextBox, "GWKdTextBox")
        Me.GWKdTextBox.Name = "GWKdTextBox"
        'GWFocTextBox
        Me.GWFocTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWFoc", True))
        resources.ApplyResources(Me.GWFocTextBox, "GWFocTextBox")
        Me.GWFocTextBox.Name = "GWFocTextBox"
        'Label2
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        'gbUntergrund
        resources.ApplyResources(Me.gbUntergrund, "gbUntergrund")
        Me.gbUntergrund.Controls.Add(Me.btnHelp_kAbbau)
        Me.gbUntergrund.Controls.Add(Me.rtb_SoilkAbbau)
        Me.gbUntergrund.Controls.Add(Me.rtb_SoilKd)
        Me.gbUntergrund.Controls.Add(Me.rtb_Soilfoc)
        Me.gbUntergrund.Controls.Add(Me.Label26)
        Me.gbUntergrund.Controls.Add(Label27)
        Me.gbUntergrund.Controls.Add(Me.Label24)
        Me.gbUntergrund.Controls.Add(Label25)
        Me.gbUntergrund.Controls.Add(Me.Label22)
        Me.gbUntergrund.Controls.Add(Me.Label20)
        Me.gbUntergrund.Controls.Add(Me.btnHelp_Kd)
        Me.gbUntergrund.Controls.Add(Me.Label18)
        Me.gbUntergrund.Controls.Add(Me.btnHelp_focLayer)
        Me.gbUntergrund.Controls.Add(Me.btnHelp_UntergrundLayer)
        Me.gbUntergrund.Controls.Add(Me.Label12)
        Me.gbUntergrund.Controls.Add(Me.Label1)
        Me.gbUntergrund.Controls.Add(Me.dgvSoil)
        Me.gbUntergrund.Name = "gbUntergrund"
        Me.gbUntergrund.TabStop = False
        'TblSoilTypeBindingSource
        Me.TblSoilTypeBindingSource.DataMember = "tblSoilType"
        Me.TblSoilTypeBindingSource.DataSource = Me.TransSimDataSet
        'TblLayerBindingSource
        Me.TblLayerBindingSource.DataMember = "tblLayer"
        Me.TblLayerBindingSource.DataSource = Me.TransSimDataSet
        'btnHelp_kAbbau
        resources.ApplyResources(Me.btnHelp_kAbbau, "btnHelp_kAbbau")
        Me.btnHelp_kAbbau.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_kAbbau.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_kAbbau.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_kAbbau.FlatAppearance.BorderSize = 0
        Me.btnHelp_kAbbau.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_kAbbau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_kAbbau.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_kAbbau.ImageList = Me.myImageList
        Me.btnHelp_kAbbau.Name = "btnHelp_kAbbau"
        Me.btnHelp_kAbbau.UseVisualStyleBackColor = False
        'rtb_SoilkAbbau
        Me.rtb_SoilkAbbau.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_SoilkAbbau.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_SoilkAbbau.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_SoilkAbbau.DetectUrls = False
        resources.ApplyResources(Me.rtb_SoilkAbbau, "rtb_SoilkAbbau")
        Me.rtb_SoilkAbbau.Name = "rtb_SoilkAbbau"
        Me.rtb_SoilkAbbau.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.rtb_SoilkAbbau, resources.GetString("rtb_SoilkAbbau.ToolTip"))
        'rtb_SoilKd
        Me.rtb_SoilKd.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_SoilKd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_SoilKd.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_SoilKd.DetectUrls = False
        resources.ApplyResources(Me.rtb_SoilKd, "rtb_SoilKd")
        Me.rtb_SoilKd.Name = "rtb_SoilKd"
        Me.rtb_SoilKd.ReadOnly = True
        'rtb_Soilfoc
        Me.rtb_Soilfoc.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_Soilfoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_Soilfoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_Soilfoc.DetectUrls = False
        resources.ApplyResources(Me.rtb_Soilfoc, "rtb_Soilfoc")
        Me.rtb_Soilfoc.Name = "rtb_Soilfoc"
        Me.rtb_Soilfoc.ReadOnly = True
        'Label26
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        'Label24
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        'Label22
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        'Label20
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        'btnHelp_Kd
        resources.ApplyResources(Me.btnHelp_Kd, "btnHelp_Kd")
        Me.btnHelp_Kd.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Kd.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Kd.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Kd.FlatAppearance.BorderSize = 0
        Me.btnHelp_Kd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Kd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Kd.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_Kd.ImageList = Me.myImageList
        Me.btnHelp_Kd.Name = "btnHelp_Kd"
        Me.btnHelp_Kd.UseVisualStyleBackColor = False
        'Label18
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        'btnHelp_focLayer
        resources.ApplyResources(Me.btnHelp_focLayer, "btnHelp_focLayer")
        Me.btnHelp_focLayer.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_focLayer.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_focLayer.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focLayer.FlatAppearance.BorderSize = 0
        Me.btnHelp_focLayer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focLayer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focLayer.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_focLayer.ImageList = Me.myImageList
        Me.btnHelp_focLayer.Name = "btnHelp_focLayer"
        Me.btnHelp_focLayer.UseVisualStyleBackColor = False
        'btnHelp_UntergrundLayer
        resources.ApplyResources(Me.btnHelp_UntergrundLayer, "btnHelp_UntergrundLayer")
        Me.btnHelp_UntergrundLayer.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_UntergrundLayer.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_UntergrundLayer.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_UntergrundLayer.FlatAppearance.BorderSize = 0
        Me.btnHelp_UntergrundLayer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_UntergrundLayer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_UntergrundLayer.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_UntergrundLayer.ImageList = Me.myImageList
        Me.btnHelp_UntergrundLayer.Name = "btnHelp_UntergrundLayer"
        Me.btnHelp_UntergrundLayer.UseVisualStyleBackColor = False
        'Label12
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        'Label1
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        'dgvSoil
        resources.ApplyResources(Me.dgvSoil, "dgvSoil")
        Me.dgvSoil.AutoGenerateColumns = False
        Me.dgvSoil.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.dgvSoil.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSoil.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSoil.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSoil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSoil.ColumnHeadersVisible = False
        Me.dgvSoil.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDModel, Me.IDSoilType, Me.TiefeVon, Me.TiefeBis, Me.Foc, Me.Kd, Me.KAbbau, Me.ID})
        Me.dgvSoil.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgvSoil.DataSource = Me.TblLayerBindingSource
        Me.dgvSoil.Name = "dgvSoil"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSoil.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSoil.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSoil.ShowCellToolTips = False
        'tabContamination
        Me.tabContamination.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabContamination.Controls.Add(Me.btnHelp_Schadstoff)
        Me.tabContamination.Controls.Add(Me.btnHelp_KonzNiederschlag)
        Me.tabContamination.Controls.Add(Label4)
        Me.tabContamination.Controls.Add(Me.lblPrecipConc)
        Me.tabContamination.Controls.Add(Me.lblPrecipConcUnit)
        Me.tabContamination.Controls.Add(Me.Label21)
        Me.tabContamination.Controls.Add(Me.Label19)
        Me.tabContamination.Controls.Add(Me.Label13)
        Me.tabContamination.Controls.Add(Me.Label3)
        Me.tabContamination.Controls.Add(Me.rtb_m2)
        Me.tabContamination.Controls.Add(Me.btnContamination_Back)
        Me.tabContamination.Controls.Add(Me.btnContamination_Next)
        Me.tabContamination.Controls.Add(Me.btnHelp_Belastung)
        Me.tabContamination.Controls.Add(Label5)
        Me.tabContamination.Controls.Add(Me.dgvContamination)
        Me.tabContamination.Controls.Add(ContAreaLabel)
        Me.tabContamination.Controls.Add(Me.ContAreaTextBox)
        Me.tabContamination.Controls.Add(Me.ContPrecipitationTextBox)
        Me.tabContamination.Controls.Add(Me.ContaminantNameComboBox)
        resources.ApplyResources(Me.tabContamination, "tabContamination")
        Me.tabContamination.Name = "tabContamination"
        Me.tabContamination.Tag = "5"
        'btnHelp_Schadstoff
        resources.ApplyResources(Me.btnHelp_Schadstoff, "btnHelp_Schadstoff")
        Me.btnHelp_Schadstoff.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Schadstoff.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Schadstoff.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Schadstoff.FlatAppearance.BorderSize = 0
        Me.btnHelp_Schadstoff.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_Schadstoff.ImageList = Me.myImageList
        Me.btnHelp_Schadstoff.Name = "btnHelp_Schadstoff"
        Me.btnHelp_Schadstoff.UseVisualStyleBackColor = False
        'btnHelp_KonzNiederschlag
        resources.ApplyResources(Me.btnHelp_KonzNiederschlag, "btnHelp_KonzNiederschlag")
        Me.btnHelp_KonzNiederschlag.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_KonzNiederschlag.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_KonzNiederschlag.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KonzNiederschlag.FlatAppearance.BorderSize = 0
        Me.btnHelp_KonzNiederschlag.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_KonzNiederschlag.ImageList = Me.myImageList
        Me.btnHelp_KonzNiederschlag.Name = "btnHelp_KonzNiederschlag"
        Me.btnHelp_KonzNiederschlag.UseVisualStyleBackColor = False
        'lblPrecipConc
        resources.ApplyResources(Me.lblPrecipConc, "lblPrecipConc")
        Me.lblPrecipConc.Name = "lblPrecipConc"
        'lblPrecipConcUnit
        resources.ApplyResources(Me.lblPrecipConcUnit, "lblPrecipConcUnit")
        Me.lblPrecipConcUnit.Name = "lblPrecipConcUnit"
        'Label21
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        'Label19
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        'Label13
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        'Label3
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        'rtb_m2
        Me.rtb_m2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_m2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_m2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_m2.DetectUrls = False
        resources.ApplyResources(Me.rtb_m2, "rtb_m2")
        Me.rtb_m2.Name = "rtb_m2"
        Me.rtb_m2.ReadOnly = True
        'btnContamination_Back
        resources.ApplyResources(Me.btnContamination_Back, "btnContamination_Back")
        Me.btnContamination_Back.BackColor = System.Drawing.Color.Transparent
        Me.btnContamination_Back.FlatAppearance.BorderSize = 0
        Me.btnContamination_Back.ForeColor = System.Drawing.Color.Transparent
        Me.btnContamination_Back.Name = "btnContamination_Back"
        Me.ToolTip1.SetToolTip(Me.btnContamination_Back, resources.GetString("btnContamination_Back.ToolTip"))
        Me.btnContamination_Back.UseVisualStyleBackColor = False
        'btnContamination_Next
        resources.ApplyResources(Me.btnContamination_Next, "btnContamination_Next")
        Me.btnContamination_Next.BackColor = System.Drawing.Color.Transparent
        Me.btnContamination_Next.FlatAppearance.BorderSize = 0
        Me.btnContamination_Next.ForeColor = System.Drawing.Color.Transparent
        Me.btnContamination_Next.Name = "btnContamination_Next"
        Me.ToolTip1.SetToolTip(Me.btnContamination_Next, resources.GetString("btnContamination_Next.ToolTip"))
        Me.btnContamination_Next.UseVisualStyleBackColor = False
        'btnHelp_Belastung
        resources.ApplyResources(Me.btnHelp_Belastung, "btnHelp_Belastung")
        Me.btnHelp_Belastung.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Belastung.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Belastung.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Belastung.FlatAppearance.BorderSize = 0
        Me.btnHelp_Belastung.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_Belastung.ImageList = Me.myImageList
        Me.btnHelp_Belastung.Name = "btnHelp_Belastung"
        Me.btnHelp_Belastung.UseVisualStyleBackColor = False
        'dgvContamination
        Me.dgvContamination.AutoGenerateColumns = False
        Me.dgvContamination.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.dgvContamination.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvContamination.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvContamination.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvContamination.ColumnHeadersVisible = False
        Me.dgvContamination.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvContaminationIDModel, Me.dgvContaminationID, Me.ContFrom, Me.ContTo, Me.ContConcValue, Me.IDConcType})
        Me.dgvContamination.DataSource = Me.TblContaminationLayersBindingSource
        Me.dgvContamination.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.dgvContamination, "dgvContamination")
        Me.dgvContamination.Name = "dgvContamination"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvContamination.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvContamination.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvContamination.ShowCellToolTips = False
        Me.ToolTip1.SetToolTip(Me.dgvContamination, resources.GetString("dgvContamination.ToolTip"))
        'TblConcTypeBindingSource
        Me.TblConcTypeBindingSource.DataMember = "tblConcType"
        Me.TblConcTypeBindingSource.DataSource = Me.TransSimDataSet
        Me.TblConcTypeBindingSource.Filter = "ID>=0"
        'TblContaminationLayersBindingSource
        Me.TblContaminationLayersBindingSource.DataMember = "tblContaminationLayers"
        Me.TblContaminationLayersBindingSource.DataSource = Me.TransSimDataSet
        'ContAreaTextBox
        Me.ContAreaTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblContaminationBindingSource, "ContArea", True))
        resources.ApplyResources(Me.ContAreaTextBox, "ContAreaTextBox")
        Me.ContAreaTextBox.Name = "ContAreaTextBox"
        'TblContaminationBindingSource
        Me.TblContaminationBindingSource.DataMember = "tblContamination"
        Me.TblContaminationBindingSource.DataSource = Me.TransSimDataSet
        'ContPrecipitationTextBox
        Me.ContPrecipitationTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblContaminationBindingSource, "ContPrecipitation", True))
        resources.ApplyResources(Me.ContPrecipitationTextBox, "ContPrecipitationTextBox")
        Me.ContPrecipitationTextBox.Name = "ContPrecipitationTextBox"
        'ContaminantNameComboBox
        Me.ContaminantNameComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.TblContaminationBindingSource, "IDPollutant", True))
        Me.ContaminantNameComboBox.DataSource = Me.TblPollutantBindingSource
        Me.ContaminantNameComboBox.DisplayMember = "ID"
        Me.ContaminantNameComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.ContaminantNameComboBox, "ContaminantNameComboBox")
        Me.ContaminantNameComboBox.Name = "ContaminantNameComboBox"
        Me.ContaminantNameComboBox.ValueMember = "ID"
        'TblPollutantBindingSource
        Me.TblPollutantBindingSource.DataMember = "tblPollutant"
        Me.TblPollutantBindingSource.DataSource = Me.TransSimDataSet
        'tabScenario
        Me.tabScenario.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabScenario.Controls.Add(Label23)
        Me.tabScenario.Controls.Add(Me.PrecipitationComboBox)
        Me.tabScenario.Controls.Add(Me.btnHelp_Versickerung)
        Me.tabScenario.Controls.Add(Me.btnHelp_PF)
        Me.tabScenario.Controls.Add(Me.btnScenario_Back)
        Me.tabScenario.Controls.Add(Me.btnScenario_Next)
        Me.tabScenario.Controls.Add(Label33)
        Me.tabScenario.Controls.Add(Me.btnHelp_Berechnungstyp)
        Me.tabScenario.Controls.Add(Me.btnHelp_Precipitation)
        Me.tabScenario.Controls.Add(Label10)
        Me.tabScenario.Controls.Add(Label11)
        Me.tabScenario.Controls.Add(Me.GroupBox2)
        Me.tabScenario.Controls.Add(Me.GroupBox1)
        Me.tabScenario.Controls.Add(Me.ScePreferentialFluxCheckBox)
        Me.tabScenario.Controls.Add(SceInfiltrationLabel)
        Me.tabScenario.Controls.Add(Me.SceInfiltrationTextBox)
        Me.tabScenario.Controls.Add(ScePrecipitatonLabel)
        Me.tabScenario.Controls.Add(Me.ScePrecipitationTextBox)
        Me.tabScenario.Controls.Add(Me.SceDiffusionUpwardsCheckBox)
        Me.tabScenario.Controls.Add(Me.SceTypeComboBox)
        Me.tabScenario.Controls.Add(IDSceTypeLabel)
        Me.tabScenario.Controls.Add(SceTimeLabel)
        Me.tabScenario.Controls.Add(Me.SceTimeTextBox)
        resources.ApplyResources(Me.tabScenario, "tabScenario")
        Me.tabScenario.Name = "tabScenario"
        Me.tabScenario.Tag = "7"
        'PrecipitationComboBox
        Me.PrecipitationComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.TblScenarioBindingSource, "Site", True))
        Me.PrecipitationComboBox.DataSource = Me.tblPrecipitationBindingSource
        Me.PrecipitationComboBox.DisplayMember = "Municipality"
        Me.PrecipitationComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.PrecipitationComboBox, "PrecipitationComboBox")
        Me.PrecipitationComboBox.Name = "PrecipitationComboBox"
        Me.PrecipitationComboBox.ValueMember = "ID"
        'TblScenarioBindingSource
        Me.TblScenarioBindingSource.DataMember = "tblScenario"
        Me.TblScenarioBindingSource.DataSource = Me.TransSimDataSet
        Me.TblScenarioBindingSource.Filter = "ID>=0"
        'tblPrecipitationBindingSource
        Me.tblPrecipitationBindingSource.DataMember = "tblPrecipitation"
        Me.tblPrecipitationBindingSource.DataSource = Me.TransSimDataSet
        Me.tblPrecipitationBindingSource.Filter = "ID>1"
        'btnHelp_Versickerung
        resources.ApplyResources(Me.btnHelp_Versickerung, "btnHelp_Versickerung")
        Me.btnHelp_Versickerung.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Versickerung.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Versickerung.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Versickerung.FlatAppearance.BorderSize = 0
        Me.btnHelp_Versickerung.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Versickerung.ImageList = Me.myImageList
        Me.btnHelp_Versickerung.Name = "btnHelp_Versickerung"
        Me.btnHelp_Versickerung.TabStop = False
        Me.btnHelp_Versickerung.UseVisualStyleBackColor = False
        'btnHelp_PF
        resources.ApplyResources(Me.btnHelp_PF, "btnHelp_PF")
        Me.btnHelp_PF.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_PF.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_PF.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_PF.FlatAppearance.BorderSize = 0
        Me.btnHelp_PF.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_PF.ImageList = Me.myImageList
        Me.btnHelp_PF.Name = "btnHelp_PF"
        Me.btnHelp_PF.TabStop = False
        Me.btnHelp_PF.UseVisualStyleBackColor = False
        'btnScenario_Back
        resources.ApplyResources(Me.btnScenario_Back, "btnScenario_Back")
        Me.btnScenario_Back.BackColor = System.Drawing.Color.Transparent
        Me.btnScenario_Back.FlatAppearance.BorderSize = 0
        Me.btnScenario_Back.ForeColor = System.Drawing.Color.Transparent
        Me.btnScenario_Back.Name = "btnScenario_Back"
        Me.ToolTip1.SetToolTip(Me.btnScenario_Back, resources.GetString("btnScenario_Back.ToolTip"))
        Me.btnScenario_Back.UseVisualStyleBackColor = False
        'btnScenario_Next
        resources.ApplyResources(Me.btnScenario_Next, "btnScenario_Next")
        Me.btnScenario_Next.BackColor = System.Drawing.Color.Transparent
        Me.btnScenario_Next.FlatAppearance.BorderSize = 0
        Me.btnScenario_Next.ForeColor = System.Drawing.Color.Transparent
        Me.btnScenario_Next.Name = "btnScenario_Next"
        Me.ToolTip1.SetToolTip(Me.btnScenario_Next, resources.GetString("btnScenario_Next.ToolTip"))
        Me.btnScenario_Next.UseVisualStyleBackColor = False
        'btnHelp_Berechnungstyp
        resources.ApplyResources(Me.btnHelp_Berechnungstyp, "btnHelp_Berechnungstyp")
        Me.btnHelp_Berechnungstyp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Berechnungstyp.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Berechnungstyp.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Berechnungstyp.FlatAppearance.BorderSize = 0
        Me.btnHelp_Berechnungstyp.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Berechnungstyp.ImageList = Me.myImageList
        Me.btnHelp_Berechnungstyp.Name = "btnHelp_Berechnungstyp"
        Me.btnHelp_Berechnungstyp.TabStop = False
        Me.btnHelp_Berechnungstyp.UseVisualStyleBackColor = False
        'btnHelp_Precipitation
        resources.ApplyResources(Me.btnHelp_Precipitation, "btnHelp_Precipitation")
        Me.btnHelp_Precipitation.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Precipitation.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Precipitation.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Precipitation.FlatAppearance.BorderSize = 0
        Me.btnHelp_Precipitation.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Precipitation.ImageList = Me.myImageList
        Me.btnHelp_Precipitation.Name = "btnHelp_Precipitation"
        Me.btnHelp_Precipitation.TabStop = False
        Me.btnHelp_Precipitation.UseVisualStyleBackColor = False
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.btnHelp_Beobachtungspunkt)
        Me.GroupBox2.Controls.Add(Label6)
        Me.GroupBox2.Controls.Add(Label7)
        Me.GroupBox2.Controls.Add(Label8)
        Me.GroupBox2.Controls.Add(SceZobsLabel)
        Me.GroupBox2.Controls.Add(Me.SceZobsTextBox)
        Me.GroupBox2.Controls.Add(SceYobsLabel)
        Me.GroupBox2.Controls.Add(Me.SceYobsTextBox)
        Me.GroupBox2.Controls.Add(SceXobsLabel)
        Me.GroupBox2.Controls.Add(Me.SceXobsTextBox)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        'btnHelp_Beobachtungspunkt
        resources.ApplyResources(Me.btnHelp_Beobachtungspunkt, "btnHelp_Beobachtungspunkt")
        Me.btnHelp_Beobachtungspunkt.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Beobachtungspunkt.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Beobachtungspunkt.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Beobachtungspunkt.FlatAppearance.BorderSize = 0
        Me.btnHelp_Beobachtungspunkt.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Beobachtungspunkt.ImageList = Me.myImageList
        Me.btnHelp_Beobachtungspunkt.Name = "btnHelp_Beobachtungspunkt"
        Me.btnHelp_Beobachtungspunkt.TabStop = False
        Me.btnHelp_Beobachtungspunkt.UseVisualStyleBackColor = False
        'SceZobsTextBox
        Me.SceZobsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "SceZobs", True))
        resources.ApplyResources(Me.SceZobsTextBox, "SceZobsTextBox")
        Me.SceZobsTextBox.Name = "SceZobsTextBox"
        'SceYobsTextBox
        Me.SceYobsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "SceYobs", True))
        resources.ApplyResources(Me.SceYobsTextBox, "SceYobsTextBox")
        Me.SceYobsTextBox.Name = "SceYobsTextBox"
        'SceXobsTextBox
        Me.SceXobsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "SceXobs", True))
        resources.ApplyResources(Me.SceXobsTextBox, "SceXobsTextBox")
        Me.SceXobsTextBox.Name = "SceXobsTextBox"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.btnHelp_KdPF)
        Me.GroupBox1.Controls.Add(Me.btnHelp_focPF)
        Me.GroupBox1.Controls.Add(Me.rtb_PFKd)
        Me.GroupBox1.Controls.Add(Me.rtb_PFfoc)
        Me.GroupBox1.Controls.Add(Label32)
        Me.GroupBox1.Controls.Add(Label31)
        Me.GroupBox1.Controls.Add(Label30)
        Me.GroupBox1.Controls.Add(Me.btnHelp_PFUntergrund)
        Me.GroupBox1.Controls.Add(Label9)
        Me.GroupBox1.Controls.Add(Me.ScePFFluxKdTextBox)
        Me.GroupBox1.Controls.Add(Me.ScePFFluxFocTextBox)
        Me.GroupBox1.Controls.Add(Me.ScePFLayerNameComboBox)
        Me.GroupBox1.Controls.Add(ScePFLayerNameLabel)
        Me.GroupBox1.Controls.Add(ScePFInfiltrationLabel)
        Me.GroupBox1.Controls.Add(Me.ScePFInfiltrationTextBox)
        Me.GroupBox1.Controls.Add(ScePFSoilLabel)
        Me.GroupBox1.Controls.Add(Me.ScePFSoilTextBox)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        'btnHelp_KdPF
        resources.ApplyResources(Me.btnHelp_KdPF, "btnHelp_KdPF")
        Me.btnHelp_KdPF.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_KdPF.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_KdPF.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KdPF.FlatAppearance.BorderSize = 0
        Me.btnHelp_KdPF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KdPF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KdPF.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_KdPF.ImageList = Me.myImageList
        Me.btnHelp_KdPF.Name = "btnHelp_KdPF"
        Me.btnHelp_KdPF.TabStop = False
        Me.btnHelp_KdPF.UseVisualStyleBackColor = False
        'btnHelp_focPF
        resources.ApplyResources(Me.btnHelp_focPF, "btnHelp_focPF")
        Me.btnHelp_focPF.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_focPF.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_focPF.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focPF.FlatAppearance.BorderSize = 0
        Me.btnHelp_focPF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focPF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_focPF.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnHelp_focPF.ImageList = Me.myImageList
        Me.btnHelp_focPF.Name = "btnHelp_focPF"
        Me.btnHelp_focPF.TabStop = False
        Me.btnHelp_focPF.UseVisualStyleBackColor = False
        'rtb_PFKd
        Me.rtb_PFKd.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_PFKd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_PFKd.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_PFKd.DetectUrls = False
        Me.myErrProvider.SetIconAlignment(Me.rtb_PFKd, CType(resources.GetObject("rtb_PFKd.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        resources.ApplyResources(Me.rtb_PFKd, "rtb_PFKd")
        Me.rtb_PFKd.Name = "rtb_PFKd"
        Me.rtb_PFKd.ReadOnly = True
        'rtb_PFfoc
        Me.rtb_PFfoc.BackColor = System.Drawing.Color.LightSkyBlue
        Me.rtb_PFfoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_PFfoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtb_PFfoc.DetectUrls = False
        Me.myErrProvider.SetIconAlignment(Me.rtb_PFfoc, CType(resources.GetObject("rtb_PFfoc.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        resources.ApplyResources(Me.rtb_PFfoc, "rtb_PFfoc")
        Me.rtb_PFfoc.Name = "rtb_PFfoc"
        Me.rtb_PFfoc.ReadOnly = True
        'btnHelp_PFUntergrund
        resources.ApplyResources(Me.btnHelp_PFUntergrund, "btnHelp_PFUntergrund")
        Me.btnHelp_PFUntergrund.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_PFUntergrund.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_PFUntergrund.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_PFUntergrund.FlatAppearance.BorderSize = 0
        Me.btnHelp_PFUntergrund.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_PFUntergrund.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_PFUntergrund.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_PFUntergrund.ImageList = Me.myImageList
        Me.btnHelp_PFUntergrund.Name = "btnHelp_PFUntergrund"
        Me.btnHelp_PFUntergrund.TabStop = False
        Me.btnHelp_PFUntergrund.UseVisualStyleBackColor = False
        'ScePFFluxKdTextBox
        Me.ScePFFluxKdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "ScePFFluxKd", True))
        resources.ApplyResources(Me.ScePFFluxKdTextBox, "ScePFFluxKdTextBox")
        Me.ScePFFluxKdTextBox.Name = "ScePFFluxKdTextBox"
        'ScePFFluxFocTextBox
        Me.ScePFFluxFocTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "ScePFFluxFoc", True))
        resources.ApplyResources(Me.ScePFFluxFocTextBox, "ScePFFluxFocTextBox")
        Me.ScePFFluxFocTextBox.Name = "ScePFFluxFocTextBox"
        'ScePFLayerNameComboBox
        Me.ScePFLayerNameComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.TblScenarioBindingSource, "ScePFLayerName", True))
        Me.ScePFLayerNameComboBox.DataSource = Me.tblSoilTypeBindingSourcePF
        Me.ScePFLayerNameComboBox.DisplayMember = "USCS"
        Me.ScePFLayerNameComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.ScePFLayerNameComboBox, "ScePFLayerNameComboBox")
        Me.ScePFLayerNameComboBox.Name = "ScePFLayerNameComboBox"
        Me.ScePFLayerNameComboBox.ValueMember = "ID"
        'tblSoilTypeBindingSourcePF
        Me.tblSoilTypeBindingSourcePF.DataMember = "tblSoilType"
        Me.tblSoilTypeBindingSourcePF.DataSource = Me.TransSimDataSet
        Me.tblSoilTypeBindingSourcePF.Filter = "ID>=0"
        'ScePFInfiltrationTextBox
        Me.ScePFInfiltrationTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "ScePFInfiltration", True))
        resources.ApplyResources(Me.ScePFInfiltrationTextBox, "ScePFInfiltrationTextBox")
        Me.ScePFInfiltrationTextBox.Name = "ScePFInfiltrationTextBox"
        'ScePFSoilTextBox
        Me.ScePFSoilTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "ScePFSoil", True))
        resources.ApplyResources(Me.ScePFSoilTextBox, "ScePFSoilTextBox")
        Me.ScePFSoilTextBox.Name = "ScePFSoilTextBox"
        'ScePreferentialFluxCheckBox
        Me.ScePreferentialFluxCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TblScenarioBindingSource, "ScePreferentialFlux", True))
        resources.ApplyResources(Me.ScePreferentialFluxCheckBox, "ScePreferentialFluxCheckBox")
        Me.ScePreferentialFluxCheckBox.Name = "ScePreferentialFluxCheckBox"
        Me.ScePreferentialFluxCheckBox.UseVisualStyleBackColor = True
        'SceInfiltrationTextBox
        Me.SceInfiltrationTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "SceInfiltration", True))
        resources.ApplyResources(Me.SceInfiltrationTextBox, "SceInfiltrationTextBox")
        Me.SceInfiltrationTextBox.Name = "SceInfiltrationTextBox"
        'ScePrecipitationTextBox
        Me.ScePrecipitationTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "ScePrecipitaton", True))
        resources.ApplyResources(Me.ScePrecipitationTextBox, "ScePrecipitationTextBox")
        Me.ScePrecipitationTextBox.Name = "ScePrecipitationTextBox"
        'SceDiffusionUpwardsCheckBox
        Me.SceDiffusionUpwardsCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TblScenarioBindingSource, "SceDiffusionUpwards", True))
        resources.ApplyResources(Me.SceDiffusionUpwardsCheckBox, "SceDiffusionUpwardsCheckBox")
        Me.SceDiffusionUpwardsCheckBox.Name = "SceDiffusionUpwardsCheckBox"
        Me.SceDiffusionUpwardsCheckBox.UseVisualStyleBackColor = True
        'SceTypeComboBox
        Me.SceTypeComboBox.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.TblScenarioBindingSource, "IDSceType", True))
        Me.SceTypeComboBox.DataSource = Me.TblScenarioTypeBindingSource
        Me.SceTypeComboBox.DisplayMember = "SceTypeName"
        Me.SceTypeComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.SceTypeComboBox, "SceTypeComboBox")
        Me.SceTypeComboBox.Name = "SceTypeComboBox"
        Me.SceTypeComboBox.ValueMember = "ID"
        'TblScenarioTypeBindingSource
        Me.TblScenarioTypeBindingSource.DataMember = "tblScenarioType"
        Me.TblScenarioTypeBindingSource.DataSource = Me.TransSimDataSet
        'SceTimeTextBox
        Me.SceTimeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScenarioBindingSource, "SceTime", True))
        resources.ApplyResources(Me.SceTimeTextBox, "SceTimeTextBox")
        Me.SceTimeTextBox.Name = "SceTimeTextBox"
        'tabCalculation
        Me.tabCalculation.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabCalculation.Controls.Add(Me.btnHelp_Precision)
        Me.tabCalculation.Controls.Add(Me.btnCalculation_Back)
        Me.tabCalculation.Controls.Add(Me.cmdSimulate)
        Me.tabCalculation.Controls.Add(Me.ScePrecisionCheckBox)
        resources.ApplyResources(Me.tabCalculation, "tabCalculation")
        Me.tabCalculation.Name = "tabCalculation"
        Me.tabCalculation.Tag = "9"
        'btnHelp_Precision
        resources.ApplyResources(Me.btnHelp_Precision, "btnHelp_Precision")
        Me.btnHelp_Precision.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Precision.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Precision.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Precision.FlatAppearance.BorderSize = 0
        Me.btnHelp_Precision.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Precision.ImageList = Me.myImageList
        Me.btnHelp_Precision.Name = "btnHelp_Precision"
        Me.btnHelp_Precision.UseVisualStyleBackColor = False
        'btnCalculation_Back
        resources.ApplyResources(Me.btnCalculation_Back, "btnCalculation_Back")
        Me.btnCalculation_Back.BackColor = System.Drawing.Color.Transparent
        Me.btnCalculation_Back.FlatAppearance.BorderSize = 0
        Me.btnCalculation_Back.ForeColor = System.Drawing.Color.Transparent
        Me.btnCalculation_Back.Name = "btnCalculation_Back"
        Me.ToolTip1.SetToolTip(Me.btnCalculation_Back, resources.GetString("btnCalculation_Back.ToolTip"))
        Me.btnCalculation_Back.UseVisualStyleBackColor = False
        'cmdSimulate
        Me.cmdSimulate.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.cmdSimulate, "cmdSimulate")
        Me.cmdSimulate.ImageList = Me.myImageList
        Me.cmdSimulate.Name = "cmdSimulate"
        Me.ToolTip1.SetToolTip(Me.cmdSimulate, resources.GetString("cmdSimulate.ToolTip"))
        Me.cmdSimulate.UseVisualStyleBackColor = True
        'ScePrecisionCheckBox
        resources.ApplyResources(Me.ScePrecisionCheckBox, "ScePrecisionCheckBox")
        Me.ScePrecisionCheckBox.Name = "ScePrecisionCheckBox"
        Me.ScePrecisionCheckBox.UseVisualStyleBackColor = True
        'myStatusStrip
        resources.ApplyResources(Me.myStatusStrip, "myStatusStrip")
        Me.myStatusStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.myStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.myProgressBar, Me.myStatusLabel})
        Me.myStatusStrip.Name = "myStatusStrip"
        'myProgressBar
        Me.myProgressBar.ForeColor = System.Drawing.Color.RoyalBlue
        Me.myProgressBar.Name = "myProgressBar"
        resources.ApplyResources(Me.myProgressBar, "myProgressBar")
        'myStatusLabel
        Me.myStatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.myStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.myStatusLabel.Name = "myStatusLabel"
        resources.ApplyResources(Me.myStatusLabel, "myStatusLabel")
        'myMenuStrip
        Me.myMenuStrip.BackColor = System.Drawing.Color.LightSkyBlue
        resources.ApplyResources(Me.myMenuStrip, "myMenuStrip")
        Me.myMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.EinstellungenToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.myMenuStrip.Name = "myMenuStrip"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuesModellToolStripMenuItem, Me.ModellladenToolStripMenuItem, Me.ModellExportierenToolStripMenuItem, Me.ToolStripSeparator3, Me.ModellLöschenToolStripMenuItem, Me.ToolStripSeparator1, Me.BeendenToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        'NeuesModellToolStripMenuItem
        Me.NeuesModellToolStripMenuItem.Name = "NeuesModellToolStripMenuItem"
        resources.ApplyResources(Me.NeuesModellToolStripMenuItem, "NeuesModellToolStripMenuItem")
        'ModellladenToolStripMenuItem
        Me.ModellladenToolStripMenuItem.Name = "ModellladenToolStripMenuItem"
        resources.ApplyResources(Me.ModellladenToolStripMenuItem, "ModellladenToolStripMenuItem")
        'ModellExportierenToolStripMenuItem
        Me.ModellExportierenToolStripMenuItem.Name = "ModellExportierenToolStripMenuItem"
        resources.ApplyResources(Me.ModellExportierenToolStripMenuItem, "ModellExportierenToolStripMenuItem")
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        'ModellLöschenToolStripMenuItem
        Me.ModellLöschenToolStripMenuItem.Name = "ModellLöschenToolStripMenuItem"
        resources.ApplyResources(Me.ModellLöschenToolStripMenuItem, "ModellLöschenToolStripMenuItem")
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        'BeendenToolStripMenuItem
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        resources.ApplyResources(Me.BeendenToolStripMenuItem, "BeendenToolStripMenuItem")
        'EinstellungenToolStripMenuItem
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatenbankToolStripMenuItem, Me.BeispielmodelleWiederherstellenToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        resources.ApplyResources(Me.EinstellungenToolStripMenuItem, "EinstellungenToolStripMenuItem")
        'DatenbankToolStripMenuItem
        Me.DatenbankToolStripMenuItem.Name = "DatenbankToolStripMenuItem"
        resources.ApplyResources(Me.DatenbankToolStripMenuItem, "DatenbankToolStripMenuItem")
        'BeispielmodelleWiederherstellenToolStripMenuItem
        Me.BeispielmodelleWiederherstellenToolStripMenuItem.Name = "BeispielmodelleWiederherstellenToolStripMenuItem"
        resources.ApplyResources(Me.BeispielmodelleWiederherstellenToolStripMenuItem, "BeispielmodelleWiederherstellenToolStripMenuItem")
        'HilfeToolStripMenuItem
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HandbuchMenuItem, Me.BeispieleMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.ToolStripSeparator5, Me.ToolStripMenuItem8, Me.ToolStripMenuItem7, Me.ToolStripSeparator6, Me.ToolStripMenuItem9, Me.ÜberTransSimToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        resources.ApplyResources(Me.HilfeToolStripMenuItem, "HilfeToolStripMenuItem")
        'HandbuchMenuItem
        Me.HandbuchMenuItem.Name = "HandbuchMenuItem"
        resources.ApplyResources(Me.HandbuchMenuItem, "HandbuchMenuItem")
        'BeispieleMenuItem
        Me.BeispieleMenuItem.Name = "BeispieleMenuItem"
        resources.ApplyResources(Me.BeispieleMenuItem, "BeispieleMenuItem")
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        resources.ApplyResources(Me.ToolStripMenuItem8, "ToolStripMenuItem8")
        'ToolStripMenuItem7
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SchadstoffeToolStripMenuItem, Me.BodentypenToolStripMenuItem})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        resources.ApplyResources(Me.ToolStripMenuItem7, "ToolStripMenuItem7")
        'SchadstoffeToolStripMenuItem
        Me.SchadstoffeToolStripMenuItem.Name = "SchadstoffeToolStripMenuItem"
        resources.ApplyResources(Me.SchadstoffeToolStripMenuItem, "SchadstoffeToolStripMenuItem")
        'BodentypenToolStripMenuItem
        Me.BodentypenToolStripMenuItem.Name = "BodentypenToolStripMenuItem"
        resources.ApplyResources(Me.BodentypenToolStripMenuItem, "BodentypenToolStripMenuItem")
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        'ToolStripMenuItem9
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        resources.ApplyResources(Me.ToolStripMenuItem9, "ToolStripMenuItem9")
        'ÜberTransSimToolStripMenuItem
        Me.ÜberTransSimToolStripMenuItem.Name = "ÜberTransSimToolStripMenuItem"
        resources.ApplyResources(Me.ÜberTransSimToolStripMenuItem, "ÜberTransSimToolStripMenuItem")
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'ToolTip1
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 150
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 10
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Information"
        'myErrProvider
        Me.myErrProvider.ContainerControl = Me
        'myImageList_fr
        Me.myImageList_fr.ImageStream = CType(resources.GetObject("myImageList_fr.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.myImageList_fr.TransparentColor = System.Drawing.Color.Transparent
        Me.myImageList_fr.Images.SetKeyName(0, "btnModell_grey_fr.png")
        Me.myImageList_fr.Images.SetKeyName(1, "btnModell_blue_fr.png")
        Me.myImageList_fr.Images.SetKeyName(2, "btnUntergrund_grey_fr.png")
        Me.myImageList_fr.Images.SetKeyName(3, "btnUntergrund_blue_fr.png")
        Me.myImageList_fr.Images.SetKeyName(4, "btnSchadstoff_grey_fr_2.png")
        Me.myImageList_fr.Images.SetKeyName(5, "btnSchadstoff_blue_fr_2.png")
        Me.myImageList_fr.Images.SetKeyName(6, "btnSzenario_grey_fr.png")
        Me.myImageList_fr.Images.SetKeyName(7, "btnSzenario_blue_fr.png")
        Me.myImageList_fr.Images.SetKeyName(8, "btnBerechnung_grey_fr.png")
        Me.myImageList_fr.Images.SetKeyName(9, "btnBerechnung_blue_fr.png")
        Me.myImageList_fr.Images.SetKeyName(10, "btnSimulate_grey.png")
        Me.myImageList_fr.Images.SetKeyName(11, "btnSimulation_blue.png")
        Me.myImageList_fr.Images.SetKeyName(12, "btnStop_grey.png")
        Me.myImageList_fr.Images.SetKeyName(13, "btnStop_blue.png")
        Me.myImageList_fr.Images.SetKeyName(14, "")
        Me.myImageList_fr.Images.SetKeyName(15, "")
        'TableAdapterManager
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tblConcTypeTableAdapter = Me.TblConcTypeTableAdapter
        Me.TableAdapterManager.tblContaminationLayersTableAdapter = Me.TblContaminationLayersTableAdapter
        Me.TableAdapterManager.tblContaminationTableAdapter = Me.TblContaminationTableAdapter
        Me.TableAdapterManager.tblGroundwaterTableAdapter = Me.TblGroundwaterTableAdapter
        Me.TableAdapterManager.tblLayerTableAdapter = Me.TblLayerTableAdapter
        Me.TableAdapterManager.tblModelTableAdapter = Me.TblModelTableAdapter
        Me.TableAdapterManager.tblPollutantNameTableAdapter = Nothing
        Me.TableAdapterManager.tblPollutantTableAdapter = Me.TblPollutantTableAdapter
        Me.TableAdapterManager.tblPrecipitationTableAdapter = Me.TblPrecipitationTableAdapter
        Me.TableAdapterManager.tblScenarioTableAdapter = Me.TblScenarioTableAdapter
        Me.TableAdapterManager.tblScenarioTypeTableAdapter = Me.TblScenarioTypeTableAdapter
        Me.TableAdapterManager.tblSoilTypeTableAdapter = Me.TblSoilTypeTableAdapter
        Me.TableAdapterManager.UpdateOrder = TransSim.TransSimDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        'TblConcTypeTableAdapter
        Me.TblConcTypeTableAdapter.ClearBeforeFill = True
        'TblContaminationLayersTableAdapter
        Me.TblContaminationLayersTableAdapter.ClearBeforeFill = True
        'TblContaminationTableAdapter
        Me.TblContaminationTableAdapter.ClearBeforeFill = True
        'TblGroundwaterTableAdapter
        Me.TblGroundwaterTableAdapter.ClearBeforeFill = True
        'TblLayerTableAdapter
        Me.TblLayerTableAdapter.ClearBeforeFill = True
        'TblModelTableAdapter
        Me.TblModelTableAdapter.ClearBeforeFill = True
        'TblPollutantTableAdapter
        Me.TblPollutantTableAdapter.ClearBeforeFill = True
        'TblPrecipitationTableAdapter
        Me.TblPrecipitationTableAdapter.ClearBeforeFill = True
        'TblScenarioTableAdapter
        Me.TblScenarioTableAdapter.ClearBeforeFill = True
        'TblScenarioTypeTableAdapter
        Me.TblScenarioTypeTableAdapter.ClearBeforeFill = True
        'TblSoilTypeTableAdapter
        Me.TblSoilTypeTableAdapter.ClearBeforeFill = True
        'IDModel
        Me.IDModel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDModel.DataPropertyName = "IDModel"
        resources.ApplyResources(Me.IDModel, "IDModel")
        Me.IDModel.Name = "IDModel"
        Me.IDModel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IDModel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'IDSoilType
        Me.IDSoilType.DataPropertyName = "IDSoilType"
        Me.IDSoilType.DataSource = Me.TblSoilTypeBindingSource
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IDSoilType.DefaultCellStyle = DataGridViewCellStyle5
        Me.IDSoilType.DisplayMember = "USCS"
        resources.ApplyResources(Me.IDSoilType, "IDSoilType")
        Me.IDSoilType.Name = "IDSoilType"
        Me.IDSoilType.ValueMember = "ID"
        'TiefeVon
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TiefeVon.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.TiefeVon, "TiefeVon")
        Me.TiefeVon.Name = "TiefeVon"
        Me.TiefeVon.ReadOnly = True
        Me.TiefeVon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TiefeVon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'TiefeBis
        Me.TiefeBis.DataPropertyName = "LayerDepth"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TiefeBis.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.TiefeBis, "TiefeBis")
        Me.TiefeBis.Name = "TiefeBis"
        Me.TiefeBis.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TiefeBis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'Foc
        Me.Foc.DataPropertyName = "LayerFoc"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Foc.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Foc, "Foc")
        Me.Foc.Name = "Foc"
        Me.Foc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Foc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'Kd
        Me.Kd.DataPropertyName = "LayerKd"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Kd.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Kd, "Kd")
        Me.Kd.Name = "Kd"
        Me.Kd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Kd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'KAbbau
        Me.KAbbau.DataPropertyName = "LayerK"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.KAbbau.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.KAbbau, "KAbbau")
        Me.KAbbau.Name = "KAbbau"
        Me.KAbbau.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KAbbau.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'ID
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'dgvContaminationIDModel
        Me.dgvContaminationIDModel.DataPropertyName = "IDModel"
        resources.ApplyResources(Me.dgvContaminationIDModel, "dgvContaminationIDModel")
        Me.dgvContaminationIDModel.Name = "dgvContaminationIDModel"
        Me.dgvContaminationIDModel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvContaminationIDModel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'dgvContaminationID
        Me.dgvContaminationID.DataPropertyName = "ID"
        resources.ApplyResources(Me.dgvContaminationID, "dgvContaminationID")
        Me.dgvContaminationID.Name = "dgvContaminationID"
        'ContFrom
        Me.ContFrom.DataPropertyName = "ContFrom"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ContFrom.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.ContFrom, "ContFrom")
        Me.ContFrom.Name = "ContFrom"
        Me.ContFrom.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ContFrom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'ContTo
        Me.ContTo.DataPropertyName = "ContTo"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ContTo.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.ContTo, "ContTo")
        Me.ContTo.Name = "ContTo"
        Me.ContTo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        'ContConcValue
        Me.ContConcValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ContConcValue.DataPropertyName = "ContConcValue"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ContConcValue.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.ContConcValue, "ContConcValue")
        Me.ContConcValue.Name = "ContConcValue"
        Me.ContConcValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        'IDConcType
        Me.IDConcType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDConcType.DataPropertyName = "IDConcType"
        Me.IDConcType.DataSource = Me.TblConcTypeBindingSource
        Me.IDConcType.DisplayMember = "ConcType"
        resources.ApplyResources(Me.IDConcType, "IDConcType")
        Me.IDConcType.Name = "IDConcType"
        Me.IDConcType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IDConcType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IDConcType.ValueMember = "ID"
        'frmMain
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.myStatusStrip)
        Me.Controls.Add(Me.myMenuStrip)
        Me.MainMenuStrip = Me.myMenuStrip
        Me.Name = "frmMain"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.myTabControl.ResumeLayout(False)
        Me.tabModel.ResumeLayout(False)
        Me.tabModel.PerformLayout()
        CType(Me.TblModelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransSimDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSoil.ResumeLayout(False)
        Me.gbAquifer.ResumeLayout(False)
        Me.gbAquifer.PerformLayout()
        CType(Me.TblGroundwaterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblSoilTypeBindingSourceGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUntergrund.ResumeLayout(False)
        Me.gbUntergrund.PerformLayout()
        CType(Me.TblSoilTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblLayerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSoil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabContamination.ResumeLayout(False)
        Me.tabContamination.PerformLayout()
        CType(Me.dgvContamination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblConcTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblContaminationLayersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblContaminationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblPollutantBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabScenario.ResumeLayout(False)
        Me.tabScenario.PerformLayout()
        CType(Me.TblScenarioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblPrecipitationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tblSoilTypeBindingSourcePF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblScenarioTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCalculation.ResumeLayout(False)
        Me.myStatusStrip.ResumeLayout(False)
        Me.myStatusStrip.PerformLayout()
        Me.myMenuStrip.ResumeLayout(False)
        Me.myMenuStrip.PerformLayout()
        CType(Me.myErrProvider, System.ComponentModel.ISupportInitialize).EndInit()
        ' Mono's BindingSource takes a sort order only once EndInit has bound it to its table.
        Me.TblModelBindingSource.Sort = "ID"
        Me.TblLayerBindingSource.Sort = "LayerDepth"
        Me.TblPollutantBindingSource.Sort = "ID"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
