Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
    Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    '
    'mnuSeparator1_Measurements
    '
    resources.ApplyResources(Me.mnuSeparator1_Measurements, "mnuSeparator1_Measurements")
    '
    'mnuDisplayCurl
    '
    Me.mnuDisplayCurl.CheckOnClick = True
    Me.mnuDisplayCurl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuDisplayCurl, "mnuDisplayCurl")
    Me.mnuDisplayCurl.Name = "mnuDisplayCurl"
    '
    'mnuShowDataPoints
    '
    Me.mnuShowDataPoints.CheckOnClick = True
    Me.mnuShowDataPoints.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.mnuShowDataPoints.Name = "mnuShowDataPoints"
    resources.ApplyResources(Me.mnuShowDataPoints, "mnuShowDataPoints")
    '
    'mnuDoSpline
    '
    Me.mnuDoSpline.Checked = True
    Me.mnuDoSpline.CheckOnClick = True
    Me.mnuDoSpline.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDoSpline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuDoSpline, "mnuDoSpline")
    Me.mnuDoSpline.Name = "mnuDoSpline"
    '
    'tabEvaluation
    '
    Me.tabEvaluation.Controls.Add(Me.tsEvaluationCharts)
    Me.tabEvaluation.Controls.Add(Me.Panel2)
    Me.tabEvaluation.Controls.Add(Me.tsEvaluation)
    Me.tabEvaluation.Controls.Add(Me.spChartFirstEvaluation)
    resources.ApplyResources(Me.tabEvaluation, "tabEvaluation")
    Me.tabEvaluation.Name = "tabEvaluation"
    Me.HelpProvider1.SetShowHelp(Me.tabEvaluation, CType(resources.GetObject("tabEvaluation.ShowHelp"), Boolean))
    Me.tabEvaluation.UseVisualStyleBackColor = True
    '
    'tsEvaluationCharts
    '
    Me.tsEvaluationCharts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.tsEvaluationCharts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayRetentionEvaluation, Me.mnuDisplayConductivityEvaluation, Me.mnuDisplayKThetaEvaluation, Me.ToolStripSeparator1, Me.mnuShowLargeSplinePoints1})
    resources.ApplyResources(Me.tsEvaluationCharts, "tsEvaluationCharts")
    Me.tsEvaluationCharts.Name = "tsEvaluationCharts"
    Me.HelpProvider1.SetShowHelp(Me.tsEvaluationCharts, CType(resources.GetObject("tsEvaluationCharts.ShowHelp"), Boolean))
    '
    'mnuDisplayRetentionEvaluation
    '
    Me.mnuDisplayRetentionEvaluation.Checked = True
    Me.mnuDisplayRetentionEvaluation.CheckOnClick = True
    Me.mnuDisplayRetentionEvaluation.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDisplayRetentionEvaluation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuDisplayRetentionEvaluation, "mnuDisplayRetentionEvaluation")
    Me.mnuDisplayRetentionEvaluation.Name = "mnuDisplayRetentionEvaluation"
    '
    'mnuDisplayConductivityEvaluation
    '
    Me.mnuDisplayConductivityEvaluation.Checked = True
    Me.mnuDisplayConductivityEvaluation.CheckOnClick = True
    Me.mnuDisplayConductivityEvaluation.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDisplayConductivityEvaluation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuDisplayConductivityEvaluation, "mnuDisplayConductivityEvaluation")
    Me.mnuDisplayConductivityEvaluation.Name = "mnuDisplayConductivityEvaluation"
    '
    'mnuDisplayKThetaEvaluation
    '
    Me.mnuDisplayKThetaEvaluation.BackColor = System.Drawing.Color.Transparent
    resources.ApplyResources(Me.mnuDisplayKThetaEvaluation, "mnuDisplayKThetaEvaluation")
    Me.mnuDisplayKThetaEvaluation.Checked = True
    Me.mnuDisplayKThetaEvaluation.CheckOnClick = True
    Me.mnuDisplayKThetaEvaluation.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDisplayKThetaEvaluation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.mnuDisplayKThetaEvaluation.Name = "mnuDisplayKThetaEvaluation"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
    '
    'mnuShowLargeSplinePoints1
    '
    Me.mnuShowLargeSplinePoints1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuShowLargeSplinePoints1, "mnuShowLargeSplinePoints1")
    Me.mnuShowLargeSplinePoints1.Name = "mnuShowLargeSplinePoints1"
    '
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.Color.Transparent
    Me.Panel2.Controls.Add(Me.GroupBox11)
    Me.Panel2.Controls.Add(Me.mnuOptimizationparameterEvaluation2)
    Me.Panel2.Controls.Add(Me.gbCalculatedParameters)
    Me.Panel2.Controls.Add(Me.GroupBox7)
    Me.Panel2.Controls.Add(Me.GroupBox4)
    Me.Panel2.Controls.Add(Me.gbCalculationOfWaterContents)
    resources.ApplyResources(Me.Panel2, "Panel2")
    Me.Panel2.Name = "Panel2"
    Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
    '
    'GroupBox11
    '
    Me.GroupBox11.Controls.Add(Me.Panel5)
    resources.ApplyResources(Me.GroupBox11, "GroupBox11")
    Me.GroupBox11.Name = "GroupBox11"
    Me.HelpProvider1.SetShowHelp(Me.GroupBox11, CType(resources.GetObject("GroupBox11.ShowHelp"), Boolean))
    Me.GroupBox11.TabStop = False
    Me.ttCurve.SetToolTip(Me.GroupBox11, resources.GetString("GroupBox11.ToolTip"))
    Me.ttHelp.SetToolTip(Me.GroupBox11, resources.GetString("GroupBox11.ToolTip1"))
    '
    'Panel5
    '
    Me.Panel5.Controls.Add(Me.gridViewAddWP4)
    resources.ApplyResources(Me.Panel5, "Panel5")
    Me.Panel5.Name = "Panel5"
    Me.HelpProvider1.SetShowHelp(Me.Panel5, CType(resources.GetObject("Panel5.ShowHelp"), Boolean))
    '
    'gridViewAddWP4
    '
    Me.gridViewAddWP4.AllowUserToResizeColumns = False
    Me.gridViewAddWP4.AllowUserToResizeRows = False
    Me.gridViewAddWP4.BackgroundColor = System.Drawing.SystemColors.Window
    Me.gridViewAddWP4.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridViewAddWP4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
    Me.gridViewAddWP4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.gridViewAddWP4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column16, Me.Column17, Me.Column18, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn3, Me.Column19})
    Me.gridViewAddWP4.ContextMenuStrip = Me.cmsAddDataPointsWP4
    DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.gridViewAddWP4.DefaultCellStyle = DataGridViewCellStyle20
    resources.ApplyResources(Me.gridViewAddWP4, "gridViewAddWP4")
    Me.gridViewAddWP4.MultiSelect = False
    Me.gridViewAddWP4.Name = "gridViewAddWP4"
    DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridViewAddWP4.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
    Me.gridViewAddWP4.RowHeadersVisible = False
    Me.gridViewAddWP4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.HelpProvider1.SetShowHelp(Me.gridViewAddWP4, CType(resources.GetObject("gridViewAddWP4.ShowHelp"), Boolean))
    '
    'DataGridViewTextBoxColumn2
    '
    resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
    Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
    '
    'Column16
    '
    resources.ApplyResources(Me.Column16, "Column16")
    Me.Column16.Name = "Column16"
    '
    'Column17
    '
    resources.ApplyResources(Me.Column17, "Column17")
    Me.Column17.Name = "Column17"
    '
    'Column18
    '
    resources.ApplyResources(Me.Column18, "Column18")
    Me.Column18.Name = "Column18"
    '
    'DataGridViewTextBoxColumn4
    '
    resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
    Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
    '
    'DataGridViewTextBoxColumn3
    '
    resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
    Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
    Me.DataGridViewTextBoxColumn3.ReadOnly = True
    '
    'Column19
    '
    resources.ApplyResources(Me.Column19, "Column19")
    Me.Column19.Name = "Column19"
    Me.Column19.ReadOnly = True
    '
    'cmsAddDataPointsWP4
    '
    Me.cmsAddDataPointsWP4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddRowDataPointsWP4, Me.tsmiDeleteRowDataPointsWP4, Me.tsmiDeleteContentRowDataPointsWP4, Me.ToolStripSeparator9, Me.tsmiAddPointsFromFileWP4, Me.mnuAddPointsFromClipboardWP4})
    Me.cmsAddDataPointsWP4.Name = "cmsDatagridview"
    Me.HelpProvider1.SetShowHelp(Me.cmsAddDataPointsWP4, CType(resources.GetObject("cmsAddDataPointsWP4.ShowHelp"), Boolean))
    resources.ApplyResources(Me.cmsAddDataPointsWP4, "cmsAddDataPointsWP4")
    '
    'tsmiAddRowDataPointsWP4
    '
    Me.tsmiAddRowDataPointsWP4.Name = "tsmiAddRowDataPointsWP4"
    resources.ApplyResources(Me.tsmiAddRowDataPointsWP4, "tsmiAddRowDataPointsWP4")
    '
    'tsmiDeleteRowDataPointsWP4
    '
    Me.tsmiDeleteRowDataPointsWP4.Name = "tsmiDeleteRowDataPointsWP4"
    resources.ApplyResources(Me.tsmiDeleteRowDataPointsWP4, "tsmiDeleteRowDataPointsWP4")
    '
    'tsmiDeleteContentRowDataPointsWP4
    '
    Me.tsmiDeleteContentRowDataPointsWP4.Name = "tsmiDeleteContentRowDataPointsWP4"
    resources.ApplyResources(Me.tsmiDeleteContentRowDataPointsWP4, "tsmiDeleteContentRowDataPointsWP4")
    '
    'ToolStripSeparator9
    '
    Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
    resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
    '
    'tsmiAddPointsFromFileWP4
    '
    Me.tsmiAddPointsFromFileWP4.Name = "tsmiAddPointsFromFileWP4"
    resources.ApplyResources(Me.tsmiAddPointsFromFileWP4, "tsmiAddPointsFromFileWP4")
    '
    'mnuAddPointsFromClipboardWP4
    '
    Me.mnuAddPointsFromClipboardWP4.Name = "mnuAddPointsFromClipboardWP4"
    resources.ApplyResources(Me.mnuAddPointsFromClipboardWP4, "mnuAddPointsFromClipboardWP4")
    '
    'mnuOptimizationparameterEvaluation2
    '
    Me.mnuOptimizationparameterEvaluation2.Image = My.Resources.Resources.regler
    resources.ApplyResources(Me.mnuOptimizationparameterEvaluation2, "mnuOptimizationparameterEvaluation2")
    Me.mnuOptimizationparameterEvaluation2.Name = "mnuOptimizationparameterEvaluation2"
    Me.HelpProvider1.SetShowHelp(Me.mnuOptimizationparameterEvaluation2, CType(resources.GetObject("mnuOptimizationparameterEvaluation2.ShowHelp"), Boolean))
    Me.mnuOptimizationparameterEvaluation2.UseVisualStyleBackColor = True
    '
    'gbCalculatedParameters
    '
    Me.gbCalculatedParameters.Controls.Add(Me.txtSoilDryWeight)
    Me.gbCalculatedParameters.Controls.Add(Me.txtInitialWatercontent)
    Me.gbCalculatedParameters.Controls.Add(Me.txtDensity)
    Me.gbCalculatedParameters.Controls.Add(Me.lblDensity)
    Me.gbCalculatedParameters.Controls.Add(Me.lblSoilDryWeight)
    Me.gbCalculatedParameters.Controls.Add(Me.txtPorosity)
    Me.gbCalculatedParameters.Controls.Add(Me.lblInitialWatercontent)
    Me.gbCalculatedParameters.Controls.Add(Me.lblPorosity)
    resources.ApplyResources(Me.gbCalculatedParameters, "gbCalculatedParameters")
    Me.gbCalculatedParameters.Name = "gbCalculatedParameters"
    Me.HelpProvider1.SetShowHelp(Me.gbCalculatedParameters, CType(resources.GetObject("gbCalculatedParameters.ShowHelp"), Boolean))
    Me.gbCalculatedParameters.TabStop = False
    '
    'txtSoilDryWeight
    '
    resources.ApplyResources(Me.txtSoilDryWeight, "txtSoilDryWeight")
    Me.txtSoilDryWeight.Name = "txtSoilDryWeight"
    Me.txtSoilDryWeight.ShortcutsEnabled = False
    Me.HelpProvider1.SetShowHelp(Me.txtSoilDryWeight, CType(resources.GetObject("txtSoilDryWeight.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.txtSoilDryWeight, resources.GetString("txtSoilDryWeight.ToolTip"))
    Me.ttHelp.SetToolTip(Me.txtSoilDryWeight, resources.GetString("txtSoilDryWeight.ToolTip1"))
    '
    'txtInitialWatercontent
    '
    resources.ApplyResources(Me.txtInitialWatercontent, "txtInitialWatercontent")
    Me.txtInitialWatercontent.Name = "txtInitialWatercontent"
    Me.txtInitialWatercontent.ShortcutsEnabled = False
    Me.HelpProvider1.SetShowHelp(Me.txtInitialWatercontent, CType(resources.GetObject("txtInitialWatercontent.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.txtInitialWatercontent, resources.GetString("txtInitialWatercontent.ToolTip"))
    Me.ttHelp.SetToolTip(Me.txtInitialWatercontent, resources.GetString("txtInitialWatercontent.ToolTip1"))
    '
    'txtDensity
    '
    resources.ApplyResources(Me.txtDensity, "txtDensity")
    Me.txtDensity.Name = "txtDensity"
    Me.txtDensity.ShortcutsEnabled = False
    Me.HelpProvider1.SetShowHelp(Me.txtDensity, CType(resources.GetObject("txtDensity.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.txtDensity, resources.GetString("txtDensity.ToolTip"))
    Me.ttHelp.SetToolTip(Me.txtDensity, resources.GetString("txtDensity.ToolTip1"))
    '
    'lblDensity
    '
    resources.ApplyResources(Me.lblDensity, "lblDensity")
    Me.lblDensity.Name = "lblDensity"
    Me.HelpProvider1.SetShowHelp(Me.lblDensity, CType(resources.GetObject("lblDensity.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.lblDensity, resources.GetString("lblDensity.ToolTip"))
    Me.ttHelp.SetToolTip(Me.lblDensity, resources.GetString("lblDensity.ToolTip1"))
    '
    'lblSoilDryWeight
    '
    resources.ApplyResources(Me.lblSoilDryWeight, "lblSoilDryWeight")
    Me.lblSoilDryWeight.Name = "lblSoilDryWeight"
    Me.HelpProvider1.SetShowHelp(Me.lblSoilDryWeight, CType(resources.GetObject("lblSoilDryWeight.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.lblSoilDryWeight, resources.GetString("lblSoilDryWeight.ToolTip"))
    Me.ttHelp.SetToolTip(Me.lblSoilDryWeight, resources.GetString("lblSoilDryWeight.ToolTip1"))
    '
    'txtPorosity
    '
    resources.ApplyResources(Me.txtPorosity, "txtPorosity")
    Me.txtPorosity.Name = "txtPorosity"
    Me.txtPorosity.ShortcutsEnabled = False
    Me.HelpProvider1.SetShowHelp(Me.txtPorosity, CType(resources.GetObject("txtPorosity.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.txtPorosity, resources.GetString("txtPorosity.ToolTip"))
    Me.ttHelp.SetToolTip(Me.txtPorosity, resources.GetString("txtPorosity.ToolTip1"))
    '
    'lblInitialWatercontent
    '
    resources.ApplyResources(Me.lblInitialWatercontent, "lblInitialWatercontent")
    Me.lblInitialWatercontent.Name = "lblInitialWatercontent"
    Me.HelpProvider1.SetShowHelp(Me.lblInitialWatercontent, CType(resources.GetObject("lblInitialWatercontent.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.lblInitialWatercontent, resources.GetString("lblInitialWatercontent.ToolTip"))
    Me.ttHelp.SetToolTip(Me.lblInitialWatercontent, resources.GetString("lblInitialWatercontent.ToolTip1"))
    '
    'lblPorosity
    '
    resources.ApplyResources(Me.lblPorosity, "lblPorosity")
    Me.lblPorosity.Name = "lblPorosity"
    Me.HelpProvider1.SetShowHelp(Me.lblPorosity, CType(resources.GetObject("lblPorosity.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.lblPorosity, resources.GetString("lblPorosity.ToolTip"))
    Me.ttHelp.SetToolTip(Me.lblPorosity, resources.GetString("lblPorosity.ToolTip1"))
    '
    'GroupBox7
    '
    Me.GroupBox7.Controls.Add(Me.gridViewAddConductivity)
    resources.ApplyResources(Me.GroupBox7, "GroupBox7")
    Me.GroupBox7.Name = "GroupBox7"
    Me.HelpProvider1.SetShowHelp(Me.GroupBox7, CType(resources.GetObject("GroupBox7.ShowHelp"), Boolean))
    Me.GroupBox7.TabStop = False
    Me.ttCurve.SetToolTip(Me.GroupBox7, resources.GetString("GroupBox7.ToolTip"))
    Me.ttHelp.SetToolTip(Me.GroupBox7, resources.GetString("GroupBox7.ToolTip1"))
    '
    'gridViewAddConductivity
    '
    Me.gridViewAddConductivity.AllowUserToDeleteRows = False
    Me.gridViewAddConductivity.BackgroundColor = System.Drawing.SystemColors.Window
    Me.gridViewAddConductivity.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridViewAddConductivity.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
    resources.ApplyResources(Me.gridViewAddConductivity, "gridViewAddConductivity")
    Me.gridViewAddConductivity.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column12, Me.Column13, Me.cWeightK})
    Me.gridViewAddConductivity.ContextMenuStrip = Me.cmsAddDataPointsConductivity
    DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle23.NullValue = Nothing
    DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.gridViewAddConductivity.DefaultCellStyle = DataGridViewCellStyle23
    Me.gridViewAddConductivity.MultiSelect = False
    Me.gridViewAddConductivity.Name = "gridViewAddConductivity"
    DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridViewAddConductivity.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
    Me.gridViewAddConductivity.RowHeadersVisible = False
    Me.gridViewAddConductivity.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.HelpProvider1.SetShowHelp(Me.gridViewAddConductivity, CType(resources.GetObject("gridViewAddConductivity.ShowHelp"), Boolean))
    '
    'Column12
    '
    resources.ApplyResources(Me.Column12, "Column12")
    Me.Column12.Name = "Column12"
    '
    'Column13
    '
    resources.ApplyResources(Me.Column13, "Column13")
    Me.Column13.Name = "Column13"
    '
    'cWeightK
    '
    resources.ApplyResources(Me.cWeightK, "cWeightK")
    Me.cWeightK.Name = "cWeightK"
    '
    'cmsAddDataPointsConductivity
    '
    Me.cmsAddDataPointsConductivity.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddRowDataPointsConductivity, Me.tsmiDeleteRowDataPointsConductivity, Me.tsmiDeleteContentRowDataPointsConductivity, Me.ToolStripSeparator8, Me.tsmiAddPointsFromFileConductivity, Me.mnuAddPointsFromClipboardConductivity})
    Me.cmsAddDataPointsConductivity.Name = "cmsDatagridview"
    Me.HelpProvider1.SetShowHelp(Me.cmsAddDataPointsConductivity, CType(resources.GetObject("cmsAddDataPointsConductivity.ShowHelp"), Boolean))
    resources.ApplyResources(Me.cmsAddDataPointsConductivity, "cmsAddDataPointsConductivity")
    '
    'tsmiAddRowDataPointsConductivity
    '
    Me.tsmiAddRowDataPointsConductivity.Name = "tsmiAddRowDataPointsConductivity"
    resources.ApplyResources(Me.tsmiAddRowDataPointsConductivity, "tsmiAddRowDataPointsConductivity")
    '
    'tsmiDeleteRowDataPointsConductivity
    '
    Me.tsmiDeleteRowDataPointsConductivity.Name = "tsmiDeleteRowDataPointsConductivity"
    resources.ApplyResources(Me.tsmiDeleteRowDataPointsConductivity, "tsmiDeleteRowDataPointsConductivity")
    '
    'tsmiDeleteContentRowDataPointsConductivity
    '
    Me.tsmiDeleteContentRowDataPointsConductivity.Name = "tsmiDeleteContentRowDataPointsConductivity"
    resources.ApplyResources(Me.tsmiDeleteContentRowDataPointsConductivity, "tsmiDeleteContentRowDataPointsConductivity")
    '
    'ToolStripSeparator8
    '
    Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
    resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
    '
    'tsmiAddPointsFromFileConductivity
    '
    Me.tsmiAddPointsFromFileConductivity.Name = "tsmiAddPointsFromFileConductivity"
    resources.ApplyResources(Me.tsmiAddPointsFromFileConductivity, "tsmiAddPointsFromFileConductivity")
    '
    'mnuAddPointsFromClipboardConductivity
    '
    Me.mnuAddPointsFromClipboardConductivity.Name = "mnuAddPointsFromClipboardConductivity"
    resources.ApplyResources(Me.mnuAddPointsFromClipboardConductivity, "mnuAddPointsFromClipboardConductivity")
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.Panel4)
    resources.ApplyResources(Me.GroupBox4, "GroupBox4")
    Me.GroupBox4.Name = "GroupBox4"
    Me.HelpProvider1.SetShowHelp(Me.GroupBox4, CType(resources.GetObject("GroupBox4.ShowHelp"), Boolean))
    Me.GroupBox4.TabStop = False
    Me.ttCurve.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
    Me.ttHelp.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip1"))
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.gridViewAddRetention)
    resources.ApplyResources(Me.Panel4, "Panel4")
    Me.Panel4.Name = "Panel4"
    Me.HelpProvider1.SetShowHelp(Me.Panel4, CType(resources.GetObject("Panel4.ShowHelp"), Boolean))
    '
    'gridViewAddRetention
    '
    Me.gridViewAddRetention.AllowUserToResizeColumns = False
    Me.gridViewAddRetention.AllowUserToResizeRows = False
    Me.gridViewAddRetention.BackgroundColor = System.Drawing.SystemColors.Window
    Me.gridViewAddRetention.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridViewAddRetention.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
    resources.ApplyResources(Me.gridViewAddRetention, "gridViewAddRetention")
    Me.gridViewAddRetention.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cpF, Me.cWaterContent, Me.cWeightpF})
    Me.gridViewAddRetention.ContextMenuStrip = Me.cmsAddDataPointsRetention
    DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.gridViewAddRetention.DefaultCellStyle = DataGridViewCellStyle26
    Me.gridViewAddRetention.MultiSelect = False
    Me.gridViewAddRetention.Name = "gridViewAddRetention"
    DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridViewAddRetention.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
    Me.gridViewAddRetention.RowHeadersVisible = False
    Me.gridViewAddRetention.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.HelpProvider1.SetShowHelp(Me.gridViewAddRetention, CType(resources.GetObject("gridViewAddRetention.ShowHelp"), Boolean))
    '
    'cpF
    '
    resources.ApplyResources(Me.cpF, "cpF")
    Me.cpF.Name = "cpF"
    '
    'cWaterContent
    '
    resources.ApplyResources(Me.cWaterContent, "cWaterContent")
    Me.cWaterContent.Name = "cWaterContent"
    '
    'cWeightpF
    '
    resources.ApplyResources(Me.cWeightpF, "cWeightpF")
    Me.cWeightpF.Name = "cWeightpF"
    '
    'cmsAddDataPointsRetention
    '
    Me.cmsAddDataPointsRetention.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddRowDataPointsRetention, Me.tsmiDeleteRowDataPointsRetention, Me.tsmiDeleteContentRowDataPointsRetention, Me.ToolStripSeparator5, Me.tsmiAddPointsFromFileRetention, Me.mnuAddPointsFromClipboardRetention})
    Me.cmsAddDataPointsRetention.Name = "cmsDatagridview"
    Me.HelpProvider1.SetShowHelp(Me.cmsAddDataPointsRetention, CType(resources.GetObject("cmsAddDataPointsRetention.ShowHelp"), Boolean))
    resources.ApplyResources(Me.cmsAddDataPointsRetention, "cmsAddDataPointsRetention")
    '
    'tsmiAddRowDataPointsRetention
    '
    Me.tsmiAddRowDataPointsRetention.Name = "tsmiAddRowDataPointsRetention"
    resources.ApplyResources(Me.tsmiAddRowDataPointsRetention, "tsmiAddRowDataPointsRetention")
    '
    'tsmiDeleteRowDataPointsRetention
    '
    Me.tsmiDeleteRowDataPointsRetention.Name = "tsmiDeleteRowDataPointsRetention"
    resources.ApplyResources(Me.tsmiDeleteRowDataPointsRetention, "tsmiDeleteRowDataPointsRetention")
    '
    'tsmiDeleteContentRowDataPointsRetention
    '
    Me.tsmiDeleteContentRowDataPointsRetention.Name = "tsmiDeleteContentRowDataPointsRetention"
    resources.ApplyResources(Me.tsmiDeleteContentRowDataPointsRetention, "tsmiDeleteContentRowDataPointsRetention")
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
    '
    'tsmiAddPointsFromFileRetention
    '
    Me.tsmiAddPointsFromFileRetention.Name = "tsmiAddPointsFromFileRetention"
    resources.ApplyResources(Me.tsmiAddPointsFromFileRetention, "tsmiAddPointsFromFileRetention")
    '
    'mnuAddPointsFromClipboardRetention
    '
    Me.mnuAddPointsFromClipboardRetention.Name = "mnuAddPointsFromClipboardRetention"
    resources.ApplyResources(Me.mnuAddPointsFromClipboardRetention, "mnuAddPointsFromClipboardRetention")
    '
    'gbCalculationOfWaterContents
    '
    Me.gbCalculationOfWaterContents.Controls.Add(Me.rbFromGivenInitialWaterContent)
    Me.gbCalculationOfWaterContents.Controls.Add(Me.rbFromDrySoilWeight)
    Me.gbCalculationOfWaterContents.Controls.Add(Me.txtInitialWatercontent_Edit)
    Me.gbCalculationOfWaterContents.Controls.Add(Me.txtSoilDryWeight_Edit)
    Me.gbCalculationOfWaterContents.Controls.Add(Me.rbAutomatically)
    resources.ApplyResources(Me.gbCalculationOfWaterContents, "gbCalculationOfWaterContents")
    Me.gbCalculationOfWaterContents.Name = "gbCalculationOfWaterContents"
    Me.HelpProvider1.SetShowHelp(Me.gbCalculationOfWaterContents, CType(resources.GetObject("gbCalculationOfWaterContents.ShowHelp"), Boolean))
    Me.gbCalculationOfWaterContents.TabStop = False
    '
    'rbFromGivenInitialWaterContent
    '
    resources.ApplyResources(Me.rbFromGivenInitialWaterContent, "rbFromGivenInitialWaterContent")
    Me.rbFromGivenInitialWaterContent.Name = "rbFromGivenInitialWaterContent"
    Me.HelpProvider1.SetShowHelp(Me.rbFromGivenInitialWaterContent, CType(resources.GetObject("rbFromGivenInitialWaterContent.ShowHelp"), Boolean))
    Me.rbFromGivenInitialWaterContent.Tag = ""
    Me.ttHelp.SetToolTip(Me.rbFromGivenInitialWaterContent, resources.GetString("rbFromGivenInitialWaterContent.ToolTip"))
    Me.ttCurve.SetToolTip(Me.rbFromGivenInitialWaterContent, resources.GetString("rbFromGivenInitialWaterContent.ToolTip1"))
    Me.rbFromGivenInitialWaterContent.UseVisualStyleBackColor = True
    '
    'rbFromDrySoilWeight
    '
    resources.ApplyResources(Me.rbFromDrySoilWeight, "rbFromDrySoilWeight")
    Me.rbFromDrySoilWeight.Name = "rbFromDrySoilWeight"
    Me.HelpProvider1.SetShowHelp(Me.rbFromDrySoilWeight, CType(resources.GetObject("rbFromDrySoilWeight.ShowHelp"), Boolean))
    Me.rbFromDrySoilWeight.Tag = ""
    Me.ttHelp.SetToolTip(Me.rbFromDrySoilWeight, resources.GetString("rbFromDrySoilWeight.ToolTip"))
    Me.ttCurve.SetToolTip(Me.rbFromDrySoilWeight, resources.GetString("rbFromDrySoilWeight.ToolTip1"))
    Me.rbFromDrySoilWeight.UseVisualStyleBackColor = True
    '
    'txtInitialWatercontent_Edit
    '
    resources.ApplyResources(Me.txtInitialWatercontent_Edit, "txtInitialWatercontent_Edit")
    Me.txtInitialWatercontent_Edit.Name = "txtInitialWatercontent_Edit"
    Me.txtInitialWatercontent_Edit.ShortcutsEnabled = False
    Me.HelpProvider1.SetShowHelp(Me.txtInitialWatercontent_Edit, CType(resources.GetObject("txtInitialWatercontent_Edit.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.txtInitialWatercontent_Edit, resources.GetString("txtInitialWatercontent_Edit.ToolTip"))
    Me.ttHelp.SetToolTip(Me.txtInitialWatercontent_Edit, resources.GetString("txtInitialWatercontent_Edit.ToolTip1"))
    '
    'txtSoilDryWeight_Edit
    '
    resources.ApplyResources(Me.txtSoilDryWeight_Edit, "txtSoilDryWeight_Edit")
    Me.txtSoilDryWeight_Edit.Name = "txtSoilDryWeight_Edit"
    Me.txtSoilDryWeight_Edit.ShortcutsEnabled = False
    Me.HelpProvider1.SetShowHelp(Me.txtSoilDryWeight_Edit, CType(resources.GetObject("txtSoilDryWeight_Edit.ShowHelp"), Boolean))
    Me.ttCurve.SetToolTip(Me.txtSoilDryWeight_Edit, resources.GetString("txtSoilDryWeight_Edit.ToolTip"))
    Me.ttHelp.SetToolTip(Me.txtSoilDryWeight_Edit, resources.GetString("txtSoilDryWeight_Edit.ToolTip1"))
    '
    'rbAutomatically
    '
    resources.ApplyResources(Me.rbAutomatically, "rbAutomatically")
    Me.rbAutomatically.Checked = True
    Me.rbAutomatically.Name = "rbAutomatically"
    Me.HelpProvider1.SetShowHelp(Me.rbAutomatically, CType(resources.GetObject("rbAutomatically.ShowHelp"), Boolean))
    Me.rbAutomatically.TabStop = True
    Me.rbAutomatically.Tag = ""
    Me.ttHelp.SetToolTip(Me.rbAutomatically, resources.GetString("rbAutomatically.ToolTip"))
    Me.ttCurve.SetToolTip(Me.rbAutomatically, resources.GetString("rbAutomatically.ToolTip1"))
    Me.rbAutomatically.UseVisualStyleBackColor = True
    '
    'tsEvaluation
    '
    Me.tsEvaluation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.tsEvaluation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdate_Evaluation, Me.mnuSeparator2_Evaluation, Me.mnuOptimizationparameterEvaluation, Me.mnuSeparator1_Evaluation})
    resources.ApplyResources(Me.tsEvaluation, "tsEvaluation")
    Me.tsEvaluation.Name = "tsEvaluation"
    Me.HelpProvider1.SetShowHelp(Me.tsEvaluation, CType(resources.GetObject("tsEvaluation.ShowHelp"), Boolean))
    '
    'mnuUpdate_Evaluation
    '
    Me.mnuUpdate_Evaluation.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    resources.ApplyResources(Me.mnuUpdate_Evaluation, "mnuUpdate_Evaluation")
    Me.mnuUpdate_Evaluation.Name = "mnuUpdate_Evaluation"
    '
    'mnuSeparator2_Evaluation
    '
    Me.mnuSeparator2_Evaluation.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.mnuSeparator2_Evaluation.Name = "mnuSeparator2_Evaluation"
    resources.ApplyResources(Me.mnuSeparator2_Evaluation, "mnuSeparator2_Evaluation")
    '
    'mnuOptimizationparameterEvaluation
    '
    Me.mnuOptimizationparameterEvaluation.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.mnuOptimizationparameterEvaluation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuOptimizationparameterEvaluation, "mnuOptimizationparameterEvaluation")
    Me.mnuOptimizationparameterEvaluation.Name = "mnuOptimizationparameterEvaluation"
    '
    'mnuSeparator1_Evaluation
    '
    Me.mnuSeparator1_Evaluation.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.mnuSeparator1_Evaluation.Name = "mnuSeparator1_Evaluation"
    resources.ApplyResources(Me.mnuSeparator1_Evaluation, "mnuSeparator1_Evaluation")
    '
    'spChartFirstEvaluation
    '
    resources.ApplyResources(Me.spChartFirstEvaluation, "spChartFirstEvaluation")
    Me.spChartFirstEvaluation.BackColor = System.Drawing.SystemColors.Control
    Me.spChartFirstEvaluation.Name = "spChartFirstEvaluation"
    '
    'spChartFirstEvaluation.Panel1
    '
    Me.spChartFirstEvaluation.Panel1.BackColor = System.Drawing.Color.Transparent
    Me.spChartFirstEvaluation.Panel1.Controls.Add(Me.RetentionResultCurve1)
    Me.HelpProvider1.SetShowHelp(Me.spChartFirstEvaluation.Panel1, CType(resources.GetObject("spChartFirstEvaluation.Panel1.ShowHelp"), Boolean))
    '
    'spChartFirstEvaluation.Panel2
    '
    Me.spChartFirstEvaluation.Panel2.BackColor = System.Drawing.Color.Transparent
    Me.spChartFirstEvaluation.Panel2.Controls.Add(Me.spChartSecondeEvaluation)
    Me.HelpProvider1.SetShowHelp(Me.spChartFirstEvaluation.Panel2, CType(resources.GetObject("spChartFirstEvaluation.Panel2.ShowHelp"), Boolean))
    Me.HelpProvider1.SetShowHelp(Me.spChartFirstEvaluation, CType(resources.GetObject("spChartFirstEvaluation.ShowHelp"), Boolean))
    '
    'RetentionResultCurve1
    '
    resources.ApplyResources(Me.RetentionResultCurve1, "RetentionResultCurve1")
    Me.RetentionResultCurve1.Name = "RetentionResultCurve1"
    Me.HelpProvider1.SetShowHelp(Me.RetentionResultCurve1, CType(resources.GetObject("RetentionResultCurve1.ShowHelp"), Boolean))
    '
    'spChartSecondeEvaluation
    '
    Me.spChartSecondeEvaluation.BackColor = System.Drawing.SystemColors.Control
    resources.ApplyResources(Me.spChartSecondeEvaluation, "spChartSecondeEvaluation")
    Me.spChartSecondeEvaluation.Name = "spChartSecondeEvaluation"
    '
    'spChartSecondeEvaluation.Panel1
    '
    Me.spChartSecondeEvaluation.Panel1.BackColor = System.Drawing.Color.Transparent
    Me.spChartSecondeEvaluation.Panel1.Controls.Add(Me.ConductivityResultCurve1)
    Me.HelpProvider1.SetShowHelp(Me.spChartSecondeEvaluation.Panel1, CType(resources.GetObject("spChartSecondeEvaluation.Panel1.ShowHelp"), Boolean))
    '
    'spChartSecondeEvaluation.Panel2
    '
    Me.spChartSecondeEvaluation.Panel2.BackColor = System.Drawing.Color.Transparent
    Me.spChartSecondeEvaluation.Panel2.Controls.Add(Me.KThetaResultCurve1)
    Me.HelpProvider1.SetShowHelp(Me.spChartSecondeEvaluation.Panel2, CType(resources.GetObject("spChartSecondeEvaluation.Panel2.ShowHelp"), Boolean))
    Me.HelpProvider1.SetShowHelp(Me.spChartSecondeEvaluation, CType(resources.GetObject("spChartSecondeEvaluation.ShowHelp"), Boolean))
    '
    'ConductivityResultCurve1
    '
    resources.ApplyResources(Me.ConductivityResultCurve1, "ConductivityResultCurve1")
    Me.ConductivityResultCurve1.Name = "ConductivityResultCurve1"
    Me.HelpProvider1.SetShowHelp(Me.ConductivityResultCurve1, CType(resources.GetObject("ConductivityResultCurve1.ShowHelp"), Boolean))
    '
    'KThetaResultCurve1
    '
    resources.ApplyResources(Me.KThetaResultCurve1, "KThetaResultCurve1")
    Me.KThetaResultCurve1.Name = "KThetaResultCurve1"
    Me.HelpProvider1.SetShowHelp(Me.KThetaResultCurve1, CType(resources.GetObject("KThetaResultCurve1.ShowHelp"), Boolean))
    '
    'tabFitting
    '
    Me.tabFitting.Controls.Add(Me.tsFittingCharts)
    Me.tabFitting.Controls.Add(Me.Panel3)
    Me.tabFitting.Controls.Add(Me.spChartFirstFitting)
    Me.tabFitting.Controls.Add(Me.tsFitting)
    resources.ApplyResources(Me.tabFitting, "tabFitting")
    Me.tabFitting.Name = "tabFitting"
    Me.HelpProvider1.SetShowHelp(Me.tabFitting, CType(resources.GetObject("tabFitting.ShowHelp"), Boolean))
    Me.tabFitting.UseVisualStyleBackColor = True
    '
    'tsFittingCharts
    '
    Me.tsFittingCharts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.tsFittingCharts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayRetentionFitting, Me.mnuDisplayConductivityFitting, Me.mnuDisplayKThetaFitting, Me.tssDisplayKThetaFitting, Me.mnuShowLargeSplinePoints2})
    resources.ApplyResources(Me.tsFittingCharts, "tsFittingCharts")
    Me.tsFittingCharts.Name = "tsFittingCharts"
    Me.HelpProvider1.SetShowHelp(Me.tsFittingCharts, CType(resources.GetObject("tsFittingCharts.ShowHelp"), Boolean))
    '
    'mnuDisplayRetentionFitting
    '
    Me.mnuDisplayRetentionFitting.Checked = True
    Me.mnuDisplayRetentionFitting.CheckOnClick = True
    Me.mnuDisplayRetentionFitting.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDisplayRetentionFitting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuDisplayRetentionFitting, "mnuDisplayRetentionFitting")
    Me.mnuDisplayRetentionFitting.Name = "mnuDisplayRetentionFitting"
    '
    'mnuDisplayConductivityFitting
    '
    Me.mnuDisplayConductivityFitting.Checked = True
    Me.mnuDisplayConductivityFitting.CheckOnClick = True
    Me.mnuDisplayConductivityFitting.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDisplayConductivityFitting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuDisplayConductivityFitting, "mnuDisplayConductivityFitting")
    Me.mnuDisplayConductivityFitting.Name = "mnuDisplayConductivityFitting"
    '
    'mnuDisplayKThetaFitting
    '
    Me.mnuDisplayKThetaFitting.BackColor = System.Drawing.Color.Transparent
    resources.ApplyResources(Me.mnuDisplayKThetaFitting, "mnuDisplayKThetaFitting")
    Me.mnuDisplayKThetaFitting.Checked = True
    Me.mnuDisplayKThetaFitting.CheckOnClick = True
    Me.mnuDisplayKThetaFitting.CheckState = System.Windows.Forms.CheckState.Checked
    Me.mnuDisplayKThetaFitting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.mnuDisplayKThetaFitting.Name = "mnuDisplayKThetaFitting"
    '
    'tssDisplayKThetaFitting
    '
    Me.tssDisplayKThetaFitting.Name = "tssDisplayKThetaFitting"
    resources.ApplyResources(Me.tssDisplayKThetaFitting, "tssDisplayKThetaFitting")
    '
    'mnuShowLargeSplinePoints2
    '
    Me.mnuShowLargeSplinePoints2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.mnuShowLargeSplinePoints2, "mnuShowLargeSplinePoints2")
    Me.mnuShowLargeSplinePoints2.Name = "mnuShowLargeSplinePoints2"
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.cmdPARUNCERT)
    Me.Panel3.Controls.Add(Me.mnuOptimizationparameterFitting2)
    Me.Panel3.Controls.Add(Me.cmdFitting2)
    Me.Panel3.Controls.Add(Me.gbFieldCapacity)
    Me.Panel3.Controls.Add(Me.GroupBox9)
    Me.Panel3.Controls.Add(Me.cmdCorrelationMatrix)
    Me.Panel3.Controls.Add(Me.gbModelDescription)
    Me.Panel3.Controls.Add(Me.gbStatisticalAnalysis)
    Me.Panel3.Controls.Add(Me.GroupBox2)
    Me.Panel3.Controls.Add(Me.GroupBox1)
    resources.ApplyResources(Me.Panel3, "Panel3")
    Me.Panel3.Name = "Panel3"
    Me.HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
    '
    'cmdPARUNCERT
    '
    Me.cmdPARUNCERT.Image = My.Resources.Resources.kurve
    resources.ApplyResources(Me.cmdPARUNCERT, "cmdPARUNCERT")
    Me.cmdPARUNCERT.Name = "cmdPARUNCERT"
    Me.HelpProvider1.SetShowHelp(Me.cmdPARUNCERT, CType(resources.GetObject("cmdPARUNCERT.ShowHelp"), Boolean))
    Me.cmdPARUNCERT.UseVisualStyleBackColor = True
    '
    'mnuOptimizationparameterFitting2
    '
    resources.ApplyResources(Me.mnuOptimizationparameterFitting2, "mnuOptimizationparameterFitting2")
    Me.mnuOptimizationparameterFitting2.Image = My.Resources.Resources.regler
    Me.mnuOptimizationparameterFitting2.Name = "mnuOptimizationparameterFitting2"
    Me.HelpProvider1.SetShowHelp(Me.mnuOptimizationparameterFitting2, CType(resources.GetObject("mnuOptimizationparameterFitting2.ShowHelp"), Boolean))
    Me.mnuOptimizationparameterFitting2.UseVisualStyleBackColor = True
    '
    'cmdFitting2
    '
    Me.cmdFitting2.Image = My.Resources.Resources.fitting2
    resources.ApplyResources(Me.cmdFitting2, "cmdFitting2")
    Me.cmdFitting2.Name = "cmdFitting2"
    Me.HelpProvider1.SetShowHelp(Me.cmdFitting2, CType(resources.GetObject("cmdFitting2.ShowHelp"), Boolean))
    Me.cmdFitting2.UseVisualStyleBackColor = True
    '
    'gbFieldCapacity
    '
    Me.gbFieldCapacity.Controls.Add(Me.lblWCPAW2hPa)
    Me.gbFieldCapacity.Controls.Add(Me.Label6)
    Me.gbFieldCapacity.Controls.Add(Me.Label17)
    Me.gbFieldCapacity.Controls.Add(Me.lblWCPAWhPa)
    Me.gbFieldCapacity.Controls.Add(Me.Label12)
    Me.gbFieldCapacity.Controls.Add(Me.lblWCPWPhPa)
    Me.gbFieldCapacity.Controls.Add(Me.Label8)
    Me.gbFieldCapacity.Controls.Add(Me.lblWC330hPa)
    Me.gbFieldCapacity.Controls.Add(Me.Label5)
    Me.gbFieldCapacity.Controls.Add(Me.lblWC60hPa)
    resources.ApplyResources(Me.gbFieldCapacity, "gbFieldCapacity")
    Me.gbFieldCapacity.Name = "gbFieldCapacity"
    Me.HelpProvider1.SetShowHelp(Me.gbFieldCapacity, CType(resources.GetObject("gbFieldCapacity.ShowHelp"), Boolean))
    Me.gbFieldCapacity.TabStop = False
    '
    'lblWCPAW2hPa
    '
    resources.ApplyResources(Me.lblWCPAW2hPa, "lblWCPAW2hPa")
    Me.lblWCPAW2hPa.Name = "lblWCPAW2hPa"
    Me.HelpProvider1.SetShowHelp(Me.lblWCPAW2hPa, CType(resources.GetObject("lblWCPAW2hPa.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.lblWCPAW2hPa, resources.GetString("lblWCPAW2hPa.ToolTip"))
    '
    'Label6
    '
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.Name = "Label6"
    Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
    '
    'Label17
    '
    resources.ApplyResources(Me.Label17, "Label17")
    Me.Label17.Name = "Label17"
    Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
    '
    'lblWCPAWhPa
    '
    resources.ApplyResources(Me.lblWCPAWhPa, "lblWCPAWhPa")
    Me.lblWCPAWhPa.Name = "lblWCPAWhPa"
    Me.HelpProvider1.SetShowHelp(Me.lblWCPAWhPa, CType(resources.GetObject("lblWCPAWhPa.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.lblWCPAWhPa, resources.GetString("lblWCPAWhPa.ToolTip"))
    '
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.Name = "Label12"
    Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
    '
    'lblWCPWPhPa
    '
    resources.ApplyResources(Me.lblWCPWPhPa, "lblWCPWPhPa")
    Me.lblWCPWPhPa.Name = "lblWCPWPhPa"
    Me.HelpProvider1.SetShowHelp(Me.lblWCPWPhPa, CType(resources.GetObject("lblWCPWPhPa.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.lblWCPWPhPa, resources.GetString("lblWCPWPhPa.ToolTip"))
    '
    'Label8
    '
    resources.ApplyResources(Me.Label8, "Label8")
    Me.Label8.Name = "Label8"
    Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
    '
    'lblWC330hPa
    '
    resources.ApplyResources(Me.lblWC330hPa, "lblWC330hPa")
    Me.lblWC330hPa.Name = "lblWC330hPa"
    Me.HelpProvider1.SetShowHelp(Me.lblWC330hPa, CType(resources.GetObject("lblWC330hPa.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.lblWC330hPa, resources.GetString("lblWC330hPa.ToolTip"))
    '
    'Label5
    '
    resources.ApplyResources(Me.Label5, "Label5")
    Me.Label5.Name = "Label5"
    Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
    '
    'lblWC60hPa
    '
    resources.ApplyResources(Me.lblWC60hPa, "lblWC60hPa")
    Me.lblWC60hPa.Name = "lblWC60hPa"
    Me.HelpProvider1.SetShowHelp(Me.lblWC60hPa, CType(resources.GetObject("lblWC60hPa.ShowHelp"), Boolean))
    Me.ttHelp.SetToolTip(Me.lblWC60hPa, resources.GetString("lblWC60hPa.ToolTip"))
    '
    'GroupBox9
    '
    Me.GroupBox9.Controls.Add(Me.dgvModelSelection)
    resources.ApplyResources(Me.GroupBox9, "GroupBox9")
    Me.GroupBox9.Name = "GroupBox9"
    Me.HelpProvider1.SetShowHelp(Me.GroupBox9, CType(resources.GetObject("GroupBox9.ShowHelp"), Boolean))
    Me.GroupBox9.TabStop = False
    '
    'dgvModelSelection
    '
    Me.dgvModelSelection.AllowUserToAddRows = False
    Me.dgvModelSelection.AllowUserToDeleteRows = False
    Me.dgvModelSelection.AllowUserToResizeColumns = False
    Me.dgvModelSelection.AllowUserToResizeRows = False
    Me.dgvModelSelection.BackgroundColor = System.Drawing.SystemColors.Window
    Me.dgvModelSelection.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.dgvModelSelection.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
    Me.dgvModelSelection.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvModelSelection.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
    Me.dgvModelSelection.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvModelSelection.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column15, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewCheckBoxColumn5})
    DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvModelSelection.DefaultCellStyle = DataGridViewCellStyle29
    resources.ApplyResources(Me.dgvModelSelection, "dgvModelSelection")
    Me.dgvModelSelection.Name = "dgvModelSelection"
    DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvModelSelection.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
    Me.dgvModelSelection.RowHeadersVisible = False
    '
    'Column15
    '
    Me.Column15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    resources.ApplyResources(Me.Column15, "Column15")
    Me.Column15.Name = "Column15"
    Me.Column15.ReadOnly = True
    Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'DataGridViewCheckBoxColumn2
    '
    resources.ApplyResources(Me.DataGridViewCheckBoxColumn2, "DataGridViewCheckBoxColumn2")
    Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
    Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'DataGridViewCheckBoxColumn3
    '
    resources.ApplyResources(Me.DataGridViewCheckBoxColumn3, "DataGridViewCheckBoxColumn3")
    Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
    Me.DataGridViewCheckBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'DataGridViewCheckBoxColumn4
    '
    resources.ApplyResources(Me.DataGridViewCheckBoxColumn4, "DataGridViewCheckBoxColumn4")
    Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
    Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'DataGridViewCheckBoxColumn5
    '
    resources.ApplyResources(Me.DataGridViewCheckBoxColumn5, "DataGridViewCheckBoxColumn5")
    Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
    Me.DataGridViewCheckBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'cmdCorrelationMatrix
    '
    Me.cmdCorrelationMatrix.Image = My.Resources.Resources.punkte
    resources.ApplyResources(Me.cmdCorrelationMatrix, "cmdCorrelationMatrix")
    Me.cmdCorrelationMatrix.Name = "cmdCorrelationMatrix"
    Me.HelpProvider1.SetShowHelp(Me.cmdCorrelationMatrix, CType(resources.GetObject("cmdCorrelationMatrix.ShowHelp"), Boolean))
    Me.cmdCorrelationMatrix.Tag = "    "
    Me.cmdCorrelationMatrix.UseVisualStyleBackColor = True
    '
    'gbModelDescription
    '
    Me.gbModelDescription.Controls.Add(Me.pbModelDescription)
    Me.gbModelDescription.Controls.Add(Me.lblModelDescription)
    resources.ApplyResources(Me.gbModelDescription, "gbModelDescription")
    Me.gbModelDescription.Name = "gbModelDescription"
    End Sub

End Class
