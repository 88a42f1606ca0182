Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabInformation.Name = "tabInformation"
        Me.HelpProvider1.SetShowHelp(Me.tabInformation, CType(resources.GetObject("tabInformation.ShowHelp"), Boolean))
        Me.tabInformation.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.rbXEVA)
        Me.GroupBox12.Controls.Add(Me.Label2)
        Me.GroupBox12.Controls.Add(Me.rbSimplifiedEvaporationMethode)
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Name = "GroupBox12"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox12, CType(resources.GetObject("GroupBox12.ShowHelp"), Boolean))
        Me.GroupBox12.TabStop = False
        '
        'rbXEVA
        '
        resources.ApplyResources(Me.rbXEVA, "rbXEVA")
        Me.rbXEVA.Name = "rbXEVA"
        Me.HelpProvider1.SetShowHelp(Me.rbXEVA, CType(resources.GetObject("rbXEVA.ShowHelp"), Boolean))
        Me.rbXEVA.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'rbSimplifiedEvaporationMethode
        '
        Me.rbSimplifiedEvaporationMethode.Checked = True
        resources.ApplyResources(Me.rbSimplifiedEvaporationMethode, "rbSimplifiedEvaporationMethode")
        Me.rbSimplifiedEvaporationMethode.Name = "rbSimplifiedEvaporationMethode"
        Me.HelpProvider1.SetShowHelp(Me.rbSimplifiedEvaporationMethode, CType(resources.GetObject("rbSimplifiedEvaporationMethode.ShowHelp"), Boolean))
        Me.rbSimplifiedEvaporationMethode.TabStop = True
        Me.rbSimplifiedEvaporationMethode.UseVisualStyleBackColor = True
        '
        'gbZeroOffsetCorrection
        '
        Me.gbZeroOffsetCorrection.Controls.Add(Me.txtTopTensiometerCorrection)
        Me.gbZeroOffsetCorrection.Controls.Add(Me.txtBottomTensiometerCorrection)
        Me.gbZeroOffsetCorrection.Controls.Add(Me.lblTopTensiometerCorrection)
        Me.gbZeroOffsetCorrection.Controls.Add(Me.lblBottomTensiometerCorrection)
        resources.ApplyResources(Me.gbZeroOffsetCorrection, "gbZeroOffsetCorrection")
        Me.gbZeroOffsetCorrection.Name = "gbZeroOffsetCorrection"
        Me.HelpProvider1.SetShowHelp(Me.gbZeroOffsetCorrection, CType(resources.GetObject("gbZeroOffsetCorrection.ShowHelp"), Boolean))
        Me.gbZeroOffsetCorrection.TabStop = False
        Me.ttCurve.SetToolTip(Me.gbZeroOffsetCorrection, resources.GetString("gbZeroOffsetCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.gbZeroOffsetCorrection, resources.GetString("gbZeroOffsetCorrection.ToolTip1"))
        '
        'txtTopTensiometerCorrection
        '
        resources.ApplyResources(Me.txtTopTensiometerCorrection, "txtTopTensiometerCorrection")
        Me.txtTopTensiometerCorrection.Name = "txtTopTensiometerCorrection"
        Me.txtTopTensiometerCorrection.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtTopTensiometerCorrection, CType(resources.GetObject("txtTopTensiometerCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtTopTensiometerCorrection, resources.GetString("txtTopTensiometerCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtTopTensiometerCorrection, resources.GetString("txtTopTensiometerCorrection.ToolTip1"))
        '
        'txtBottomTensiometerCorrection
        '
        Me.txtBottomTensiometerCorrection.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txtBottomTensiometerCorrection, "txtBottomTensiometerCorrection")
        Me.txtBottomTensiometerCorrection.Name = "txtBottomTensiometerCorrection"
        Me.txtBottomTensiometerCorrection.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtBottomTensiometerCorrection, CType(resources.GetObject("txtBottomTensiometerCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtBottomTensiometerCorrection, resources.GetString("txtBottomTensiometerCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtBottomTensiometerCorrection, resources.GetString("txtBottomTensiometerCorrection.ToolTip1"))
        '
        'lblTopTensiometerCorrection
        '
        resources.ApplyResources(Me.lblTopTensiometerCorrection, "lblTopTensiometerCorrection")
        Me.lblTopTensiometerCorrection.Name = "lblTopTensiometerCorrection"
        Me.HelpProvider1.SetShowHelp(Me.lblTopTensiometerCorrection, CType(resources.GetObject("lblTopTensiometerCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblTopTensiometerCorrection, resources.GetString("lblTopTensiometerCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblTopTensiometerCorrection, resources.GetString("lblTopTensiometerCorrection.ToolTip1"))
        '
        'lblBottomTensiometerCorrection
        '
        resources.ApplyResources(Me.lblBottomTensiometerCorrection, "lblBottomTensiometerCorrection")
        Me.lblBottomTensiometerCorrection.Name = "lblBottomTensiometerCorrection"
        Me.HelpProvider1.SetShowHelp(Me.lblBottomTensiometerCorrection, CType(resources.GetObject("lblBottomTensiometerCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblBottomTensiometerCorrection, resources.GetString("lblBottomTensiometerCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblBottomTensiometerCorrection, resources.GetString("lblBottomTensiometerCorrection.ToolTip1"))
        '
        'gbConfiguration
        '
        Me.gbConfiguration.Controls.Add(Me.txtWeightCorrection)
        Me.gbConfiguration.Controls.Add(Me.lblWeightCorrection)
        Me.gbConfiguration.Controls.Add(Me.txtVolumeCorrection)
        Me.gbConfiguration.Controls.Add(Me.lblVolumeCorrection)
        resources.ApplyResources(Me.gbConfiguration, "gbConfiguration")
        Me.gbConfiguration.Name = "gbConfiguration"
        Me.HelpProvider1.SetShowHelp(Me.gbConfiguration, CType(resources.GetObject("gbConfiguration.ShowHelp"), Boolean))
        Me.gbConfiguration.TabStop = False
        '
        'txtWeightCorrection
        '
        resources.ApplyResources(Me.txtWeightCorrection, "txtWeightCorrection")
        Me.txtWeightCorrection.Name = "txtWeightCorrection"
        Me.txtWeightCorrection.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtWeightCorrection, CType(resources.GetObject("txtWeightCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtWeightCorrection, resources.GetString("txtWeightCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtWeightCorrection, resources.GetString("txtWeightCorrection.ToolTip1"))
        '
        'lblWeightCorrection
        '
        resources.ApplyResources(Me.lblWeightCorrection, "lblWeightCorrection")
        Me.lblWeightCorrection.Name = "lblWeightCorrection"
        Me.HelpProvider1.SetShowHelp(Me.lblWeightCorrection, CType(resources.GetObject("lblWeightCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblWeightCorrection, resources.GetString("lblWeightCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblWeightCorrection, resources.GetString("lblWeightCorrection.ToolTip1"))
        '
        'txtVolumeCorrection
        '
        Me.txtVolumeCorrection.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txtVolumeCorrection, "txtVolumeCorrection")
        Me.txtVolumeCorrection.Name = "txtVolumeCorrection"
        Me.txtVolumeCorrection.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtVolumeCorrection, CType(resources.GetObject("txtVolumeCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtVolumeCorrection, resources.GetString("txtVolumeCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtVolumeCorrection, resources.GetString("txtVolumeCorrection.ToolTip1"))
        '
        'lblVolumeCorrection
        '
        resources.ApplyResources(Me.lblVolumeCorrection, "lblVolumeCorrection")
        Me.lblVolumeCorrection.Name = "lblVolumeCorrection"
        Me.HelpProvider1.SetShowHelp(Me.lblVolumeCorrection, CType(resources.GetObject("lblVolumeCorrection.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblVolumeCorrection, resources.GetString("lblVolumeCorrection.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblVolumeCorrection, resources.GetString("lblVolumeCorrection.ToolTip1"))
        '
        'gbNotes
        '
        resources.ApplyResources(Me.gbNotes, "gbNotes")
        Me.gbNotes.Controls.Add(Me.SplitContainer8)
        Me.gbNotes.Controls.Add(Me.tsFurtherInformation)
        Me.gbNotes.Name = "gbNotes"
        Me.HelpProvider1.SetShowHelp(Me.gbNotes, CType(resources.GetObject("gbNotes.ShowHelp"), Boolean))
        Me.gbNotes.TabStop = False
        '
        'SplitContainer8
        '
        resources.ApplyResources(Me.SplitContainer8, "SplitContainer8")
        Me.SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.Controls.Add(Me.dgvNotes)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer8.Panel1, CType(resources.GetObject("SplitContainer8.Panel1.ShowHelp"), Boolean))
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.Controls.Add(Me.rtxtNote)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer8.Panel2, CType(resources.GetObject("SplitContainer8.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer8, CType(resources.GetObject("SplitContainer8.ShowHelp"), Boolean))
        '
        'dgvNotes
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNotes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.dgvNotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNotes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colValue})
        Me.dgvNotes.ContextMenuStrip = Me.cmsNotes
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvNotes.DefaultCellStyle = DataGridViewCellStyle57
        resources.ApplyResources(Me.dgvNotes, "dgvNotes")
        Me.dgvNotes.Name = "dgvNotes"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNotes.RowHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.dgvNotes.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.dgvNotes, CType(resources.GetObject("dgvNotes.ShowHelp"), Boolean))
        '
        'colDescription
        '
        resources.ApplyResources(Me.colDescription, "colDescription")
        Me.colDescription.Name = "colDescription"
        '
        'colValue
        '
        Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.colValue, "colValue")
        Me.colValue.Name = "colValue"
        '
        'cmsNotes
        '
        Me.cmsNotes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddRowNotes, Me.tsmiDeleteRowNotes, Me.tsmiDeleteContentRowNotes})
        Me.cmsNotes.Name = "cmsDatagridview"
        Me.HelpProvider1.SetShowHelp(Me.cmsNotes, CType(resources.GetObject("cmsNotes.ShowHelp"), Boolean))
        resources.ApplyResources(Me.cmsNotes, "cmsNotes")
        '
        'tsmiAddRowNotes
        '
        Me.tsmiAddRowNotes.Name = "tsmiAddRowNotes"
        resources.ApplyResources(Me.tsmiAddRowNotes, "tsmiAddRowNotes")
        '
        'tsmiDeleteRowNotes
        '
        Me.tsmiDeleteRowNotes.Name = "tsmiDeleteRowNotes"
        resources.ApplyResources(Me.tsmiDeleteRowNotes, "tsmiDeleteRowNotes")
        '
        'tsmiDeleteContentRowNotes
        '
        Me.tsmiDeleteContentRowNotes.Name = "tsmiDeleteContentRowNotes"
        resources.ApplyResources(Me.tsmiDeleteContentRowNotes, "tsmiDeleteContentRowNotes")
        '
        'rtxtNote
        '
        resources.ApplyResources(Me.rtxtNote, "rtxtNote")
        Me.rtxtNote.Name = "rtxtNote"
        Me.HelpProvider1.SetShowHelp(Me.rtxtNote, CType(resources.GetObject("rtxtNote.ShowHelp"), Boolean))
        '
        'tsFurtherInformation
        '
        Me.tsFurtherInformation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFurtherInformation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1, Me.ToolStripButton32, Me.ToolStripButton33, Me.ToolStripButton34})
        resources.ApplyResources(Me.tsFurtherInformation, "tsFurtherInformation")
        Me.tsFurtherInformation.Name = "tsFurtherInformation"
        Me.HelpProvider1.SetShowHelp(Me.tsFurtherInformation, CType(resources.GetObject("tsFurtherInformation.ShowHelp"), Boolean))
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        resources.ApplyResources(Me.ToolStripComboBox1, "ToolStripComboBox1")
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton32, "ToolStripButton32")
        Me.ToolStripButton32.Name = "ToolStripButton32"
        '
        'ToolStripButton33
        '
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton33, "ToolStripButton33")
        Me.ToolStripButton33.Name = "ToolStripButton33"
        '
        'ToolStripButton34
        '
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton34, "ToolStripButton34")
        Me.ToolStripButton34.Name = "ToolStripButton34"
        '
        'tsInformation
        '
        Me.tsInformation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsInformation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdate_Information})
        resources.ApplyResources(Me.tsInformation, "tsInformation")
        Me.tsInformation.Name = "tsInformation"
        Me.HelpProvider1.SetShowHelp(Me.tsInformation, CType(resources.GetObject("tsInformation.ShowHelp"), Boolean))
        '
        'mnuUpdate_Information
        '
        Me.mnuUpdate_Information.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.mnuUpdate_Information, "mnuUpdate_Information")
        Me.mnuUpdate_Information.Name = "mnuUpdate_Information"
        '
        'gbScaleInformations
        '
        Me.gbScaleInformations.Controls.Add(Me.txtScaleSerialnumber)
        Me.gbScaleInformations.Controls.Add(Me.lblScaleSerialnumber)
        Me.gbScaleInformations.Controls.Add(Me.txtScaleName)
        Me.gbScaleInformations.Controls.Add(Me.lblScaleName)
        resources.ApplyResources(Me.gbScaleInformations, "gbScaleInformations")
        Me.gbScaleInformations.Name = "gbScaleInformations"
        Me.HelpProvider1.SetShowHelp(Me.gbScaleInformations, CType(resources.GetObject("gbScaleInformations.ShowHelp"), Boolean))
        Me.gbScaleInformations.TabStop = False
        '
        'txtScaleSerialnumber
        '
        resources.ApplyResources(Me.txtScaleSerialnumber, "txtScaleSerialnumber")
        Me.txtScaleSerialnumber.Name = "txtScaleSerialnumber"
        Me.HelpProvider1.SetShowHelp(Me.txtScaleSerialnumber, CType(resources.GetObject("txtScaleSerialnumber.ShowHelp"), Boolean))
        '
        'lblScaleSerialnumber
        '
        resources.ApplyResources(Me.lblScaleSerialnumber, "lblScaleSerialnumber")
        Me.lblScaleSerialnumber.Name = "lblScaleSerialnumber"
        Me.HelpProvider1.SetShowHelp(Me.lblScaleSerialnumber, CType(resources.GetObject("lblScaleSerialnumber.ShowHelp"), Boolean))
        '
        'txtScaleName
        '
        resources.ApplyResources(Me.txtScaleName, "txtScaleName")
        Me.txtScaleName.Name = "txtScaleName"
        Me.HelpProvider1.SetShowHelp(Me.txtScaleName, CType(resources.GetObject("txtScaleName.ShowHelp"), Boolean))
        '
        'lblScaleName
        '
        resources.ApplyResources(Me.lblScaleName, "lblScaleName")
        Me.lblScaleName.Name = "lblScaleName"
        Me.HelpProvider1.SetShowHelp(Me.lblScaleName, CType(resources.GetObject("lblScaleName.ShowHelp"), Boolean))
        '
        'gbStatisticalParameter
        '
        Me.gbStatisticalParameter.Controls.Add(Me.txtsigma_w)
        Me.gbStatisticalParameter.Controls.Add(Me.txtsigma_h)
        Me.gbStatisticalParameter.Controls.Add(Me.lblsigma_h)
        Me.gbStatisticalParameter.Controls.Add(Me.lblsigma_w)
        resources.ApplyResources(Me.gbStatisticalParameter, "gbStatisticalParameter")
        Me.gbStatisticalParameter.Name = "gbStatisticalParameter"
        Me.HelpProvider1.SetShowHelp(Me.gbStatisticalParameter, CType(resources.GetObject("gbStatisticalParameter.ShowHelp"), Boolean))
        Me.gbStatisticalParameter.TabStop = False
        Me.ttCurve.SetToolTip(Me.gbStatisticalParameter, resources.GetString("gbStatisticalParameter.ToolTip"))
        Me.ttHelp.SetToolTip(Me.gbStatisticalParameter, resources.GetString("gbStatisticalParameter.ToolTip1"))
        '
        'txtsigma_w
        '
        resources.ApplyResources(Me.txtsigma_w, "txtsigma_w")
        Me.txtsigma_w.Name = "txtsigma_w"
        Me.txtsigma_w.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtsigma_w, CType(resources.GetObject("txtsigma_w.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtsigma_w, resources.GetString("txtsigma_w.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtsigma_w, resources.GetString("txtsigma_w.ToolTip1"))
        '
        'txtsigma_h
        '
        resources.ApplyResources(Me.txtsigma_h, "txtsigma_h")
        Me.txtsigma_h.Name = "txtsigma_h"
        Me.txtsigma_h.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtsigma_h, CType(resources.GetObject("txtsigma_h.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtsigma_h, resources.GetString("txtsigma_h.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtsigma_h, resources.GetString("txtsigma_h.ToolTip1"))
        '
        'lblsigma_h
        '
        resources.ApplyResources(Me.lblsigma_h, "lblsigma_h")
        Me.lblsigma_h.Name = "lblsigma_h"
        Me.HelpProvider1.SetShowHelp(Me.lblsigma_h, CType(resources.GetObject("lblsigma_h.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblsigma_h, resources.GetString("lblsigma_h.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblsigma_h, resources.GetString("lblsigma_h.ToolTip1"))
        '
        'lblsigma_w
        '
        resources.ApplyResources(Me.lblsigma_w, "lblsigma_w")
        Me.lblsigma_w.Name = "lblsigma_w"
        Me.HelpProvider1.SetShowHelp(Me.lblsigma_w, CType(resources.GetObject("lblsigma_w.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblsigma_w, resources.GetString("lblsigma_w.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblsigma_w, resources.GetString("lblsigma_w.ToolTip1"))
        '
        'gbHYPROPParameter
        '
        Me.gbHYPROPParameter.Controls.Add(Me.txtDensitySoildSubstance)
        Me.gbHYPROPParameter.Controls.Add(Me.lblDensitySoildSubstance)
        Me.gbHYPROPParameter.Controls.Add(Me.txtBubbelPointBottom)
        Me.gbHYPROPParameter.Controls.Add(Me.txtBubbelPointTop)
        Me.gbHYPROPParameter.Controls.Add(Me.txtMK_Weight)
        Me.gbHYPROPParameter.Controls.Add(Me.txtSoilsamplering_Weight)
        Me.gbHYPROPParameter.Controls.Add(Me.lblBubbelPointBottom)
        Me.gbHYPROPParameter.Controls.Add(Me.lblBubbelPointTop)
        Me.gbHYPROPParameter.Controls.Add(Me.lblMK_Weight)
        Me.gbHYPROPParameter.Controls.Add(Me.lblSoilsamplering_Weight)
        resources.ApplyResources(Me.gbHYPROPParameter, "gbHYPROPParameter")
        Me.gbHYPROPParameter.Name = "gbHYPROPParameter"
        Me.HelpProvider1.SetShowHelp(Me.gbHYPROPParameter, CType(resources.GetObject("gbHYPROPParameter.ShowHelp"), Boolean))
        Me.gbHYPROPParameter.TabStop = False
        '
        'txtDensitySoildSubstance
        '
        resources.ApplyResources(Me.txtDensitySoildSubstance, "txtDensitySoildSubstance")
        Me.txtDensitySoildSubstance.Name = "txtDensitySoildSubstance"
        Me.txtDensitySoildSubstance.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtDensitySoildSubstance, CType(resources.GetObject("txtDensitySoildSubstance.ShowHelp"), Boolean))
        '
        'lblDensitySoildSubstance
        '
        resources.ApplyResources(Me.lblDensitySoildSubstance, "lblDensitySoildSubstance")
        Me.lblDensitySoildSubstance.Name = "lblDensitySoildSubstance"
        Me.HelpProvider1.SetShowHelp(Me.lblDensitySoildSubstance, CType(resources.GetObject("lblDensitySoildSubstance.ShowHelp"), Boolean))
        '
        'txtBubbelPointBottom
        '
        resources.ApplyResources(Me.txtBubbelPointBottom, "txtBubbelPointBottom")
        Me.txtBubbelPointBottom.Name = "txtBubbelPointBottom"
        Me.txtBubbelPointBottom.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtBubbelPointBottom, CType(resources.GetObject("txtBubbelPointBottom.ShowHelp"), Boolean))
        '
        'txtBubbelPointTop
        '
        resources.ApplyResources(Me.txtBubbelPointTop, "txtBubbelPointTop")
        Me.txtBubbelPointTop.Name = "txtBubbelPointTop"
        Me.txtBubbelPointTop.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtBubbelPointTop, CType(resources.GetObject("txtBubbelPointTop.ShowHelp"), Boolean))
        '
        'txtMK_Weight
        '
        resources.ApplyResources(Me.txtMK_Weight, "txtMK_Weight")
        Me.txtMK_Weight.Name = "txtMK_Weight"
        Me.txtMK_Weight.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtMK_Weight, CType(resources.GetObject("txtMK_Weight.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtMK_Weight, resources.GetString("txtMK_Weight.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtMK_Weight, resources.GetString("txtMK_Weight.ToolTip1"))
        '
        'txtSoilsamplering_Weight
        '
        resources.ApplyResources(Me.txtSoilsamplering_Weight, "txtSoilsamplering_Weight")
        Me.txtSoilsamplering_Weight.Name = "txtSoilsamplering_Weight"
        Me.txtSoilsamplering_Weight.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtSoilsamplering_Weight, CType(resources.GetObject("txtSoilsamplering_Weight.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtSoilsamplering_Weight, resources.GetString("txtSoilsamplering_Weight.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtSoilsamplering_Weight, resources.GetString("txtSoilsamplering_Weight.ToolTip1"))
        '
        'lblBubbelPointBottom
        '
        resources.ApplyResources(Me.lblBubbelPointBottom, "lblBubbelPointBottom")
        Me.lblBubbelPointBottom.Name = "lblBubbelPointBottom"
        Me.HelpProvider1.SetShowHelp(Me.lblBubbelPointBottom, CType(resources.GetObject("lblBubbelPointBottom.ShowHelp"), Boolean))
        '
        'lblBubbelPointTop
        '
        resources.ApplyResources(Me.lblBubbelPointTop, "lblBubbelPointTop")
        Me.lblBubbelPointTop.Name = "lblBubbelPointTop"
        Me.HelpProvider1.SetShowHelp(Me.lblBubbelPointTop, CType(resources.GetObject("lblBubbelPointTop.ShowHelp"), Boolean))
        '
        'lblMK_Weight
        '
        resources.ApplyResources(Me.lblMK_Weight, "lblMK_Weight")
        Me.lblMK_Weight.Name = "lblMK_Weight"
        Me.HelpProvider1.SetShowHelp(Me.lblMK_Weight, CType(resources.GetObject("lblMK_Weight.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblMK_Weight, resources.GetString("lblMK_Weight.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblMK_Weight, resources.GetString("lblMK_Weight.ToolTip1"))
        '
        'lblSoilsamplering_Weight
        '
        resources.ApplyResources(Me.lblSoilsamplering_Weight, "lblSoilsamplering_Weight")
        Me.lblSoilsamplering_Weight.Name = "lblSoilsamplering_Weight"
        Me.HelpProvider1.SetShowHelp(Me.lblSoilsamplering_Weight, CType(resources.GetObject("lblSoilsamplering_Weight.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblSoilsamplering_Weight, resources.GetString("lblSoilsamplering_Weight.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblSoilsamplering_Weight, resources.GetString("lblSoilsamplering_Weight.ToolTip1"))
        '
        'gbGeneralInformations
        '
        Me.gbGeneralInformations.Controls.Add(Me.txtSampleName)
        Me.gbGeneralInformations.Controls.Add(Me.lblDurationMeasurement)
        Me.gbGeneralInformations.Controls.Add(Me.txtDurationMeasurement)
        Me.gbGeneralInformations.Controls.Add(Me.lblStopMeasurement)
        Me.gbGeneralInformations.Controls.Add(Me.lblSampleName)
        Me.gbGeneralInformations.Controls.Add(Me.txtStartMeasurement)
        Me.gbGeneralInformations.Controls.Add(Me.lblStartMeasurement)
        Me.gbGeneralInformations.Controls.Add(Me.txtStopMeasurement)
        resources.ApplyResources(Me.gbGeneralInformations, "gbGeneralInformations")
        Me.gbGeneralInformations.Name = "gbGeneralInformations"
        Me.HelpProvider1.SetShowHelp(Me.gbGeneralInformations, CType(resources.GetObject("gbGeneralInformations.ShowHelp"), Boolean))
        Me.gbGeneralInformations.TabStop = False
        '
        'txtSampleName
        '
        Me.txtSampleName.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txtSampleName, "txtSampleName")
        Me.txtSampleName.Name = "txtSampleName"
        Me.txtSampleName.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtSampleName, CType(resources.GetObject("txtSampleName.ShowHelp"), Boolean))
        '
        'lblDurationMeasurement
        '
        resources.ApplyResources(Me.lblDurationMeasurement, "lblDurationMeasurement")
        Me.lblDurationMeasurement.Name = "lblDurationMeasurement"
        Me.HelpProvider1.SetShowHelp(Me.lblDurationMeasurement, CType(resources.GetObject("lblDurationMeasurement.ShowHelp"), Boolean))
        '
        'txtDurationMeasurement
        '
        resources.ApplyResources(Me.txtDurationMeasurement, "txtDurationMeasurement")
        Me.txtDurationMeasurement.Name = "txtDurationMeasurement"
        Me.HelpProvider1.SetShowHelp(Me.txtDurationMeasurement, CType(resources.GetObject("txtDurationMeasurement.ShowHelp"), Boolean))
        '
        'lblStopMeasurement
        '
        resources.ApplyResources(Me.lblStopMeasurement, "lblStopMeasurement")
        Me.lblStopMeasurement.Name = "lblStopMeasurement"
        Me.HelpProvider1.SetShowHelp(Me.lblStopMeasurement, CType(resources.GetObject("lblStopMeasurement.ShowHelp"), Boolean))
        '
        'lblSampleName
        '
        resources.ApplyResources(Me.lblSampleName, "lblSampleName")
        Me.lblSampleName.Name = "lblSampleName"
        Me.HelpProvider1.SetShowHelp(Me.lblSampleName, CType(resources.GetObject("lblSampleName.ShowHelp"), Boolean))
        '
        'txtStartMeasurement
        '
        resources.ApplyResources(Me.txtStartMeasurement, "txtStartMeasurement")
        Me.txtStartMeasurement.Name = "txtStartMeasurement"
        Me.HelpProvider1.SetShowHelp(Me.txtStartMeasurement, CType(resources.GetObject("txtStartMeasurement.ShowHelp"), Boolean))
        '
        'lblStartMeasurement
        '
        resources.ApplyResources(Me.lblStartMeasurement, "lblStartMeasurement")
        Me.lblStartMeasurement.Name = "lblStartMeasurement"
        Me.HelpProvider1.SetShowHelp(Me.lblStartMeasurement, CType(resources.GetObject("lblStartMeasurement.ShowHelp"), Boolean))
        '
        'txtStopMeasurement
        '
        resources.ApplyResources(Me.txtStopMeasurement, "txtStopMeasurement")
        Me.txtStopMeasurement.Name = "txtStopMeasurement"
        Me.HelpProvider1.SetShowHelp(Me.txtStopMeasurement, CType(resources.GetObject("txtStopMeasurement.ShowHelp"), Boolean))
        '
        'gbGeometricParameter
        '
        Me.gbGeometricParameter.Controls.Add(Me.lblVeffective)
        Me.gbGeometricParameter.Controls.Add(Me.Label7)
        Me.gbGeometricParameter.Controls.Add(Me.txtA)
        Me.gbGeometricParameter.Controls.Add(Me.cboTypOfSampleRing)
        Me.gbGeometricParameter.Controls.Add(Me.txtZ2)
        Me.gbGeometricParameter.Controls.Add(Me.txtZ1)
        Me.gbGeometricParameter.Controls.Add(Me.txtZcol)
        Me.gbGeometricParameter.Controls.Add(Me.lblZcol)
        Me.gbGeometricParameter.Controls.Add(Me.Label1)
        Me.gbGeometricParameter.Controls.Add(Me.lblZ2)
        Me.gbGeometricParameter.Controls.Add(Me.lblZ1)
        Me.gbGeometricParameter.Controls.Add(Me.lblV)
        resources.ApplyResources(Me.gbGeometricParameter, "gbGeometricParameter")
        Me.gbGeometricParameter.Name = "gbGeometricParameter"
        Me.HelpProvider1.SetShowHelp(Me.gbGeometricParameter, CType(resources.GetObject("gbGeometricParameter.ShowHelp"), Boolean))
        Me.gbGeometricParameter.TabStop = False
        '
        'lblVeffective
        '
        resources.ApplyResources(Me.lblVeffective, "lblVeffective")
        Me.lblVeffective.Name = "lblVeffective"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'txtA
        '
        resources.ApplyResources(Me.txtA, "txtA")
        Me.txtA.Name = "txtA"
        Me.txtA.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtA, CType(resources.GetObject("txtA.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtA, resources.GetString("txtA.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtA, resources.GetString("txtA.ToolTip1"))
        '
        'cboTypOfSampleRing
        '
        resources.ApplyResources(Me.cboTypOfSampleRing, "cboTypOfSampleRing")
        Me.cboTypOfSampleRing.FormattingEnabled = True
        Me.cboTypOfSampleRing.Items.AddRange(New Object() {resources.GetString("cboTypOfSampleRing.Items"), resources.GetString("cboTypOfSampleRing.Items1")})
        Me.cboTypOfSampleRing.Name = "cboTypOfSampleRing"
        Me.HelpProvider1.SetShowHelp(Me.cboTypOfSampleRing, CType(resources.GetObject("cboTypOfSampleRing.ShowHelp"), Boolean))
        '
        'txtZ2
        '
        resources.ApplyResources(Me.txtZ2, "txtZ2")
        Me.txtZ2.Name = "txtZ2"
        Me.txtZ2.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtZ2, CType(resources.GetObject("txtZ2.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtZ2, resources.GetString("txtZ2.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtZ2, resources.GetString("txtZ2.ToolTip1"))
        '
        'txtZ1
        '
        resources.ApplyResources(Me.txtZ1, "txtZ1")
        Me.txtZ1.Name = "txtZ1"
        Me.txtZ1.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtZ1, CType(resources.GetObject("txtZ1.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtZ1, resources.GetString("txtZ1.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtZ1, resources.GetString("txtZ1.ToolTip1"))
        '
        'txtZcol
        '
        resources.ApplyResources(Me.txtZcol, "txtZcol")
        Me.txtZcol.Name = "txtZcol"
        Me.txtZcol.ShortcutsEnabled = False
        Me.HelpProvider1.SetShowHelp(Me.txtZcol, CType(resources.GetObject("txtZcol.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.txtZcol, resources.GetString("txtZcol.ToolTip"))
        Me.ttHelp.SetToolTip(Me.txtZcol, resources.GetString("txtZcol.ToolTip1"))
        '
        'lblZcol
        '
        resources.ApplyResources(Me.lblZcol, "lblZcol")
        Me.lblZcol.Name = "lblZcol"
        Me.HelpProvider1.SetShowHelp(Me.lblZcol, CType(resources.GetObject("lblZcol.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'lblZ2
        '
        resources.ApplyResources(Me.lblZ2, "lblZ2")
        Me.lblZ2.Name = "lblZ2"
        Me.HelpProvider1.SetShowHelp(Me.lblZ2, CType(resources.GetObject("lblZ2.ShowHelp"), Boolean))
        '
        'lblZ1
        '
        resources.ApplyResources(Me.lblZ1, "lblZ1")
        Me.lblZ1.Name = "lblZ1"
        Me.HelpProvider1.SetShowHelp(Me.lblZ1, CType(resources.GetObject("lblZ1.ShowHelp"), Boolean))
        '
        'lblV
        '
        resources.ApplyResources(Me.lblV, "lblV")
        Me.lblV.Name = "lblV"
        Me.HelpProvider1.SetShowHelp(Me.lblV, CType(resources.GetObject("lblV.ShowHelp"), Boolean))
        '
        'gbSensorUnitInformations
        '
        Me.gbSensorUnitInformations.Controls.Add(Me.txtFirmware)
        Me.gbSensorUnitInformations.Controls.Add(Me.lblFirmware)
        Me.gbSensorUnitInformations.Controls.Add(Me.txtTensiometerVersion)
        Me.gbSensorUnitInformations.Controls.Add(Me.lblTensiometerVersion)
        Me.gbSensorUnitInformations.Controls.Add(Me.txtSubaddress)
        Me.gbSensorUnitInformations.Controls.Add(Me.lblSubaddress)
        Me.gbSensorUnitInformations.Controls.Add(Me.txtBusnumber)
        Me.gbSensorUnitInformations.Controls.Add(Me.lblBusnumber)
        Me.gbSensorUnitInformations.Controls.Add(Me.txtMKSerialNumber)
        Me.gbSensorUnitInformations.Controls.Add(Me.lblSerialNumber)
        Me.gbSensorUnitInformations.Controls.Add(Me.txtMKName)
        Me.gbSensorUnitInformations.Controls.Add(Me.lblMKName)
        resources.ApplyResources(Me.gbSensorUnitInformations, "gbSensorUnitInformations")
        Me.gbSensorUnitInformations.Name = "gbSensorUnitInformations"
        Me.HelpProvider1.SetShowHelp(Me.gbSensorUnitInformations, CType(resources.GetObject("gbSensorUnitInformations.ShowHelp"), Boolean))
        Me.gbSensorUnitInformations.TabStop = False
        '
        'txtFirmware
        '
        resources.ApplyResources(Me.txtFirmware, "txtFirmware")
        Me.txtFirmware.Name = "txtFirmware"
        Me.HelpProvider1.SetShowHelp(Me.txtFirmware, CType(resources.GetObject("txtFirmware.ShowHelp"), Boolean))
        '
        'lblFirmware
        '
        resources.ApplyResources(Me.lblFirmware, "lblFirmware")
        Me.lblFirmware.Name = "lblFirmware"
        Me.HelpProvider1.SetShowHelp(Me.lblFirmware, CType(resources.GetObject("lblFirmware.ShowHelp"), Boolean))
        '
        'txtTensiometerVersion
        '
        resources.ApplyResources(Me.txtTensiometerVersion, "txtTensiometerVersion")
        Me.txtTensiometerVersion.Name = "txtTensiometerVersion"
        Me.HelpProvider1.SetShowHelp(Me.txtTensiometerVersion, CType(resources.GetObject("txtTensiometerVersion.ShowHelp"), Boolean))
        '
        'lblTensiometerVersion
        '
        resources.ApplyResources(Me.lblTensiometerVersion, "lblTensiometerVersion")
        Me.lblTensiometerVersion.Name = "lblTensiometerVersion"
        Me.HelpProvider1.SetShowHelp(Me.lblTensiometerVersion, CType(resources.GetObject("lblTensiometerVersion.ShowHelp"), Boolean))
        '
        'txtSubaddress
        '
        resources.ApplyResources(Me.txtSubaddress, "txtSubaddress")
        Me.txtSubaddress.Name = "txtSubaddress"
        Me.HelpProvider1.SetShowHelp(Me.txtSubaddress, CType(resources.GetObject("txtSubaddress.ShowHelp"), Boolean))
        '
        'lblSubaddress
        '
        resources.ApplyResources(Me.lblSubaddress, "lblSubaddress")
        Me.lblSubaddress.Name = "lblSubaddress"
        Me.HelpProvider1.SetShowHelp(Me.lblSubaddress, CType(resources.GetObject("lblSubaddress.ShowHelp"), Boolean))
        '
        'txtBusnumber
        '
        resources.ApplyResources(Me.txtBusnumber, "txtBusnumber")
        Me.txtBusnumber.Name = "txtBusnumber"
        Me.HelpProvider1.SetShowHelp(Me.txtBusnumber, CType(resources.GetObject("txtBusnumber.ShowHelp"), Boolean))
        '
        'lblBusnumber
        '
        resources.ApplyResources(Me.lblBusnumber, "lblBusnumber")
        Me.lblBusnumber.Name = "lblBusnumber"
        Me.HelpProvider1.SetShowHelp(Me.lblBusnumber, CType(resources.GetObject("lblBusnumber.ShowHelp"), Boolean))
        '
        'txtMKSerialNumber
        '
        resources.ApplyResources(Me.txtMKSerialNumber, "txtMKSerialNumber")
        Me.txtMKSerialNumber.Name = "txtMKSerialNumber"
        Me.HelpProvider1.SetShowHelp(Me.txtMKSerialNumber, CType(resources.GetObject("txtMKSerialNumber.ShowHelp"), Boolean))
        '
        'lblSerialNumber
        '
        resources.ApplyResources(Me.lblSerialNumber, "lblSerialNumber")
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.HelpProvider1.SetShowHelp(Me.lblSerialNumber, CType(resources.GetObject("lblSerialNumber.ShowHelp"), Boolean))
        '
        'txtMKName
        '
        resources.ApplyResources(Me.txtMKName, "txtMKName")
        Me.txtMKName.Name = "txtMKName"
        Me.HelpProvider1.SetShowHelp(Me.txtMKName, CType(resources.GetObject("txtMKName.ShowHelp"), Boolean))
        '
        'lblMKName
        '
        resources.ApplyResources(Me.lblMKName, "lblMKName")
        Me.lblMKName.Name = "lblMKName"
        Me.HelpProvider1.SetShowHelp(Me.lblMKName, CType(resources.GetObject("lblMKName.ShowHelp"), Boolean))
        '
        'tabMeasurements
        '
        Me.tabMeasurements.Controls.Add(Me.SplitContainer1)
        Me.tabMeasurements.Controls.Add(Me.tsMeasurements)
        resources.ApplyResources(Me.tabMeasurements, "tabMeasurements")
        Me.tabMeasurements.Name = "tabMeasurements"
        Me.HelpProvider1.SetShowHelp(Me.tabMeasurements, CType(resources.GetObject("tabMeasurements.ShowHelp"), Boolean))
        Me.tabMeasurements.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FormatTensionGraph)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.FormatScalesGraph)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel1, CType(resources.GetObject("SplitContainer1.Panel1.ShowHelp"), Boolean))
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvTension)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvWeight)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel2, CType(resources.GetObject("SplitContainer1.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1, CType(resources.GetObject("SplitContainer1.ShowHelp"), Boolean))
        '
        'FormatTensionGraph
        '
        resources.ApplyResources(Me.FormatTensionGraph, "FormatTensionGraph")
        Me.FormatTensionGraph.Name = "FormatTensionGraph"
        Me.HelpProvider1.SetShowHelp(Me.FormatTensionGraph, CType(resources.GetObject("FormatTensionGraph.ShowHelp"), Boolean))
        '
        'Splitter1
        '
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.Name = "Splitter1"
        Me.HelpProvider1.SetShowHelp(Me.Splitter1, CType(resources.GetObject("Splitter1.ShowHelp"), Boolean))
        Me.Splitter1.TabStop = False
        '
        'FormatScalesGraph
        '
        resources.ApplyResources(Me.FormatScalesGraph, "FormatScalesGraph")
        Me.FormatScalesGraph.Name = "FormatScalesGraph"
        Me.HelpProvider1.SetShowHelp(Me.FormatScalesGraph, CType(resources.GetObject("FormatScalesGraph.ShowHelp"), Boolean))
        '
        'dgvTension
        '
        Me.dgvTension.AllowUserToAddRows = False
        Me.dgvTension.AllowUserToDeleteRows = False
        Me.dgvTension.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTension.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.dgvTension.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTension.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.DataGridViewTextBoxColumn1, Me.Column9})
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTension.DefaultCellStyle = DataGridViewCellStyle40
        resources.ApplyResources(Me.dgvTension, "dgvTension")
        Me.dgvTension.Name = "dgvTension"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTension.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvTension.RowHeadersVisible = False
        Me.dgvTension.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.dgvTension, CType(resources.GetObject("dgvTension.ShowHelp"), Boolean))
        '
        'Column7
        '
        DataGridViewCellStyle31.Format = "G"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column8
        '
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = Nothing
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle46
        resources.ApplyResources(Me.Column8, "Column8")
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle47
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column9
        '
        DataGridViewCellStyle48.Format = "N2"
        DataGridViewCellStyle48.NullValue = Nothing
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle48
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Splitter2
        '
        resources.ApplyResources(Me.Splitter2, "Splitter2")
        Me.Splitter2.Name = "Splitter2"
        Me.HelpProvider1.SetShowHelp(Me.Splitter2, CType(resources.GetObject("Splitter2.ShowHelp"), Boolean))
        Me.Splitter2.TabStop = False
        '
        'dgvWeight
        '
        Me.dgvWeight.AllowUserToAddRows = False
        Me.dgvWeight.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvWeight.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvWeight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWeight.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.Column6, Me.Column1, Me.Column2})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvWeight.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.dgvWeight, "dgvWeight")
        Me.dgvWeight.Name = "dgvWeight"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvWeight.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvWeight.RowHeadersVisible = False
        Me.dgvWeight.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.dgvWeight, CType(resources.GetObject("dgvWeight.ShowHelp"), Boolean))
        '
        'Column5
        '
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column1
        '
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tsMeasurements
        '
        resources.ApplyResources(Me.tsMeasurements, "tsMeasurements")
        Me.tsMeasurements.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMeasurements.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdate_Measurements, Me.mnuReset, Me.mnuSeparator3_Measurements, Me.mnuOptimizationParametersMeasurments, Me.mnuSeparator2_Measurements, Me.mnuFunctionMeasurments, Me.smiFindStopPoint, Me.mnuSeparator4_Measurements, Me.mnuSetAirEntryPoint, Me.mnuFindAirEntryPoint, Me.mnuSeparator1_Measurements, Me.mnuDisplayCurl, Me.mnuShowDataPoints, Me.mnuDoSpline})
        Me.tsMeasurements.Name = "tsMeasurements"
        Me.HelpProvider1.SetShowHelp(Me.tsMeasurements, CType(resources.GetObject("tsMeasurements.ShowHelp"), Boolean))
        '
        'mnuUpdate_Measurements
        '
        Me.mnuUpdate_Measurements.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.mnuUpdate_Measurements, "mnuUpdate_Measurements")
        Me.mnuUpdate_Measurements.Name = "mnuUpdate_Measurements"
        '
        'mnuReset
        '
        Me.mnuReset.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.mnuReset, "mnuReset")
        Me.mnuReset.Name = "mnuReset"
        '
        'mnuSeparator3_Measurements
        '
        Me.mnuSeparator3_Measurements.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuSeparator3_Measurements.Name = "mnuSeparator3_Measurements"
        resources.ApplyResources(Me.mnuSeparator3_Measurements, "mnuSeparator3_Measurements")
        '
        'mnuOptimizationParametersMeasurments
        '
        Me.mnuOptimizationParametersMeasurments.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuOptimizationParametersMeasurments.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.mnuOptimizationParametersMeasurments, "mnuOptimizationParametersMeasurments")
        Me.mnuOptimizationParametersMeasurments.Name = "mnuOptimizationParametersMeasurments"
        '
        'mnuSeparator2_Measurements
        '
        Me.mnuSeparator2_Measurements.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuSeparator2_Measurements.Name = "mnuSeparator2_Measurements"
        resources.ApplyResources(Me.mnuSeparator2_Measurements, "mnuSeparator2_Measurements")
        '
        'mnuFunctionMeasurments
        '
        Me.mnuFunctionMeasurments.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuFunctionMeasurments.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuFunctionMeasurments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSwap})
        resources.ApplyResources(Me.mnuFunctionMeasurments, "mnuFunctionMeasurments")
        Me.mnuFunctionMeasurments.Name = "mnuFunctionMeasurments"
        '
        'mnuSwap
        '
        Me.mnuSwap.Name = "mnuSwap"
        resources.ApplyResources(Me.mnuSwap, "mnuSwap")
        '
        'smiFindStopPoint
        '
        Me.smiFindStopPoint.Name = "smiFindStopPoint"
        resources.ApplyResources(Me.smiFindStopPoint, "smiFindStopPoint")
        '
        'mnuSeparator4_Measurements
        '
        Me.mnuSeparator4_Measurements.Name = "mnuSeparator4_Measurements"
        resources.ApplyResources(Me.mnuSeparator4_Measurements, "mnuSeparator4_Measurements")
        '
        'mnuSetAirEntryPoint
        '
        Me.mnuSetAirEntryPoint.CheckOnClick = True
        Me.mnuSetAirEntryPoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.mnuSetAirEntryPoint, "mnuSetAirEntryPoint")
        Me.mnuSetAirEntryPoint.Name = "mnuSetAirEntryPoint"
        '
        'mnuFindAirEntryPoint
        '
        Me.mnuFindAirEntryPoint.Name = "mnuFindAirEntryPoint"
        resources.ApplyResources(Me.mnuFindAirEntryPoint, "mnuFindAirEntryPoint")
        '
        'mnuSeparator1_Measurements
        '
        Me.mnuSeparator1_Measurements.Name = "mnuSeparator1_Measurements"
    End Sub
End Class
