Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.dgv_Device1_Tension = New System.Windows.Forms.DataGridView
        Me.Splitter6 = New System.Windows.Forms.Splitter
        Me.dgv_Device1_Scales = New System.Windows.Forms.DataGridView
        Me.scFileExplorer = New System.Windows.Forms.SplitContainer
        Me.FolderViewer = New LogicNP.FolderViewControl.FolderView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tooRefreshFileBrowser = New System.Windows.Forms.ToolStripButton
        Me.tooCloseFileExplorer = New System.Windows.Forms.ToolStripButton
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabInformation = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.rbXEVA = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbSimplifiedEvaporationMethode = New System.Windows.Forms.RadioButton
        Me.gbZeroOffsetCorrection = New System.Windows.Forms.GroupBox
        Me.txtTopTensiometerCorrection = New System.Windows.Forms.TextBox
        Me.txtBottomTensiometerCorrection = New System.Windows.Forms.TextBox
        Me.lblTopTensiometerCorrection = New System.Windows.Forms.Label
        Me.lblBottomTensiometerCorrection = New System.Windows.Forms.Label
        Me.gbConfiguration = New System.Windows.Forms.GroupBox
        Me.txtWeightCorrection = New System.Windows.Forms.TextBox
        Me.lblWeightCorrection = New System.Windows.Forms.Label
        Me.txtVolumeCorrection = New System.Windows.Forms.TextBox
        Me.lblVolumeCorrection = New System.Windows.Forms.Label
        Me.gbNotes = New System.Windows.Forms.GroupBox
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer
        Me.dgvNotes = New System.Windows.Forms.DataGridView
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsNotes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddRowNotes = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteRowNotes = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteContentRowNotes = New System.Windows.Forms.ToolStripMenuItem
        Me.rtxtNote = New System.Windows.Forms.RichTextBox
        Me.tsFurtherInformation = New System.Windows.Forms.ToolStrip
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton33 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton
        Me.tsInformation = New System.Windows.Forms.ToolStrip
        Me.mnuUpdate_Information = New System.Windows.Forms.ToolStripButton
        Me.gbScaleInformations = New System.Windows.Forms.GroupBox
        Me.txtScaleSerialnumber = New System.Windows.Forms.Label
        Me.lblScaleSerialnumber = New System.Windows.Forms.Label
        Me.txtScaleName = New System.Windows.Forms.Label
        Me.lblScaleName = New System.Windows.Forms.Label
        Me.gbStatisticalParameter = New System.Windows.Forms.GroupBox
        Me.txtsigma_w = New System.Windows.Forms.TextBox
        Me.txtsigma_h = New System.Windows.Forms.TextBox
        Me.lblsigma_h = New System.Windows.Forms.Label
        Me.lblsigma_w = New System.Windows.Forms.Label
        Me.gbHYPROPParameter = New System.Windows.Forms.GroupBox
        Me.txtDensitySoildSubstance = New System.Windows.Forms.TextBox
        Me.lblDensitySoildSubstance = New System.Windows.Forms.Label
        Me.txtBubbelPointBottom = New System.Windows.Forms.TextBox
        Me.txtBubbelPointTop = New System.Windows.Forms.TextBox
        Me.txtMK_Weight = New System.Windows.Forms.TextBox
        Me.txtSoilsamplering_Weight = New System.Windows.Forms.TextBox
        Me.lblBubbelPointBottom = New System.Windows.Forms.Label
        Me.lblBubbelPointTop = New System.Windows.Forms.Label
        Me.lblMK_Weight = New System.Windows.Forms.Label
        Me.lblSoilsamplering_Weight = New System.Windows.Forms.Label
        Me.gbGeneralInformations = New System.Windows.Forms.GroupBox
        Me.txtSampleName = New System.Windows.Forms.TextBox
        Me.lblDurationMeasurement = New System.Windows.Forms.Label
        Me.txtDurationMeasurement = New System.Windows.Forms.Label
        Me.lblStopMeasurement = New System.Windows.Forms.Label
        Me.lblSampleName = New System.Windows.Forms.Label
        Me.txtStartMeasurement = New System.Windows.Forms.Label
        Me.lblStartMeasurement = New System.Windows.Forms.Label
        Me.txtStopMeasurement = New System.Windows.Forms.Label
        Me.gbGeometricParameter = New System.Windows.Forms.GroupBox
        Me.lblVeffective = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtA = New System.Windows.Forms.TextBox
        Me.cboTypOfSampleRing = New System.Windows.Forms.ComboBox
        Me.txtZ2 = New System.Windows.Forms.TextBox
        Me.txtZ1 = New System.Windows.Forms.TextBox
        Me.txtZcol = New System.Windows.Forms.TextBox
        Me.lblZcol = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblZ2 = New System.Windows.Forms.Label
        Me.lblZ1 = New System.Windows.Forms.Label
        Me.lblV = New System.Windows.Forms.Label
        Me.gbSensorUnitInformations = New System.Windows.Forms.GroupBox
        Me.txtFirmware = New System.Windows.Forms.Label
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.txtTensiometerVersion = New System.Windows.Forms.Label
        Me.lblTensiometerVersion = New System.Windows.Forms.Label
        Me.txtSubaddress = New System.Windows.Forms.Label
        Me.lblSubaddress = New System.Windows.Forms.Label
        Me.txtBusnumber = New System.Windows.Forms.Label
        Me.lblBusnumber = New System.Windows.Forms.Label
        Me.txtMKSerialNumber = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.txtMKName = New System.Windows.Forms.Label
        Me.lblMKName = New System.Windows.Forms.Label
        Me.tabMeasurements = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.FormatTensionGraph = New Gigasoft.ProEssentials.Pesgo
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.FormatScalesGraph = New Gigasoft.ProEssentials.Pesgo
        Me.dgvTension = New System.Windows.Forms.DataGridView
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.dgvWeight = New System.Windows.Forms.DataGridView
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tsMeasurements = New System.Windows.Forms.ToolStrip
        Me.mnuUpdate_Measurements = New System.Windows.Forms.ToolStripButton
        Me.mnuReset = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator3_Measurements = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptimizationParametersMeasurments = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator2_Measurements = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFunctionMeasurments = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuSwap = New System.Windows.Forms.ToolStripMenuItem
        Me.smiFindStopPoint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator4_Measurements = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSetAirEntryPoint = New System.Windows.Forms.ToolStripButton
        Me.mnuFindAirEntryPoint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator1_Measurements = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDisplayCurl = New System.Windows.Forms.ToolStripButton
        Me.mnuShowDataPoints = New System.Windows.Forms.ToolStripButton
        Me.mnuDoSpline = New System.Windows.Forms.ToolStripButton
        Me.tabEvaluation = New System.Windows.Forms.TabPage
        Me.tsEvaluationCharts = New System.Windows.Forms.ToolStrip
        Me.mnuDisplayRetentionEvaluation = New System.Windows.Forms.ToolStripButton
        Me.mnuDisplayConductivityEvaluation = New System.Windows.Forms.ToolStripButton
        Me.mnuDisplayKThetaEvaluation = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowLargeSplinePoints1 = New System.Windows.Forms.ToolStripButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.gridViewAddWP4 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsAddDataPointsWP4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddRowDataPointsWP4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteRowDataPointsWP4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteContentRowDataPointsWP4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiAddPointsFromFileWP4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddPointsFromClipboardWP4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptimizationparameterEvaluation2 = New System.Windows.Forms.Button
        Me.gbCalculatedParameters = New System.Windows.Forms.GroupBox
        Me.txtSoilDryWeight = New System.Windows.Forms.TextBox
        Me.txtInitialWatercontent = New System.Windows.Forms.TextBox
        Me.txtDensity = New System.Windows.Forms.TextBox
        Me.lblDensity = New System.Windows.Forms.Label
        Me.lblSoilDryWeight = New System.Windows.Forms.Label
        Me.txtPorosity = New System.Windows.Forms.TextBox
        Me.lblInitialWatercontent = New System.Windows.Forms.Label
        Me.lblPorosity = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.gridViewAddConductivity = New System.Windows.Forms.DataGridView
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cWeightK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsAddDataPointsConductivity = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddRowDataPointsConductivity = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteRowDataPointsConductivity = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteContentRowDataPointsConductivity = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiAddPointsFromFileConductivity = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddPointsFromClipboardConductivity = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.gridViewAddRetention = New System.Windows.Forms.DataGridView
        Me.cpF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cWaterContent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cWeightpF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsAddDataPointsRetention = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddRowDataPointsRetention = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteRowDataPointsRetention = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteContentRowDataPointsRetention = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiAddPointsFromFileRetention = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddPointsFromClipboardRetention = New System.Windows.Forms.ToolStripMenuItem
        Me.gbCalculationOfWaterContents = New System.Windows.Forms.GroupBox
        Me.rbFromGivenInitialWaterContent = New System.Windows.Forms.RadioButton
        Me.rbFromDrySoilWeight = New System.Windows.Forms.RadioButton
        Me.txtInitialWatercontent_Edit = New System.Windows.Forms.TextBox
        Me.txtSoilDryWeight_Edit = New System.Windows.Forms.TextBox
        Me.rbAutomatically = New System.Windows.Forms.RadioButton
        Me.tsEvaluation = New System.Windows.Forms.ToolStrip
        Me.mnuUpdate_Evaluation = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator2_Evaluation = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptimizationparameterEvaluation = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator1_Evaluation = New System.Windows.Forms.ToolStripSeparator
        Me.spChartFirstEvaluation = New System.Windows.Forms.SplitContainer
        Me.RetentionResultCurve1 = New Gigasoft.ProEssentials.Pesgo
        Me.spChartSecondeEvaluation = New System.Windows.Forms.SplitContainer
        Me.ConductivityResultCurve1 = New Gigasoft.ProEssentials.Pesgo
        Me.KThetaResultCurve1 = New Gigasoft.ProEssentials.Pesgo
        Me.tabFitting = New System.Windows.Forms.TabPage
        Me.tsFittingCharts = New System.Windows.Forms.ToolStrip
        Me.mnuDisplayRetentionFitting = New System.Windows.Forms.ToolStripButton
        Me.mnuDisplayConductivityFitting = New System.Windows.Forms.ToolStripButton
        Me.mnuDisplayKThetaFitting = New System.Windows.Forms.ToolStripButton
        Me.tssDisplayKThetaFitting = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowLargeSplinePoints2 = New System.Windows.Forms.ToolStripButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdPARUNCERT = New System.Windows.Forms.Button
        Me.mnuOptimizationparameterFitting2 = New System.Windows.Forms.Button
        Me.cmdFitting2 = New System.Windows.Forms.Button
        Me.gbFieldCapacity = New System.Windows.Forms.GroupBox
        Me.lblWCPAW2hPa = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblWCPAWhPa = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblWCPWPhPa = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblWC330hPa = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblWC60hPa = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.dgvModelSelection = New System.Windows.Forms.DataGridView
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.cmdCorrelationMatrix = New System.Windows.Forms.Button
        Me.gbModelDescription = New System.Windows.Forms.GroupBox
        Me.pbModelDescription = New System.Windows.Forms.PictureBox
        Me.lblModelDescription = New System.Windows.Forms.Label
        Me.gbStatisticalAnalysis = New System.Windows.Forms.GroupBox
        Me.lblStatisticalAnalysis1 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue1 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis2 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue2 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis3 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue13 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis4 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue4 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis5 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue5 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis6 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue6 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis7 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue7 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis8 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue8 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis9 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue9 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis10 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue10 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis11 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue11 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis12 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue12 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis13 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue133 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis14 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue14 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysis15 = New System.Windows.Forms.Label
        Me.lblStatisticalAnalysisValue15 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboUnitConductivity = New System.Windows.Forms.ComboBox
        Me.dgvConductivity = New System.Windows.Forms.DataGridView
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboUnitRetention = New System.Windows.Forms.ComboBox
        Me.dgvRetention = New System.Windows.Forms.DataGridView
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col975 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.spChartFirstFitting = New System.Windows.Forms.SplitContainer
        Me.RetentionResultCurve2 = New Gigasoft.ProEssentials.Pesgo
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.spChartSecondeFitting = New System.Windows.Forms.SplitContainer
        Me.ConductivityResultCurve2 = New Gigasoft.ProEssentials.Pesgo
        Me.KThetaResultCurve2 = New Gigasoft.ProEssentials.Pesgo
        Me.tsFitting = New System.Windows.Forms.ToolStrip
        Me.mnuUpdate_Fitting = New System.Windows.Forms.ToolStripButton
        Me.mnuResetFitting = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator1_Fitting = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptimizationparameterFitting = New System.Windows.Forms.ToolStripButton
        Me.cmdFitting = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tabExport = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cboPostProcessing = New System.Windows.Forms.ComboBox
        Me.tsExport = New System.Windows.Forms.ToolStrip
        Me.mnuUpdate_Export = New System.Windows.Forms.ToolStripButton
        Me.mnuResetExport = New System.Windows.Forms.ToolStripButton
        Me.cboExportTemplateSelection = New System.Windows.Forms.ToolStripComboBox
        Me.tooExportTemplateNew = New System.Windows.Forms.ToolStripButton
        Me.tooExportTemplateSave = New System.Windows.Forms.ToolStripButton
        Me.tooExportTemplateDelete = New System.Windows.Forms.ToolStripButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtHistory = New System.Windows.Forms.TextBox
        Me.gbContent = New System.Windows.Forms.GroupBox
        Me.gbData = New System.Windows.Forms.CheckBox
        Me.gbDataItems = New System.Windows.Forms.GroupBox
        Me.gbBasepoints = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmdUpdateBasePoints = New System.Windows.Forms.Button
        Me.gridViewExportAddRetention = New System.Windows.Forms.DataGridView
        Me.Retention_pF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Retention_WaterContent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsBasePoints = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddRowBasePoints = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteRowBasePoints = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteContentRowBasePoints = New System.Windows.Forms.ToolStripMenuItem
        Me.gridViewExportAddThetaK = New System.Windows.Forms.DataGridView
        Me.K_Theta_WaterContent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.K_Theta_K = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gridViewExportAddConductivity = New System.Windows.Forms.DataGridView
        Me.Conductivity_pF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Conductivity_K = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chkInformation = New System.Windows.Forms.CheckBox
        Me.ckbResults = New System.Windows.Forms.CheckBox
        Me.ckbSplineSupportPoints = New System.Windows.Forms.CheckBox
        Me.ckbMeasuredValues = New System.Windows.Forms.CheckBox
        Me.gbCharts = New System.Windows.Forms.CheckBox
        Me.gbChartsItems = New System.Windows.Forms.GroupBox
        Me.ckbRetention = New System.Windows.Forms.CheckBox
        Me.ckbConductivity = New System.Windows.Forms.CheckBox
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ckbWeight = New System.Windows.Forms.CheckBox
        Me.ckbTension = New System.Windows.Forms.CheckBox
        Me.ckbktheta = New System.Windows.Forms.CheckBox
        Me.cmdExport = New System.Windows.Forms.Button
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.gbExport = New System.Windows.Forms.GroupBox
        Me.cmdBrowseExport = New System.Windows.Forms.Button
        Me.txtFolderExport = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.txtExportFilenameFormat = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboSelectExportFormat = New System.Windows.Forms.ComboBox
        Me.picBackground = New System.Windows.Forms.PictureBox
        Me.cmsTreeView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiOpenFilePath = New System.Windows.Forms.ToolStripMenuItem
        Me.FileBrowser = New System.Windows.Forms.ImageList(Me.components)
        Me.cmsDatagridview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ZeileHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZeileLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDataGridViewCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiDataGridViewPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.NachherEinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportTVP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportCSV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportFit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportFromExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.tssImport = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile9 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile10 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile11 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile12 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtras = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConvertTVPfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJointoIterationFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoillab2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoillabIteration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMessdateien = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExportMainInfos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExportAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMessdateienZusammenfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUserManual = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContent = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSerach = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAutoUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSoillab = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportSampleRingSoilWeight = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportWP4Datapoints = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportAirEbtryPoint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportEntryProtocol = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopyandRename = New System.Windows.Forms.ToolStripMenuItem
        Me.DummyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.tooFileExplorer = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tooOpen = New System.Windows.Forms.ToolStripButton
        Me.tooSave = New System.Windows.Forms.ToolStripButton
        Me.tooSaveAs = New System.Windows.Forms.ToolStripButton
        Me.tooHelp = New System.Windows.Forms.ToolStripButton
        Me.tooSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbManual = New System.Windows.Forms.ToolStripButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.gbNullpunktverschiebung = New System.Windows.Forms.GroupBox
        Me.nud_Device1_Tension1 = New System.Windows.Forms.NumericUpDown
        Me.nud_Device1_Tension2 = New System.Windows.Forms.NumericUpDown
        Me.ckb_Device1_LastValue = New System.Windows.Forms.CheckBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmd_Device1_ResetZeroOffset = New System.Windows.Forms.Button
        Me.cmd_Device1_Zero = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmdFlipTension = New System.Windows.Forms.Button
        Me.cmd_Device1_Messung = New System.Windows.Forms.Button
        Me.chk_Device1_QuickMeasureMode = New System.Windows.Forms.CheckBox
        Me.cmd_Device1_Clear = New System.Windows.Forms.Button
        Me.cmd_Device1_StopStart = New System.Windows.Forms.Button
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ttHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.stbpnlMessage = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbpnlUserMode = New System.Windows.Forms.ToolStripDropDownButton
        Me.stbpnlLocalization = New System.Windows.Forms.ToolStripDropDownButton
        Me.ttCurve = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.dgv_Device1_Tension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Device1_Scales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scFileExplorer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scFileExplorer.Panel1.SuspendLayout()
        Me.scFileExplorer.Panel2.SuspendLayout()
        Me.scFileExplorer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabInformation.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.gbZeroOffsetCorrection.SuspendLayout()
        Me.gbConfiguration.SuspendLayout()
        Me.gbNotes.SuspendLayout()
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        CType(Me.dgvNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsNotes.SuspendLayout()
        Me.tsFurtherInformation.SuspendLayout()
        Me.tsInformation.SuspendLayout()
        Me.gbScaleInformations.SuspendLayout()
        Me.gbStatisticalParameter.SuspendLayout()
        Me.gbHYPROPParameter.SuspendLayout()
        Me.gbGeneralInformations.SuspendLayout()
        Me.gbGeometricParameter.SuspendLayout()
        Me.gbSensorUnitInformations.SuspendLayout()
        Me.tabMeasurements.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvTension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsMeasurements.SuspendLayout()
        Me.tabEvaluation.SuspendLayout()
        Me.tsEvaluationCharts.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.gridViewAddWP4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddDataPointsWP4.SuspendLayout()
        Me.gbCalculatedParameters.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.gridViewAddConductivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddDataPointsConductivity.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.gridViewAddRetention, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddDataPointsRetention.SuspendLayout()
        Me.gbCalculationOfWaterContents.SuspendLayout()
        Me.tsEvaluation.SuspendLayout()
        CType(Me.spChartFirstEvaluation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spChartFirstEvaluation.Panel1.SuspendLayout()
        Me.spChartFirstEvaluation.Panel2.SuspendLayout()
        Me.spChartFirstEvaluation.SuspendLayout()
        CType(Me.spChartSecondeEvaluation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spChartSecondeEvaluation.Panel1.SuspendLayout()
        Me.spChartSecondeEvaluation.Panel2.SuspendLayout()
        Me.spChartSecondeEvaluation.SuspendLayout()
        Me.tabFitting.SuspendLayout()
        Me.tsFittingCharts.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gbFieldCapacity.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.dgvModelSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbModelDescription.SuspendLayout()
        CType(Me.pbModelDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbStatisticalAnalysis.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvConductivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvRetention, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spChartFirstFitting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spChartFirstFitting.Panel1.SuspendLayout()
        Me.spChartFirstFitting.Panel2.SuspendLayout()
        Me.spChartFirstFitting.SuspendLayout()
        CType(Me.spChartSecondeFitting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spChartSecondeFitting.Panel1.SuspendLayout()
        Me.spChartSecondeFitting.Panel2.SuspendLayout()
        Me.spChartSecondeFitting.SuspendLayout()
        Me.tsFitting.SuspendLayout()
        Me.tabExport.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.tsExport.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gbContent.SuspendLayout()
        Me.gbDataItems.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.gridViewExportAddRetention, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsBasePoints.SuspendLayout()
        CType(Me.gridViewExportAddThetaK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewExportAddConductivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbChartsItems.SuspendLayout()
        Me.gbExport.SuspendLayout()
        CType(Me.picBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTreeView.SuspendLayout()
        Me.cmsDatagridview.SuspendLayout()
        Me.msMenu.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.gbNullpunktverschiebung.SuspendLayout()
        CType(Me.nud_Device1_Tension1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Device1_Tension2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer5
        '
        Me.SplitContainer5.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SplitContainer5, "SplitContainer5")
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.Splitter5)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer5.Panel1, CType(resources.GetObject("SplitContainer5.Panel1.ShowHelp"), Boolean))
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.dgv_Device1_Tension)
        Me.SplitContainer5.Panel2.Controls.Add(Me.Splitter6)
        Me.SplitContainer5.Panel2.Controls.Add(Me.dgv_Device1_Scales)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer5.Panel2, CType(resources.GetObject("SplitContainer5.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer5, CType(resources.GetObject("SplitContainer5.ShowHelp"), Boolean))
        '
        'Splitter5
        '
        resources.ApplyResources(Me.Splitter5, "Splitter5")
        Me.Splitter5.Name = "Splitter5"
        Me.HelpProvider1.SetShowHelp(Me.Splitter5, CType(resources.GetObject("Splitter5.ShowHelp"), Boolean))
        Me.Splitter5.TabStop = False
        '
        'dgv_Device1_Tension
        '
        Me.dgv_Device1_Tension.AllowUserToAddRows = False
        Me.dgv_Device1_Tension.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Device1_Tension.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Device1_Tension.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Device1_Tension.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgv_Device1_Tension, "dgv_Device1_Tension")
        Me.dgv_Device1_Tension.Name = "dgv_Device1_Tension"
        Me.dgv_Device1_Tension.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Device1_Tension.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Device1_Tension.RowHeadersVisible = False
        Me.dgv_Device1_Tension.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.dgv_Device1_Tension, CType(resources.GetObject("dgv_Device1_Tension.ShowHelp"), Boolean))
        '
        'Splitter6
        '
        resources.ApplyResources(Me.Splitter6, "Splitter6")
        Me.Splitter6.Name = "Splitter6"
        Me.HelpProvider1.SetShowHelp(Me.Splitter6, CType(resources.GetObject("Splitter6.ShowHelp"), Boolean))
        Me.Splitter6.TabStop = False
        '
        'dgv_Device1_Scales
        '
        Me.dgv_Device1_Scales.AllowUserToAddRows = False
        Me.dgv_Device1_Scales.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Device1_Scales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Device1_Scales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Device1_Scales.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.dgv_Device1_Scales, "dgv_Device1_Scales")
        Me.dgv_Device1_Scales.Name = "dgv_Device1_Scales"
        Me.dgv_Device1_Scales.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Device1_Scales.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Device1_Scales.RowHeadersVisible = False
        Me.dgv_Device1_Scales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.dgv_Device1_Scales, CType(resources.GetObject("dgv_Device1_Scales.ShowHelp"), Boolean))
        '
        'scFileExplorer
        '
        resources.ApplyResources(Me.scFileExplorer, "scFileExplorer")
        Me.scFileExplorer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scFileExplorer.Name = "scFileExplorer"
        '
        'scFileExplorer.Panel1
        '
        Me.scFileExplorer.Panel1.Controls.Add(Me.FolderViewer)
        Me.scFileExplorer.Panel1.Controls.Add(Me.Panel1)
        Me.HelpProvider1.SetShowHelp(Me.scFileExplorer.Panel1, CType(resources.GetObject("scFileExplorer.Panel1.ShowHelp"), Boolean))
        '
        'scFileExplorer.Panel2
        '
        Me.scFileExplorer.Panel2.Controls.Add(Me.tabMain)
        Me.scFileExplorer.Panel2.Controls.Add(Me.picBackground)
        Me.HelpProvider1.SetShowHelp(Me.scFileExplorer.Panel2, CType(resources.GetObject("scFileExplorer.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.scFileExplorer, CType(resources.GetObject("scFileExplorer.ShowHelp"), Boolean))
        '
        'FolderViewer
        '
        Me.FolderViewer.AllowDragDrop = False
        Me.FolderViewer.AllowNodeRenaming = False
        Me.FolderViewer.DefaultKeyHandling = False
        resources.ApplyResources(Me.FolderViewer, "FolderViewer")
        Me.FolderViewer.DragOverEffects = LogicNP.FolderViewControl.DragOverEffects.None
        Me.FolderViewer.Name = "FolderViewer"
        Me.FolderViewer.ShowFiles = True
        Me.HelpProvider1.SetShowHelp(Me.FolderViewer, CType(resources.GetObject("FolderViewer.ShowHelp"), Boolean))
        Me.FolderViewer.ShowHiddenObjects = False
        Me.FolderViewer.ShowSpecialFolders = False
        Me.FolderViewer.ShowUIDialogs = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tooRefreshFileBrowser, Me.tooCloseFileExplorer})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.ShowHelp"), Boolean))
        '
        'tooRefreshFileBrowser
        '
        Me.tooRefreshFileBrowser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooRefreshFileBrowser, "tooRefreshFileBrowser")
        Me.tooRefreshFileBrowser.Name = "tooRefreshFileBrowser"
        '
        'tooCloseFileExplorer
        '
        Me.tooCloseFileExplorer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooCloseFileExplorer, "tooCloseFileExplorer")
        Me.tooCloseFileExplorer.Name = "tooCloseFileExplorer"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabInformation)
        Me.tabMain.Controls.Add(Me.tabMeasurements)
        Me.tabMain.Controls.Add(Me.tabEvaluation)
        Me.tabMain.Controls.Add(Me.tabFitting)
        Me.tabMain.Controls.Add(Me.tabExport)
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.ImageList = Me.Icons
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.tabMain, CType(resources.GetObject("tabMain.ShowHelp"), Boolean))
        '
        'tabInformation
        '
        Me.tabInformation.Controls.Add(Me.GroupBox12)
        Me.tabInformation.Controls.Add(Me.gbZeroOffsetCorrection)
        Me.tabInformation.Controls.Add(Me.gbConfiguration)
        Me.tabInformation.Controls.Add(Me.gbNotes)
        Me.tabInformation.Controls.Add(Me.tsInformation)
        Me.tabInformation.Controls.Add(Me.gbScaleInformations)
        Me.tabInformation.Controls.Add(Me.gbStatisticalParameter)
        Me.tabInformation.Controls.Add(Me.gbHYPROPParameter)
        Me.tabInformation.Controls.Add(Me.gbGeneralInformations)
        Me.tabInformation.Controls.Add(Me.gbGeometricParameter)
        Me.tabInformation.Controls.Add(Me.gbSensorUnitInformations)
        resources.ApplyResources(Me.tabInformation, "tabInformation")
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
