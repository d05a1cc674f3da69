<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabase
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabase))
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle126 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle122 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle127 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.DBTabControl = New System.Windows.Forms.TabControl()
        Me.tabPollutant = New System.Windows.Forms.TabPage()
        Me.btnHelp_Kd = New System.Windows.Forms.Button()
        Me.btnHelp_Koc = New System.Windows.Forms.Button()
        Me.btnHelp_KH = New System.Windows.Forms.Button()
        Me.dgvPollutant = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDataGridViewComboBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CASDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MasseMoleculaireDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolubilityDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HalfLifeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TblPollutantBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TransSimDataSet = New TransSim.TransSimDataSet()
        Me.myBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem1 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem1 = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tabSoilType = New System.Windows.Forms.TabPage()
        Me.dgvSoiltype = New System.Windows.Forms.DataGridView()
        Me.USCSDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERMEABILIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.POROSITYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DENSITYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SFDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VANGENUCHDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TblSoilTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabPrecipitation = New System.Windows.Forms.TabPage()
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.tblPrecipitationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgvSites = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPostcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMunicipality = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrecipitation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TblSoilTypeTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblSoilTypeTableAdapter()
        Me.TblPollutantTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblPollutantTableAdapter()
        Me.TblPollutantNameBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblPollutantNameTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblPollutantNameTableAdapter()
        Me.TblContaminationTableAdapter1 = New TransSim.TransSimDataSetTableAdapters.tblContaminationTableAdapter()
        Me.TblPrecipitationTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblPrecipitationTableAdapter()
        Me.myErrProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Panel1.SuspendLayout()
        Me.DBTabControl.SuspendLayout()
        Me.tabPollutant.SuspendLayout()
        CType(Me.dgvPollutant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblPollutantBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransSimDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.myBindingNavigator.SuspendLayout()
        Me.tabSoilType.SuspendLayout()
        CType(Me.dgvSoiltype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSoilTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPrecipitation.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.tblPrecipitationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblPollutantNameBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myErrProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdOK)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'DBTabControl
        '
        Me.DBTabControl.Controls.Add(Me.tabPollutant)
        Me.DBTabControl.Controls.Add(Me.tabSoilType)
        Me.DBTabControl.Controls.Add(Me.tabPrecipitation)
        resources.ApplyResources(Me.DBTabControl, "DBTabControl")
        Me.DBTabControl.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.DBTabControl.Name = "DBTabControl"
        Me.DBTabControl.SelectedIndex = 0
        Me.DBTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'tabPollutant
        '
        Me.tabPollutant.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabPollutant.Controls.Add(Me.btnHelp_Kd)
        Me.tabPollutant.Controls.Add(Me.btnHelp_Koc)
        Me.tabPollutant.Controls.Add(Me.btnHelp_KH)
        Me.tabPollutant.Controls.Add(Me.dgvPollutant)
        Me.tabPollutant.Controls.Add(Me.myBindingNavigator)
        Me.tabPollutant.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.tabPollutant, "tabPollutant")
        Me.tabPollutant.Name = "tabPollutant"
        Me.tabPollutant.UseVisualStyleBackColor = True
        '
        'btnHelp_Kd
        '
        resources.ApplyResources(Me.btnHelp_Kd, "btnHelp_Kd")
        Me.btnHelp_Kd.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Kd.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Kd.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Kd.FlatAppearance.BorderSize = 0
        Me.btnHelp_Kd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Kd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Kd.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Kd.Name = "btnHelp_Kd"
        Me.btnHelp_Kd.UseVisualStyleBackColor = False
        '
        'btnHelp_Koc
        '
        resources.ApplyResources(Me.btnHelp_Koc, "btnHelp_Koc")
        Me.btnHelp_Koc.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_Koc.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_Koc.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Koc.FlatAppearance.BorderSize = 0
        Me.btnHelp_Koc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Koc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_Koc.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_Koc.Name = "btnHelp_Koc"
        Me.btnHelp_Koc.UseVisualStyleBackColor = False
        '
        'btnHelp_KH
        '
        resources.ApplyResources(Me.btnHelp_KH, "btnHelp_KH")
        Me.btnHelp_KH.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp_KH.Cursor = System.Windows.Forms.Cursors.Help
        Me.btnHelp_KH.FlatAppearance.BorderColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KH.FlatAppearance.BorderSize = 0
        Me.btnHelp_KH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnHelp_KH.ForeColor = System.Drawing.Color.Gold
        Me.btnHelp_KH.Name = "btnHelp_KH"
        Me.btnHelp_KH.UseVisualStyleBackColor = False
        '
        'dgvPollutant
        '
        Me.dgvPollutant.AutoGenerateColumns = False
        Me.dgvPollutant.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvPollutant.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.dgvPollutant.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle107.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle107.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle107.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle107.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle107.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle107.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPollutant.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle107
        resources.ApplyResources(Me.dgvPollutant, "dgvPollutant")
        Me.dgvPollutant.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPollutant.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.NameDataGridViewComboBoxColumn, Me.CASDataGridViewTextBoxColumn, Me.MasseMoleculaireDataGridViewTextBoxColumn, Me.SolubilityDataGridViewTextBoxColumn, Me.KhDataGridViewTextBoxColumn, Me.KocDataGridViewTextBoxColumn, Me.KdDataGridViewTextBoxColumn, Me.HalfLifeDataGridViewTextBoxColumn})
        Me.dgvPollutant.DataSource = Me.TblPollutantBindingSource
        Me.dgvPollutant.MultiSelect = False
        Me.dgvPollutant.Name = "dgvPollutant"
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle108.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle108.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle108.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle108.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPollutant.RowHeadersDefaultCellStyle = DataGridViewCellStyle108
        Me.dgvPollutant.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        '
        'NameDataGridViewComboBoxColumn
        '
        Me.NameDataGridViewComboBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.NameDataGridViewComboBoxColumn.DataPropertyName = "Deutsch"
        resources.ApplyResources(Me.NameDataGridViewComboBoxColumn, "NameDataGridViewComboBoxColumn")
        Me.NameDataGridViewComboBoxColumn.Name = "NameDataGridViewComboBoxColumn"
        Me.NameDataGridViewComboBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CASDataGridViewTextBoxColumn
        '
        Me.CASDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CASDataGridViewTextBoxColumn.DataPropertyName = "CAS"
        resources.ApplyResources(Me.CASDataGridViewTextBoxColumn, "CASDataGridViewTextBoxColumn")
        Me.CASDataGridViewTextBoxColumn.Name = "CASDataGridViewTextBoxColumn"
        '
        'MasseMoleculaireDataGridViewTextBoxColumn
        '
        Me.MasseMoleculaireDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MasseMoleculaireDataGridViewTextBoxColumn.DataPropertyName = "MasseMoleculaire"
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MasseMoleculaireDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle109
        resources.ApplyResources(Me.MasseMoleculaireDataGridViewTextBoxColumn, "MasseMoleculaireDataGridViewTextBoxColumn")
        Me.MasseMoleculaireDataGridViewTextBoxColumn.Name = "MasseMoleculaireDataGridViewTextBoxColumn"
        '
        'SolubilityDataGridViewTextBoxColumn
        '
        Me.SolubilityDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SolubilityDataGridViewTextBoxColumn.DataPropertyName = "Solubility"
        DataGridViewCellStyle125.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle125.Format = "E2"
        DataGridViewCellStyle125.NullValue = Nothing
        Me.SolubilityDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle125
        resources.ApplyResources(Me.SolubilityDataGridViewTextBoxColumn, "SolubilityDataGridViewTextBoxColumn")
        Me.SolubilityDataGridViewTextBoxColumn.Name = "SolubilityDataGridViewTextBoxColumn"
        '
        'KhDataGridViewTextBoxColumn
        '
        Me.KhDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KhDataGridViewTextBoxColumn.DataPropertyName = "Kh"
        DataGridViewCellStyle126.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle126.Format = "E3"
        Me.KhDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle126
        resources.ApplyResources(Me.KhDataGridViewTextBoxColumn, "KhDataGridViewTextBoxColumn")
        Me.KhDataGridViewTextBoxColumn.Name = "KhDataGridViewTextBoxColumn"
        '
        'KocDataGridViewTextBoxColumn
        '
        Me.KocDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KocDataGridViewTextBoxColumn.DataPropertyName = "Koc"
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle110.Format = "E3"
        Me.KocDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle110
        resources.ApplyResources(Me.KocDataGridViewTextBoxColumn, "KocDataGridViewTextBoxColumn")
        Me.KocDataGridViewTextBoxColumn.Name = "KocDataGridViewTextBoxColumn"
        '
        'KdDataGridViewTextBoxColumn
        '
        Me.KdDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KdDataGridViewTextBoxColumn.DataPropertyName = "Kd"
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle111.Format = "E3"
        Me.KdDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle111
        resources.ApplyResources(Me.KdDataGridViewTextBoxColumn, "KdDataGridViewTextBoxColumn")
        Me.KdDataGridViewTextBoxColumn.Name = "KdDataGridViewTextBoxColumn"
        '
        'HalfLifeDataGridViewTextBoxColumn
        '
        Me.HalfLifeDataGridViewTextBoxColumn.DataPropertyName = "HalfLife"
        DataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle112.Format = "E3"
        Me.HalfLifeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle112
        resources.ApplyResources(Me.HalfLifeDataGridViewTextBoxColumn, "HalfLifeDataGridViewTextBoxColumn")
        Me.HalfLifeDataGridViewTextBoxColumn.Name = "HalfLifeDataGridViewTextBoxColumn"
        '
        'TblPollutantBindingSource
        '
        Me.TblPollutantBindingSource.DataMember = "tblPollutant"
        Me.TblPollutantBindingSource.DataSource = Me.TransSimDataSet
        Me.TblPollutantBindingSource.Filter = "ID>=0"
        '
        'TransSimDataSet
        '
        Me.TransSimDataSet.DataSetName = "TransSimDataSet"
        Me.TransSimDataSet.Locale = New System.Globalization.CultureInfo("")
        Me.TransSimDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'myBindingNavigator
        '
        Me.myBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem1
        Me.myBindingNavigator.BackColor = System.Drawing.Color.LightSkyBlue
        Me.myBindingNavigator.BindingSource = Me.TblPollutantBindingSource
        Me.myBindingNavigator.CountItem = Me.BindingNavigatorCountItem1
        Me.myBindingNavigator.DeleteItem = Nothing
        Me.myBindingNavigator.GripMargin = New System.Windows.Forms.Padding(0)
        Me.myBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorSeparator3, Me.BindingNavigatorPositionItem1, Me.BindingNavigatorCountItem1, Me.BindingNavigatorSeparator4, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorSeparator5, Me.BindingNavigatorAddNewItem1})
        resources.ApplyResources(Me.myBindingNavigator, "myBindingNavigator")
        Me.myBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.myBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.myBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.myBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.myBindingNavigator.Name = "myBindingNavigator"
        Me.myBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem1
        '
        'BindingNavigatorAddNewItem1
        '
        Me.BindingNavigatorAddNewItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem1, "BindingNavigatorAddNewItem1")
        Me.BindingNavigatorAddNewItem1.Name = "BindingNavigatorAddNewItem1"
        '
        'BindingNavigatorCountItem1
        '
        Me.BindingNavigatorCountItem1.Name = "BindingNavigatorCountItem1"
        resources.ApplyResources(Me.BindingNavigatorCountItem1, "BindingNavigatorCountItem1")
        '
        'BindingNavigatorMoveFirstItem1
        '
        Me.BindingNavigatorMoveFirstItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem1, "BindingNavigatorMoveFirstItem1")
        Me.BindingNavigatorMoveFirstItem1.Name = "BindingNavigatorMoveFirstItem1"
        '
        'BindingNavigatorMovePreviousItem1
        '
        Me.BindingNavigatorMovePreviousItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem1, "BindingNavigatorMovePreviousItem1")
        Me.BindingNavigatorMovePreviousItem1.Name = "BindingNavigatorMovePreviousItem1"
        '
        'BindingNavigatorSeparator3
        '
        Me.BindingNavigatorSeparator3.Name = "BindingNavigatorSeparator3"
        resources.ApplyResources(Me.BindingNavigatorSeparator3, "BindingNavigatorSeparator3")
        '
        'BindingNavigatorPositionItem1
        '
        resources.ApplyResources(Me.BindingNavigatorPositionItem1, "BindingNavigatorPositionItem1")
        Me.BindingNavigatorPositionItem1.Name = "BindingNavigatorPositionItem1"
        '
        'BindingNavigatorSeparator4
        '
        Me.BindingNavigatorSeparator4.Name = "BindingNavigatorSeparator4"
        resources.ApplyResources(Me.BindingNavigatorSeparator4, "BindingNavigatorSeparator4")
        '
        'BindingNavigatorMoveNextItem1
        '
        Me.BindingNavigatorMoveNextItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem1, "BindingNavigatorMoveNextItem1")
        Me.BindingNavigatorMoveNextItem1.Name = "BindingNavigatorMoveNextItem1"
        '
        'BindingNavigatorMoveLastItem1
        '
        Me.BindingNavigatorMoveLastItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem1, "BindingNavigatorMoveLastItem1")
        Me.BindingNavigatorMoveLastItem1.Name = "BindingNavigatorMoveLastItem1"
        '
        'BindingNavigatorSeparator5
        '
        Me.BindingNavigatorSeparator5.Name = "BindingNavigatorSeparator5"
        resources.ApplyResources(Me.BindingNavigatorSeparator5, "BindingNavigatorSeparator5")
        '
        'tabSoilType
        '
        Me.tabSoilType.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabSoilType.Controls.Add(Me.dgvSoiltype)
        Me.tabSoilType.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.tabSoilType, "tabSoilType")
        Me.tabSoilType.Name = "tabSoilType"
        Me.tabSoilType.UseVisualStyleBackColor = True
        '
        'dgvSoiltype
        '
        Me.dgvSoiltype.AutoGenerateColumns = False
        Me.dgvSoiltype.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvSoiltype.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.dgvSoiltype.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle113.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle113.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle113.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle113.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle113.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle113.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSoiltype.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle113
        resources.ApplyResources(Me.dgvSoiltype, "dgvSoiltype")
        Me.dgvSoiltype.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSoiltype.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.USCSDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.PERMEABILIDataGridViewTextBoxColumn, Me.POROSITYDataGridViewTextBoxColumn, Me.DENSITYDataGridViewTextBoxColumn, Me.SODataGridViewTextBoxColumn, Me.SFDataGridViewTextBoxColumn, Me.FKDataGridViewTextBoxColumn, Me.HDataGridViewTextBoxColumn, Me.VANGENUCHDataGridViewTextBoxColumn})
        Me.dgvSoiltype.DataSource = Me.TblSoilTypeBindingSource
        Me.dgvSoiltype.Name = "dgvSoiltype"
        DataGridViewCellStyle114.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle114.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle114.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle114.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle114.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle114.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle114.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSoiltype.RowHeadersDefaultCellStyle = DataGridViewCellStyle114
        '
        'USCSDataGridViewTextBoxColumn
        '
        Me.USCSDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.USCSDataGridViewTextBoxColumn.DataPropertyName = "USCS"
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.USCSDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle115
        resources.ApplyResources(Me.USCSDataGridViewTextBoxColumn, "USCSDataGridViewTextBoxColumn")
        Me.USCSDataGridViewTextBoxColumn.Name = "USCSDataGridViewTextBoxColumn"
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        resources.ApplyResources(Me.DescriptionDataGridViewTextBoxColumn, "DescriptionDataGridViewTextBoxColumn")
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        '
        'PERMEABILIDataGridViewTextBoxColumn
        '
        Me.PERMEABILIDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.PERMEABILIDataGridViewTextBoxColumn.DataPropertyName = "PERMEABILI"
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PERMEABILIDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle116
        resources.ApplyResources(Me.PERMEABILIDataGridViewTextBoxColumn, "PERMEABILIDataGridViewTextBoxColumn")
        Me.PERMEABILIDataGridViewTextBoxColumn.Name = "PERMEABILIDataGridViewTextBoxColumn"
        '
        'POROSITYDataGridViewTextBoxColumn
        '
        Me.POROSITYDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.POROSITYDataGridViewTextBoxColumn.DataPropertyName = "POROSITY"
        DataGridViewCellStyle117.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.POROSITYDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle117
        resources.ApplyResources(Me.POROSITYDataGridViewTextBoxColumn, "POROSITYDataGridViewTextBoxColumn")
        Me.POROSITYDataGridViewTextBoxColumn.Name = "POROSITYDataGridViewTextBoxColumn"
        '
        'DENSITYDataGridViewTextBoxColumn
        '
        Me.DENSITYDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DENSITYDataGridViewTextBoxColumn.DataPropertyName = "DENSITY"
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DENSITYDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle118
        resources.ApplyResources(Me.DENSITYDataGridViewTextBoxColumn, "DENSITYDataGridViewTextBoxColumn")
        Me.DENSITYDataGridViewTextBoxColumn.Name = "DENSITYDataGridViewTextBoxColumn"
        '
        'SODataGridViewTextBoxColumn
        '
        Me.SODataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.SODataGridViewTextBoxColumn.DataPropertyName = "SO"
        DataGridViewCellStyle119.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SODataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle119
        resources.ApplyResources(Me.SODataGridViewTextBoxColumn, "SODataGridViewTextBoxColumn")
        Me.SODataGridViewTextBoxColumn.Name = "SODataGridViewTextBoxColumn"
        '
        'SFDataGridViewTextBoxColumn
        '
        Me.SFDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.SFDataGridViewTextBoxColumn.DataPropertyName = "SF"
        DataGridViewCellStyle120.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SFDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle120
        resources.ApplyResources(Me.SFDataGridViewTextBoxColumn, "SFDataGridViewTextBoxColumn")
        Me.SFDataGridViewTextBoxColumn.Name = "SFDataGridViewTextBoxColumn"
        '
        'FKDataGridViewTextBoxColumn
        '
        Me.FKDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.FKDataGridViewTextBoxColumn.DataPropertyName = "FK"
        DataGridViewCellStyle121.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FKDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle121
        resources.ApplyResources(Me.FKDataGridViewTextBoxColumn, "FKDataGridViewTextBoxColumn")
        Me.FKDataGridViewTextBoxColumn.Name = "FKDataGridViewTextBoxColumn"
        '
        'HDataGridViewTextBoxColumn
        '
        Me.HDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.HDataGridViewTextBoxColumn.DataPropertyName = "H"
        DataGridViewCellStyle122.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle122
        resources.ApplyResources(Me.HDataGridViewTextBoxColumn, "HDataGridViewTextBoxColumn")
        Me.HDataGridViewTextBoxColumn.Name = "HDataGridViewTextBoxColumn"
        '
        'VANGENUCHDataGridViewTextBoxColumn
        '
        Me.VANGENUCHDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.VANGENUCHDataGridViewTextBoxColumn.DataPropertyName = "VAN_GENUCH"
        DataGridViewCellStyle123.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VANGENUCHDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle123
        resources.ApplyResources(Me.VANGENUCHDataGridViewTextBoxColumn, "VANGENUCHDataGridViewTextBoxColumn")
        Me.VANGENUCHDataGridViewTextBoxColumn.Name = "VANGENUCHDataGridViewTextBoxColumn"
        '
        'TblSoilTypeBindingSource
        '
        Me.TblSoilTypeBindingSource.DataMember = "tblSoilType"
        Me.TblSoilTypeBindingSource.DataSource = Me.TransSimDataSet
        Me.TblSoilTypeBindingSource.Filter = "ID>=0"
        '
        'tabPrecipitation
        '
        Me.tabPrecipitation.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tabPrecipitation.Controls.Add(Me.BindingNavigator1)
        Me.tabPrecipitation.Controls.Add(Me.dgvSites)
        Me.tabPrecipitation.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.tabPrecipitation, "tabPrecipitation")
        Me.tabPrecipitation.Name = "tabPrecipitation"
        Me.tabPrecipitation.UseVisualStyleBackColor = True
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BindingNavigator1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.BindingNavigator1.BindingSource = Me.tblPrecipitationBindingSource
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        resources.ApplyResources(Me.BindingNavigator1, "BindingNavigator1")
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorAddNewItem, "BindingNavigatorAddNewItem")
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        '
        'tblPrecipitationBindingSource
        '
        Me.tblPrecipitationBindingSource.DataMember = "tblPrecipitation"
        Me.tblPrecipitationBindingSource.DataSource = Me.TransSimDataSet
        Me.tblPrecipitationBindingSource.Filter = "ID<>13"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        resources.ApplyResources(Me.BindingNavigatorCountItem, "BindingNavigatorCountItem")
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem, "BindingNavigatorMovePreviousItem")
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        resources.ApplyResources(Me.BindingNavigatorSeparator, "BindingNavigatorSeparator")
        '
        'BindingNavigatorPositionItem
        '
        resources.ApplyResources(Me.BindingNavigatorPositionItem, "BindingNavigatorPositionItem")
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        resources.ApplyResources(Me.BindingNavigatorSeparator1, "BindingNavigatorSeparator1")
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem, "BindingNavigatorMoveLastItem")
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        resources.ApplyResources(Me.BindingNavigatorSeparator2, "BindingNavigatorSeparator2")
        '
        'dgvSites
        '
        resources.ApplyResources(Me.dgvSites, "dgvSites")
        Me.dgvSites.AutoGenerateColumns = False
        Me.dgvSites.BackgroundColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle124.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle124.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle124.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle124.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle124.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle124.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle124.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSites.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle124
        Me.dgvSites.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSites.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colPostcode, Me.colMunicipality, Me.colSite, Me.colPrecipitation})
        Me.dgvSites.DataSource = Me.tblPrecipitationBindingSource
        Me.dgvSites.Name = "dgvSites"
        DataGridViewCellStyle127.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle127.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle127.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!)
        DataGridViewCellStyle127.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle127.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle127.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle127.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSites.RowHeadersDefaultCellStyle = DataGridViewCellStyle127
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        resources.ApplyResources(Me.colID, "colID")
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colPostcode
        '
        Me.colPostcode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colPostcode.DataPropertyName = "Postcode"
        resources.ApplyResources(Me.colPostcode, "colPostcode")
        Me.colPostcode.Name = "colPostcode"
        Me.colPostcode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colMunicipality
        '
        Me.colMunicipality.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMunicipality.DataPropertyName = "Municipality"
        resources.ApplyResources(Me.colMunicipality, "colMunicipality")
        Me.colMunicipality.Name = "colMunicipality"
        Me.colMunicipality.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colSite
        '
        Me.colSite.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSite.DataPropertyName = "Site"
        resources.ApplyResources(Me.colSite, "colSite")
        Me.colSite.Name = "colSite"
        Me.colSite.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colPrecipitation
        '
        Me.colPrecipitation.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colPrecipitation.DataPropertyName = "Precipitation"
        resources.ApplyResources(Me.colPrecipitation, "colPrecipitation")
        Me.colPrecipitation.Name = "colPrecipitation"
        Me.colPrecipitation.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'TblSoilTypeTableAdapter
        '
        Me.TblSoilTypeTableAdapter.ClearBeforeFill = True
        '
        'TblPollutantTableAdapter
        '
        Me.TblPollutantTableAdapter.ClearBeforeFill = True
        '
        'TblPollutantNameBindingSource
        '
        Me.TblPollutantNameBindingSource.DataMember = "tblPollutantName"
        Me.TblPollutantNameBindingSource.DataSource = Me.TransSimDataSet
        '
        'TblPollutantNameTableAdapter
        '
        Me.TblPollutantNameTableAdapter.ClearBeforeFill = True
        '
        'TblContaminationTableAdapter1
        '
        Me.TblContaminationTableAdapter1.ClearBeforeFill = True
        '
        'TblPrecipitationTableAdapter
        '
        Me.TblPrecipitationTableAdapter.ClearBeforeFill = True
        '
        'myErrProvider
        '
        Me.myErrProvider.ContainerControl = Me
        '
        'frmDatabase
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Controls.Add(Me.DBTabControl)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmDatabase"
        Me.Panel1.ResumeLayout(False)
        Me.DBTabControl.ResumeLayout(False)
        Me.tabPollutant.ResumeLayout(False)
        Me.tabPollutant.PerformLayout()
        CType(Me.dgvPollutant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblPollutantBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransSimDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.myBindingNavigator.ResumeLayout(False)
        Me.myBindingNavigator.PerformLayout()
        Me.tabSoilType.ResumeLayout(False)
        CType(Me.dgvSoiltype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSoilTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrecipitation.ResumeLayout(False)
        Me.tabPrecipitation.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.tblPrecipitationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblPollutantNameBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myErrProvider, System.ComponentModel.ISupportInitialize).EndInit()
        ' Mono's BindingSource takes a sort order only once EndInit has bound it to its table.
        Me.TblPollutantBindingSource.Sort = "ID"
        Me.tblPrecipitationBindingSource.Sort = "Postcode"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TransSimDataSet As TransSim.TransSimDataSet
    Friend WithEvents TblSoilTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSoilTypeTableAdapter As TransSim.TransSimDataSetTableAdapters.tblSoilTypeTableAdapter
    Friend WithEvents TblPollutantBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPollutantTableAdapter As TransSim.TransSimDataSetTableAdapters.tblPollutantTableAdapter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents DBTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabSoilType As System.Windows.Forms.TabPage
    Friend WithEvents dgvSoiltype As System.Windows.Forms.DataGridView
    Friend WithEvents tabPollutant As System.Windows.Forms.TabPage
    Friend WithEvents dgvPollutant As System.Windows.Forms.DataGridView
    Friend WithEvents myBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TblPollutantNameBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPollutantNameTableAdapter As TransSim.TransSimDataSetTableAdapters.tblPollutantNameTableAdapter
    Friend WithEvents btnHelp_Kd As System.Windows.Forms.Button
    Friend WithEvents btnHelp_Koc As System.Windows.Forms.Button
    Friend WithEvents btnHelp_KH As System.Windows.Forms.Button
    Friend WithEvents TblContaminationTableAdapter1 As TransSim.TransSimDataSetTableAdapters.tblContaminationTableAdapter
    Friend WithEvents tabPrecipitation As System.Windows.Forms.TabPage
    Friend WithEvents dgvSites As System.Windows.Forms.DataGridView
    Friend WithEvents tblPrecipitationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPrecipitationTableAdapter As TransSim.TransSimDataSetTableAdapters.tblPrecipitationTableAdapter
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents myErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents USCSDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERMEABILIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents POROSITYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENSITYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SFDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FKDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VANGENUCHDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPostcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMunicipality As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSite As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrecipitation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CASDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MasseMoleculaireDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SolubilityDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KhDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KocDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HalfLifeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
