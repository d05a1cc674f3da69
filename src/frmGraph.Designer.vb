<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraph))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series15 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.TblConcTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TransSimDataSet = New TransSim.TransSimDataSet()
        Me.TblContaminationLayersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblSoilTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblGroundwaterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblLayerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrintButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ExportAlscsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAlsxmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBoxConcentration = New System.Windows.Forms.ToolStripComboBox()
        Me.myPrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.myPrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.myPageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TblLayerTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblLayerTableAdapter()
        Me.TblSoilTypeTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblSoilTypeTableAdapter()
        Me.TblContaminationLayersTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblContaminationLayersTableAdapter()
        Me.TblConcTypeTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblConcTypeTableAdapter()
        Me.TblGroundwaterTableAdapter = New TransSim.TransSimDataSetTableAdapters.tblGroundwaterTableAdapter()
        Me.FrmGraphBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtNone = New System.Windows.Forms.TextBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.myInfoBox = New System.Windows.Forms.Label()
        Me.dgvUG = New System.Windows.Forms.DataGridView()
        Me.IDSoilTypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.LayerDepthDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayerFocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayerKdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayerKDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvVU = New System.Windows.Forms.DataGridView()
        Me.ContFromDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContToDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContConcValueDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDConcTypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.myChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pnlUG = New System.Windows.Forms.Panel()
        Me.lblUGtyp = New System.Windows.Forms.Label()
        Me.rtbk1 = New TransSim.RichTextBoxEx()
        Me.rtbKd1 = New TransSim.RichTextBoxEx()
        Me.rtbfoc1 = New TransSim.RichTextBoxEx()
        Me.rtbTiefe = New TransSim.RichTextBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlGW = New System.Windows.Forms.Panel()
        Me.txtGWTyp = New TransSim.TextBoxEX()
        Me.rtbMischzone = New TransSim.RichTextBoxEx()
        Me.rtbV = New TransSim.RichTextBoxEx()
        Me.rtbk = New TransSim.RichTextBoxEx()
        Me.rtbKd = New TransSim.RichTextBoxEx()
        Me.rtbFoc = New TransSim.RichTextBoxEx()
        Me.txtV = New TransSim.TextBoxEX()
        Me.txtK = New TransSim.TextBoxEX()
        Me.txtKd = New TransSim.TextBoxEX()
        Me.txtFoc = New TransSim.TextBoxEX()
        Me.txtMischzone = New TransSim.TextBoxEX()
        Me.lblGWTyp = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlVU = New System.Windows.Forms.Panel()
        Me.rtbUnit = New TransSim.RichTextBoxEx()
        Me.rtbConc = New TransSim.RichTextBoxEx()
        Me.rtbBis = New TransSim.RichTextBoxEx()
        Me.rtbVon = New TransSim.RichTextBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        CType(Me.TblConcTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransSimDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblContaminationLayersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSoilTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblGroundwaterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblLayerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.FrmGraphBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvUG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.myChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUG.SuspendLayout()
        Me.pnlGW.SuspendLayout()
        Me.pnlVU.SuspendLayout()
        Me.SuspendLayout()
        '
        'TblConcTypeBindingSource
        '
        Me.TblConcTypeBindingSource.DataMember = "tblConcType"
        Me.TblConcTypeBindingSource.DataSource = Me.TransSimDataSet
        '
        'TransSimDataSet
        '
        Me.TransSimDataSet.DataSetName = "TransSimDataSet"
        Me.TransSimDataSet.Locale = New System.Globalization.CultureInfo("")
        Me.TransSimDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblContaminationLayersBindingSource
        '
        Me.TblContaminationLayersBindingSource.DataMember = "tblContaminationLayers"
        Me.TblContaminationLayersBindingSource.DataSource = Me.TransSimDataSet
        '
        'TblSoilTypeBindingSource
        '
        Me.TblSoilTypeBindingSource.DataMember = "tblSoilType"
        Me.TblSoilTypeBindingSource.DataSource = Me.TransSimDataSet
        '
        'TblGroundwaterBindingSource
        '
        Me.TblGroundwaterBindingSource.DataMember = "tblGroundwater"
        Me.TblGroundwaterBindingSource.DataSource = Me.TransSimDataSet
        '
        'TblLayerBindingSource
        '
        Me.TblLayerBindingSource.DataMember = "tblLayer"
        Me.TblLayerBindingSource.DataSource = Me.TransSimDataSet
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrintButton, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripComboBoxConcentration})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripPrintButton
        '
        Me.ToolStripPrintButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripPrintButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem})
        resources.ApplyResources(Me.ToolStripPrintButton, "ToolStripPrintButton")
        Me.ToolStripPrintButton.Name = "ToolStripPrintButton"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        resources.ApplyResources(Me.PrintToolStripMenuItem, "PrintToolStripMenuItem")
        '
        'PrintPreviewToolStripMenuItem
        '
        resources.ApplyResources(Me.PrintPreviewToolStripMenuItem, "PrintPreviewToolStripMenuItem")
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        resources.ApplyResources(Me.PageSetupToolStripMenuItem, "PageSetupToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportAlscsvToolStripMenuItem, Me.ExportAlsxmlToolStripMenuItem})
        resources.ApplyResources(Me.ToolStripDropDownButton1, "ToolStripDropDownButton1")
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'ExportAlscsvToolStripMenuItem
        '
        Me.ExportAlscsvToolStripMenuItem.Name = "ExportAlscsvToolStripMenuItem"
        resources.ApplyResources(Me.ExportAlscsvToolStripMenuItem, "ExportAlscsvToolStripMenuItem")
        '
        'ExportAlsxmlToolStripMenuItem
        '
        Me.ExportAlsxmlToolStripMenuItem.Name = "ExportAlsxmlToolStripMenuItem"
        resources.ApplyResources(Me.ExportAlsxmlToolStripMenuItem, "ExportAlsxmlToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'ToolStripComboBoxConcentration
        '
        Me.ToolStripComboBoxConcentration.Items.AddRange(New Object() {resources.GetString("ToolStripComboBoxConcentration.Items"), resources.GetString("ToolStripComboBoxConcentration.Items1"), resources.GetString("ToolStripComboBoxConcentration.Items2"), resources.GetString("ToolStripComboBoxConcentration.Items3")})
        Me.ToolStripComboBoxConcentration.Name = "ToolStripComboBoxConcentration"
        resources.ApplyResources(Me.ToolStripComboBoxConcentration, "ToolStripComboBoxConcentration")
        '
        'myPrintDocument
        '
        '
        'myPrintPreviewDialog
        '
        resources.ApplyResources(Me.myPrintPreviewDialog, "myPrintPreviewDialog")
        Me.myPrintPreviewDialog.Document = Me.myPrintDocument
        Me.myPrintPreviewDialog.Name = "PrintPreviewDialog1"
        '
        'myPageSetupDialog
        '
        Me.myPageSetupDialog.Document = Me.myPrintDocument
        Me.myPageSetupDialog.ShowHelp = True
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'TblLayerTableAdapter
        '
        Me.TblLayerTableAdapter.ClearBeforeFill = True
        '
        'TblSoilTypeTableAdapter
        '
        Me.TblSoilTypeTableAdapter.ClearBeforeFill = True
        '
        'TblContaminationLayersTableAdapter
        '
        Me.TblContaminationLayersTableAdapter.ClearBeforeFill = True
        '
        'TblConcTypeTableAdapter
        '
        Me.TblConcTypeTableAdapter.ClearBeforeFill = True
        '
        'TblGroundwaterTableAdapter
        '
        Me.TblGroundwaterTableAdapter.ClearBeforeFill = True
        '
        'FrmGraphBindingSource
        '
        Me.FrmGraphBindingSource.DataSource = GetType(Global.TransSim.frmGraph)
        '
        'txtNone
        '
        resources.ApplyResources(Me.txtNone, "txtNone")
        Me.txtNone.Name = "txtNone"
        '
        'lblModel
        '
        Me.lblModel.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblModel, "lblModel")
        Me.lblModel.Name = "lblModel"
        '
        'myInfoBox
        '
        Me.myInfoBox.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.myInfoBox, "myInfoBox")
        Me.myInfoBox.Name = "myInfoBox"
        '
        'dgvUG
        '
        Me.dgvUG.AllowUserToAddRows = False
        Me.dgvUG.AllowUserToDeleteRows = False
        Me.dgvUG.AllowUserToResizeColumns = False
        Me.dgvUG.AutoGenerateColumns = False
        Me.dgvUG.BackgroundColor = System.Drawing.Color.White
        Me.dgvUG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUG.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvUG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUG.ColumnHeadersVisible = False
        Me.dgvUG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDSoilTypeDataGridViewTextBoxColumn, Me.LayerDepthDataGridViewTextBoxColumn, Me.LayerFocDataGridViewTextBoxColumn, Me.LayerKdDataGridViewTextBoxColumn, Me.LayerKDataGridViewTextBoxColumn})
        Me.dgvUG.DataSource = Me.TblLayerBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUG.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgvUG, "dgvUG")
        Me.dgvUG.Name = "dgvUG"
        Me.dgvUG.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUG.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvUG.RowHeadersVisible = False
        Me.dgvUG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvUG.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvUG.RowTemplate.Height = 18
        Me.dgvUG.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'IDSoilTypeDataGridViewTextBoxColumn
        '
        Me.IDSoilTypeDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDSoilTypeDataGridViewTextBoxColumn.DataPropertyName = "IDSoilType"
        Me.IDSoilTypeDataGridViewTextBoxColumn.DataSource = Me.TblSoilTypeBindingSource
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.IDSoilTypeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.IDSoilTypeDataGridViewTextBoxColumn.DisplayMember = "USCS"
        Me.IDSoilTypeDataGridViewTextBoxColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.IDSoilTypeDataGridViewTextBoxColumn, "IDSoilTypeDataGridViewTextBoxColumn")
        Me.IDSoilTypeDataGridViewTextBoxColumn.Name = "IDSoilTypeDataGridViewTextBoxColumn"
        Me.IDSoilTypeDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDSoilTypeDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDSoilTypeDataGridViewTextBoxColumn.ValueMember = "ID"
        '
        'LayerDepthDataGridViewTextBoxColumn
        '
        Me.LayerDepthDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LayerDepthDataGridViewTextBoxColumn.DataPropertyName = "LayerDepth"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LayerDepthDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.LayerDepthDataGridViewTextBoxColumn, "LayerDepthDataGridViewTextBoxColumn")
        Me.LayerDepthDataGridViewTextBoxColumn.Name = "LayerDepthDataGridViewTextBoxColumn"
        Me.LayerDepthDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LayerFocDataGridViewTextBoxColumn
        '
        Me.LayerFocDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LayerFocDataGridViewTextBoxColumn.DataPropertyName = "LayerFoc"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LayerFocDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.LayerFocDataGridViewTextBoxColumn, "LayerFocDataGridViewTextBoxColumn")
        Me.LayerFocDataGridViewTextBoxColumn.Name = "LayerFocDataGridViewTextBoxColumn"
        Me.LayerFocDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LayerKdDataGridViewTextBoxColumn
        '
        Me.LayerKdDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LayerKdDataGridViewTextBoxColumn.DataPropertyName = "LayerKd"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LayerKdDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.LayerKdDataGridViewTextBoxColumn, "LayerKdDataGridViewTextBoxColumn")
        Me.LayerKdDataGridViewTextBoxColumn.Name = "LayerKdDataGridViewTextBoxColumn"
        Me.LayerKdDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LayerKDataGridViewTextBoxColumn
        '
        Me.LayerKDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LayerKDataGridViewTextBoxColumn.DataPropertyName = "LayerK"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LayerKDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.LayerKDataGridViewTextBoxColumn, "LayerKDataGridViewTextBoxColumn")
        Me.LayerKDataGridViewTextBoxColumn.Name = "LayerKDataGridViewTextBoxColumn"
        Me.LayerKDataGridViewTextBoxColumn.ReadOnly = True
        '
        'dgvVU
        '
        Me.dgvVU.AllowUserToAddRows = False
        Me.dgvVU.AllowUserToResizeColumns = False
        Me.dgvVU.AutoGenerateColumns = False
        Me.dgvVU.BackgroundColor = System.Drawing.Color.White
        Me.dgvVU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvVU.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvVU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVU.ColumnHeadersVisible = False
        Me.dgvVU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ContFromDataGridViewTextBoxColumn, Me.ContToDataGridViewTextBoxColumn, Me.ContConcValueDataGridViewTextBoxColumn, Me.IDConcTypeDataGridViewTextBoxColumn})
        Me.dgvVU.DataSource = Me.TblContaminationLayersBindingSource
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvVU.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.dgvVU, "dgvVU")
        Me.dgvVU.Name = "dgvVU"
        Me.dgvVU.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVU.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvVU.RowHeadersVisible = False
        Me.dgvVU.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvVU.RowTemplate.Height = 18
        Me.dgvVU.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ContFromDataGridViewTextBoxColumn
        '
        Me.ContFromDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ContFromDataGridViewTextBoxColumn.DataPropertyName = "ContFrom"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ContFromDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.ContFromDataGridViewTextBoxColumn, "ContFromDataGridViewTextBoxColumn")
        Me.ContFromDataGridViewTextBoxColumn.Name = "ContFromDataGridViewTextBoxColumn"
        Me.ContFromDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ContToDataGridViewTextBoxColumn
        '
        Me.ContToDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ContToDataGridViewTextBoxColumn.DataPropertyName = "ContTo"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ContToDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.ContToDataGridViewTextBoxColumn, "ContToDataGridViewTextBoxColumn")
        Me.ContToDataGridViewTextBoxColumn.Name = "ContToDataGridViewTextBoxColumn"
        Me.ContToDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ContConcValueDataGridViewTextBoxColumn
        '
        Me.ContConcValueDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ContConcValueDataGridViewTextBoxColumn.DataPropertyName = "ContConcValue"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ContConcValueDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.ContConcValueDataGridViewTextBoxColumn, "ContConcValueDataGridViewTextBoxColumn")
        Me.ContConcValueDataGridViewTextBoxColumn.Name = "ContConcValueDataGridViewTextBoxColumn"
        Me.ContConcValueDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IDConcTypeDataGridViewTextBoxColumn
        '
        Me.IDConcTypeDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDConcTypeDataGridViewTextBoxColumn.DataPropertyName = "IDConcType"
        Me.IDConcTypeDataGridViewTextBoxColumn.DataSource = Me.TblConcTypeBindingSource
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IDConcTypeDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.IDConcTypeDataGridViewTextBoxColumn.DisplayMember = "ConcType"
        Me.IDConcTypeDataGridViewTextBoxColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.IDConcTypeDataGridViewTextBoxColumn, "IDConcTypeDataGridViewTextBoxColumn")
        Me.IDConcTypeDataGridViewTextBoxColumn.Name = "IDConcTypeDataGridViewTextBoxColumn"
        Me.IDConcTypeDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDConcTypeDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDConcTypeDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.IDConcTypeDataGridViewTextBoxColumn.ValueMember = "ID"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.myChart)
        Me.Panel1.Name = "Panel1"
        '
        'myChart
        '
        Me.myChart.BorderSkin.BorderWidth = 0
        Me.myChart.BorderSkin.PageColor = System.Drawing.Color.Transparent
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.None
        ChartArea1.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.Position
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 6
        ChartArea1.AxisX.Title = "Temps [années]"
        ChartArea1.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 6
        ChartArea1.AxisY.Title = "Cw [mg/l]"
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.IsSameFontSizeForAllAxes = True
        ChartArea1.Name = "ChartGW0"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 25.0!
        ChartArea1.Position.Width = 45.0!
        ChartArea1.Position.Y = 8.0!
        ChartArea2.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.AxesView
        ChartArea2.AlignWithChartArea = "ChartGW0"
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.LabelAutoFitMaxFontSize = 6
        ChartArea2.AxisX.Title = "Temps [années]"
        ChartArea2.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisY.LabelAutoFitMaxFontSize = 6
        ChartArea2.AxisY.Title = "Fluss [mg/Jahr]"
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.IsSameFontSizeForAllAxes = True
        ChartArea2.Name = "ChartFlux"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 25.0!
        ChartArea2.Position.Width = 45.0!
        ChartArea2.Position.Y = 40.0!
        ChartArea3.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal
        ChartArea3.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.AxesView
        ChartArea3.AlignWithChartArea = "ChartFlux"
        ChartArea3.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisX.LabelAutoFitMaxFontSize = 6
        ChartArea3.AxisX.Title = "Temps [années]"
        ChartArea3.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisY.LabelAutoFitMaxFontSize = 6
        ChartArea3.AxisY.Title = "Cw [mg/l]"
        ChartArea3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea3.IsSameFontSizeForAllAxes = True
        ChartArea3.Name = "ChartSource"
        ChartArea3.Position.Auto = False
        ChartArea3.Position.Height = 25.0!
        ChartArea3.Position.Width = 45.0!
        ChartArea3.Position.X = 50.0!
        ChartArea3.Position.Y = 40.0!
        ChartArea4.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal
        ChartArea4.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.Cursor
        ChartArea4.AlignWithChartArea = "ChartSource"
        ChartArea4.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea4.AxisX.LabelAutoFitMaxFontSize = 6
        ChartArea4.AxisX.Title = "Temps [années]"
        ChartArea4.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea4.AxisY.LabelAutoFitMaxFontSize = 6
        ChartArea4.AxisY.Title = "Cw [mg/l]"
        ChartArea4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea4.IsSameFontSizeForAllAxes = True
        ChartArea4.Name = "ChartTransfer"
        ChartArea4.Position.Auto = False
        ChartArea4.Position.Height = 25.0!
        ChartArea4.Position.Width = 45.0!
        ChartArea4.Position.X = 50.0!
        ChartArea4.Position.Y = 8.0!
        ChartArea5.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.None
        ChartArea5.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.Position
        ChartArea5.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea5.AxisX.LabelAutoFitMaxFontSize = 6
        ChartArea5.AxisX.Title = "Ctot [mg/kg]"
        ChartArea5.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea5.AxisY.LabelAutoFitMaxFontSize = 6
        ChartArea5.AxisY.Title = "Profondeur [m]"
        ChartArea5.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea5.IsSameFontSizeForAllAxes = True
        ChartArea5.Name = "ChartProfil"
        ChartArea5.Position.Auto = False
        ChartArea5.Position.Height = 32.0!
        ChartArea5.Position.Width = 75.0!
        ChartArea5.Position.Y = 65.0!
        Me.myChart.ChartAreas.Add(ChartArea1)
        Me.myChart.ChartAreas.Add(ChartArea2)
        Me.myChart.ChartAreas.Add(ChartArea3)
        Me.myChart.ChartAreas.Add(ChartArea4)
        Me.myChart.ChartAreas.Add(ChartArea5)
        Me.myChart.Cursor = System.Windows.Forms.Cursors.Cross
        resources.ApplyResources(Me.myChart, "myChart")
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "ChartGW0"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.5!)
        Legend1.IsDockedInsideChartArea = False
        Legend1.IsTextAutoFit = False
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend1.MaximumAutoSize = 5.0!
        Legend1.Name = "LegendGW0"
        Legend1.TitleFont = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.DockedToChartArea = "ChartSource"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.5!)
        Legend2.IsDockedInsideChartArea = False
        Legend2.IsTextAutoFit = False
        Legend2.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend2.MaximumAutoSize = 5.0!
        Legend2.Name = "LegendSource"
        Legend2.TitleFont = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend3.BackColor = System.Drawing.Color.Transparent
        Legend3.DockedToChartArea = "ChartFlux"
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend3.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.5!)
        Legend3.IsDockedInsideChartArea = False
        Legend3.IsTextAutoFit = False
        Legend3.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend3.MaximumAutoSize = 5.0!
        Legend3.Name = "LegendFlux"
        Legend3.TitleFont = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend4.BackColor = System.Drawing.Color.Transparent
        Legend4.DockedToChartArea = "ChartTransfer"
        Legend4.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend4.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.5!)
        Legend4.IsDockedInsideChartArea = False
        Legend4.IsTextAutoFit = False
        Legend4.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend4.MaximumAutoSize = 5.0!
        Legend4.Name = "LegendTransfer"
        Legend4.TitleFont = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend5.BackColor = System.Drawing.Color.Transparent
        Legend5.DockedToChartArea = "ChartProfil"
        Legend5.Font = New System.Drawing.Font("Mangal", 6.75!)
        Legend5.IsDockedInsideChartArea = False
        Legend5.IsTextAutoFit = False
        Legend5.Name = "LegendProfil"
        Legend5.TitleFont = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myChart.Legends.Add(Legend1)
        Me.myChart.Legends.Add(Legend2)
        Me.myChart.Legends.Add(Legend3)
        Me.myChart.Legends.Add(Legend4)
        Me.myChart.Legends.Add(Legend5)
        Me.myChart.Name = "myChart"
        Me.myChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Series1.ChartArea = "ChartGW0"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.Legend = "LegendGW0"
        Series1.Name = "Series1"
        Series2.ChartArea = "ChartFlux"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series2.Legend = "LegendFlux"
        Series2.Name = "Series2"
        Series3.ChartArea = "ChartSource"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series3.Legend = "LegendSource"
        Series3.Name = "Series3"
        Series4.ChartArea = "ChartTransfer"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series4.Legend = "LegendTransfer"
        Series4.Name = "Series4"
        Series5.ChartArea = "ChartProfil"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series5.Legend = "LegendProfil"
        Series5.Name = "SeriesP1"
        Series6.ChartArea = "ChartProfil"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series6.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series6.Legend = "LegendProfil"
        Series6.Name = "SeriesP0"
        Series7.ChartArea = "ChartProfil"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series7.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series7.Legend = "LegendProfil"
        Series7.Name = "SeriesP2"
        Series8.ChartArea = "ChartProfil"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series8.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series8.Legend = "LegendProfil"
        Series8.Name = "SeriesP3"
        Series9.ChartArea = "ChartProfil"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series9.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series9.Legend = "LegendProfil"
        Series9.Name = "SeriesP4"
        Series10.ChartArea = "ChartProfil"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series10.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series10.Legend = "LegendProfil"
        Series10.Name = "SeriesP5"
        Series11.ChartArea = "ChartProfil"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series11.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series11.Legend = "LegendProfil"
        Series11.Name = "SeriesP6"
        Series12.ChartArea = "ChartProfil"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series12.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series12.Legend = "LegendProfil"
        Series12.Name = "SeriesP7"
        Series13.ChartArea = "ChartProfil"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series13.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series13.Legend = "LegendProfil"
        Series13.Name = "SeriesP8"
        Series14.ChartArea = "ChartProfil"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series14.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series14.Legend = "LegendProfil"
        Series14.Name = "SeriesP9"
        Series15.ChartArea = "ChartProfil"
        Series15.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series15.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.75!)
        Series15.Legend = "LegendProfil"
        Series15.Name = "SeriesP10"
        Me.myChart.Series.Add(Series1)
        Me.myChart.Series.Add(Series2)
        Me.myChart.Series.Add(Series3)
        Me.myChart.Series.Add(Series4)
        Me.myChart.Series.Add(Series5)
        Me.myChart.Series.Add(Series6)
        Me.myChart.Series.Add(Series7)
        Me.myChart.Series.Add(Series8)
        Me.myChart.Series.Add(Series9)
        Me.myChart.Series.Add(Series10)
        Me.myChart.Series.Add(Series11)
        Me.myChart.Series.Add(Series12)
        Me.myChart.Series.Add(Series13)
        Me.myChart.Series.Add(Series14)
        Me.myChart.Series.Add(Series15)
        Me.myChart.SuppressExceptions = True
        Me.myChart.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.SystemDefault
        Title1.DockedToChartArea = "ChartGW0"
        Title1.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.IsDockedInsideChartArea = False
        Title1.Name = "Konzentration im Sickerwasser"
        Title2.DockedToChartArea = "ChartSource"
        Title2.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.IsDockedInsideChartArea = False
        Title2.Name = "Konzentration im Grundwasser"
        Title3.DockedToChartArea = "ChartTransfer"
        Title3.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.IsDockedInsideChartArea = False
        Title3.Name = "Konzentration im Grundwasser am Beobachtungspunkt"
        Title4.DockedToChartArea = "ChartFlux"
        Title4.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title4.IsDockedInsideChartArea = False
        Title4.Name = "Massenfluss von der ungesättigten in die gesättigte Zone"
        Title5.DockedToChartArea = "ChartProfil"
        Title5.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title5.IsDockedInsideChartArea = False
        Title5.Name = "Konzentrationsprofile"
        Me.myChart.Titles.Add(Title1)
        Me.myChart.Titles.Add(Title2)
        Me.myChart.Titles.Add(Title3)
        Me.myChart.Titles.Add(Title4)
        Me.myChart.Titles.Add(Title5)
        '
        'pnlUG
        '
        Me.pnlUG.BackColor = System.Drawing.Color.White
        Me.pnlUG.Controls.Add(Me.lblUGtyp)
        Me.pnlUG.Controls.Add(Me.rtbk1)
        Me.pnlUG.Controls.Add(Me.rtbKd1)
        Me.pnlUG.Controls.Add(Me.rtbfoc1)
        Me.pnlUG.Controls.Add(Me.rtbTiefe)
        Me.pnlUG.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.pnlUG, "pnlUG")
        Me.pnlUG.Name = "pnlUG"
        '
        'lblUGtyp
        '
        Me.lblUGtyp.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblUGtyp, "lblUGtyp")
        Me.lblUGtyp.Name = "lblUGtyp"
        '
        'rtbk1
        '
        Me.rtbk1.BackColor = System.Drawing.Color.White
        Me.rtbk1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbk1, "rtbk1")
        Me.rtbk1.Name = "rtbk1"
        Me.rtbk1.ReadOnly = True
        '
        'rtbKd1
        '
        Me.rtbKd1.BackColor = System.Drawing.Color.White
        Me.rtbKd1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbKd1, "rtbKd1")
        Me.rtbKd1.Name = "rtbKd1"
        Me.rtbKd1.ReadOnly = True
        '
        'rtbfoc1
        '
        Me.rtbfoc1.BackColor = System.Drawing.Color.White
        Me.rtbfoc1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbfoc1, "rtbfoc1")
        Me.rtbfoc1.Name = "rtbfoc1"
        Me.rtbfoc1.ReadOnly = True
        '
        'rtbTiefe
        '
        Me.rtbTiefe.BackColor = System.Drawing.Color.White
        Me.rtbTiefe.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbTiefe, "rtbTiefe")
        Me.rtbTiefe.Name = "rtbTiefe"
        Me.rtbTiefe.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'pnlGW
        '
        Me.pnlGW.Controls.Add(Me.txtGWTyp)
        Me.pnlGW.Controls.Add(Me.rtbMischzone)
        Me.pnlGW.Controls.Add(Me.rtbV)
        Me.pnlGW.Controls.Add(Me.rtbk)
        Me.pnlGW.Controls.Add(Me.rtbKd)
        Me.pnlGW.Controls.Add(Me.rtbFoc)
        Me.pnlGW.Controls.Add(Me.txtV)
        Me.pnlGW.Controls.Add(Me.txtK)
        Me.pnlGW.Controls.Add(Me.txtKd)
        Me.pnlGW.Controls.Add(Me.txtFoc)
        Me.pnlGW.Controls.Add(Me.txtMischzone)
        Me.pnlGW.Controls.Add(Me.lblGWTyp)
        Me.pnlGW.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.pnlGW, "pnlGW")
        Me.pnlGW.Name = "pnlGW"
        '
        'txtGWTyp
        '
        Me.txtGWTyp.BackColor = System.Drawing.Color.White
        Me.txtGWTyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtGWTyp, "txtGWTyp")
        Me.txtGWTyp.Name = "txtGWTyp"
        Me.txtGWTyp.ReadOnly = True
        '
        'rtbMischzone
        '
        Me.rtbMischzone.BackColor = System.Drawing.Color.White
        Me.rtbMischzone.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbMischzone, "rtbMischzone")
        Me.rtbMischzone.Name = "rtbMischzone"
        Me.rtbMischzone.ReadOnly = True
        '
        'rtbV
        '
        Me.rtbV.BackColor = System.Drawing.Color.White
        Me.rtbV.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbV, "rtbV")
        Me.rtbV.Name = "rtbV"
        Me.rtbV.ReadOnly = True
        '
        'rtbk
        '
        Me.rtbk.BackColor = System.Drawing.Color.White
        Me.rtbk.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbk, "rtbk")
        Me.rtbk.Name = "rtbk"
        Me.rtbk.ReadOnly = True
        '
        'rtbKd
        '
        Me.rtbKd.BackColor = System.Drawing.Color.White
        Me.rtbKd.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbKd, "rtbKd")
        Me.rtbKd.Name = "rtbKd"
        Me.rtbKd.ReadOnly = True
        '
        'rtbFoc
        '
        Me.rtbFoc.BackColor = System.Drawing.Color.White
        Me.rtbFoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbFoc, "rtbFoc")
        Me.rtbFoc.Name = "rtbFoc"
        Me.rtbFoc.ReadOnly = True
        '
        'txtV
        '
        Me.txtV.BackColor = System.Drawing.Color.White
        Me.txtV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtV.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWv", True))
        resources.ApplyResources(Me.txtV, "txtV")
        Me.txtV.Name = "txtV"
        Me.txtV.ReadOnly = True
        '
        'txtK
        '
        Me.txtK.BackColor = System.Drawing.Color.White
        Me.txtK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtK.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWWk", True))
        resources.ApplyResources(Me.txtK, "txtK")
        Me.txtK.Name = "txtK"
        Me.txtK.ReadOnly = True
        '
        'txtKd
        '
        Me.txtKd.BackColor = System.Drawing.Color.White
        Me.txtKd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtKd.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWKd", True))
        resources.ApplyResources(Me.txtKd, "txtKd")
        Me.txtKd.Name = "txtKd"
        Me.txtKd.ReadOnly = True
        '
        'txtFoc
        '
        Me.txtFoc.BackColor = System.Drawing.Color.White
        Me.txtFoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWFoc", True))
        resources.ApplyResources(Me.txtFoc, "txtFoc")
        Me.txtFoc.Name = "txtFoc"
        Me.txtFoc.ReadOnly = True
        '
        'txtMischzone
        '
        Me.txtMischzone.BackColor = System.Drawing.Color.White
        Me.txtMischzone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMischzone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblGroundwaterBindingSource, "GWMixZone", True))
        resources.ApplyResources(Me.txtMischzone, "txtMischzone")
        Me.txtMischzone.Name = "txtMischzone"
        Me.txtMischzone.ReadOnly = True
        '
        'lblGWTyp
        '
        Me.lblGWTyp.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblGWTyp, "lblGWTyp")
        Me.lblGWTyp.Name = "lblGWTyp"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'pnlVU
        '
        Me.pnlVU.Controls.Add(Me.rtbUnit)
        Me.pnlVU.Controls.Add(Me.rtbConc)
        Me.pnlVU.Controls.Add(Me.rtbBis)
        Me.pnlVU.Controls.Add(Me.rtbVon)
        Me.pnlVU.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.pnlVU, "pnlVU")
        Me.pnlVU.Name = "pnlVU"
        '
        'rtbUnit
        '
        Me.rtbUnit.BackColor = System.Drawing.Color.White
        Me.rtbUnit.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbUnit, "rtbUnit")
        Me.rtbUnit.Name = "rtbUnit"
        '
        'rtbConc
        '
        Me.rtbConc.BackColor = System.Drawing.Color.White
        Me.rtbConc.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbConc, "rtbConc")
        Me.rtbConc.Name = "rtbConc"
        '
        'rtbBis
        '
        Me.rtbBis.BackColor = System.Drawing.Color.White
        Me.rtbBis.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbBis, "rtbBis")
        Me.rtbBis.Name = "rtbBis"
        '
        'rtbVon
        '
        Me.rtbVon.BackColor = System.Drawing.Color.White
        Me.rtbVon.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbVon, "rtbVon")
        Me.rtbVon.Name = "rtbVon"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmGraph
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlVU)
        Me.Controls.Add(Me.pnlGW)
        Me.Controls.Add(Me.pnlUG)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvVU)
        Me.Controls.Add(Me.dgvUG)
        Me.Controls.Add(Me.myInfoBox)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.txtNone)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmGraph"
        CType(Me.TblConcTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransSimDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblContaminationLayersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSoilTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblGroundwaterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblLayerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.FrmGraphBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvUG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.myChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUG.ResumeLayout(False)
        Me.pnlGW.ResumeLayout(False)
        Me.pnlGW.PerformLayout()
        Me.pnlVU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrintButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents myPrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents myPageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExportAlscsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportAlsxmlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TransSimDataSet As TransSim.TransSimDataSet
    Friend WithEvents TblLayerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblLayerTableAdapter As TransSim.TransSimDataSetTableAdapters.tblLayerTableAdapter
    Friend WithEvents TblSoilTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSoilTypeTableAdapter As TransSim.TransSimDataSetTableAdapters.tblSoilTypeTableAdapter
    Friend WithEvents TblContaminationLayersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblContaminationLayersTableAdapter As TransSim.TransSimDataSetTableAdapters.tblContaminationLayersTableAdapter
    Friend WithEvents TblConcTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblConcTypeTableAdapter As TransSim.TransSimDataSetTableAdapters.tblConcTypeTableAdapter
    Friend WithEvents TblGroundwaterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblGroundwaterTableAdapter As TransSim.TransSimDataSetTableAdapters.tblGroundwaterTableAdapter
    Friend WithEvents ToolStripComboBoxConcentration As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FrmGraphBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtNone As System.Windows.Forms.TextBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents myInfoBox As System.Windows.Forms.Label
    Friend WithEvents dgvUG As System.Windows.Forms.DataGridView
    Friend WithEvents dgvVU As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents myChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents pnlUG As System.Windows.Forms.Panel
    Friend WithEvents lblUGtyp As System.Windows.Forms.Label
    Friend WithEvents rtbk1 As TransSim.RichTextBoxEx
    Friend WithEvents rtbKd1 As TransSim.RichTextBoxEx
    Friend WithEvents rtbfoc1 As TransSim.RichTextBoxEx
    Friend WithEvents rtbTiefe As TransSim.RichTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlGW As System.Windows.Forms.Panel
    Friend WithEvents txtGWTyp As TransSim.TextBoxEX
    Friend WithEvents rtbMischzone As TransSim.RichTextBoxEx
    Friend WithEvents rtbV As TransSim.RichTextBoxEx
    Friend WithEvents rtbk As TransSim.RichTextBoxEx
    Friend WithEvents rtbKd As TransSim.RichTextBoxEx
    Friend WithEvents rtbFoc As TransSim.RichTextBoxEx
    Friend WithEvents txtV As TransSim.TextBoxEX
    Friend WithEvents txtK As TransSim.TextBoxEX
    Friend WithEvents txtKd As TransSim.TextBoxEX
    Friend WithEvents txtFoc As TransSim.TextBoxEX
    Friend WithEvents txtMischzone As TransSim.TextBoxEX
    Friend WithEvents lblGWTyp As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlVU As System.Windows.Forms.Panel
    Friend WithEvents rtbUnit As TransSim.RichTextBoxEx
    Friend WithEvents rtbConc As TransSim.RichTextBoxEx
    Friend WithEvents rtbBis As TransSim.RichTextBoxEx
    Friend WithEvents rtbVon As TransSim.RichTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ContFromDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContToDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContConcValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDConcTypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents IDSoilTypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents LayerDepthDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayerFocDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayerKdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LayerKDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
