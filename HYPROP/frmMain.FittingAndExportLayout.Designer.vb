Imports System.Text
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports ClosedXML.Excel

Imports GigaSoft.ProEssentials
Imports GigaSoft.ProEssentials.Enums

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        HelpProvider1.SetShowHelp(Me.gbModelDescription, CType(resources.GetObject("gbModelDescription.ShowHelp"), Boolean))
        Me.gbModelDescription.TabStop = False
        Me.pbModelDescription.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.pbModelDescription, "pbModelDescription")
        Me.pbModelDescription.Name = "pbModelDescription"
        Me.pbModelDescription.TabStop = False
        resources.ApplyResources(Me.lblModelDescription, "lblModelDescription")
        Me.lblModelDescription.Name = "lblModelDescription"
        HelpProvider1.SetShowHelp(Me.lblModelDescription, CType(resources.GetObject("lblModelDescription.ShowHelp"), Boolean))
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis1)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue1)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis2)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue2)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis3)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue13)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis4)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue4)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis5)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue5)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis6)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue6)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis7)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue7)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis8)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue8)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis9)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue9)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis10)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue10)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis11)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue11)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis12)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue12)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis13)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue133)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis14)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue14)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysis15)
        Me.gbStatisticalAnalysis.Controls.Add(Me.lblStatisticalAnalysisValue15)
        resources.ApplyResources(Me.gbStatisticalAnalysis, "gbStatisticalAnalysis")
        Me.gbStatisticalAnalysis.Name = "gbStatisticalAnalysis"
        HelpProvider1.SetShowHelp(Me.gbStatisticalAnalysis, CType(resources.GetObject("gbStatisticalAnalysis.ShowHelp"), Boolean))
        Me.gbStatisticalAnalysis.TabStop = False
        resources.ApplyResources(Me.lblStatisticalAnalysis1, "lblStatisticalAnalysis1")
        Me.lblStatisticalAnalysis1.Name = "lblStatisticalAnalysis1"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis1, CType(resources.GetObject("lblStatisticalAnalysis1.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis1, resources.GetString("lblStatisticalAnalysis1.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysis1, resources.GetString("lblStatisticalAnalysis1.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue1, "lblStatisticalAnalysisValue1")
        Me.lblStatisticalAnalysisValue1.Name = "lblStatisticalAnalysisValue1"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue1, CType(resources.GetObject("lblStatisticalAnalysisValue1.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysisValue1, resources.GetString("lblStatisticalAnalysisValue1.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysisValue1, resources.GetString("lblStatisticalAnalysisValue1.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysis2, "lblStatisticalAnalysis2")
        Me.lblStatisticalAnalysis2.Name = "lblStatisticalAnalysis2"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis2, CType(resources.GetObject("lblStatisticalAnalysis2.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis2, resources.GetString("lblStatisticalAnalysis2.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysis2, resources.GetString("lblStatisticalAnalysis2.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue2, "lblStatisticalAnalysisValue2")
        Me.lblStatisticalAnalysisValue2.Name = "lblStatisticalAnalysisValue2"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue2, CType(resources.GetObject("lblStatisticalAnalysisValue2.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysisValue2, resources.GetString("lblStatisticalAnalysisValue2.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysisValue2, resources.GetString("lblStatisticalAnalysisValue2.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysis3, "lblStatisticalAnalysis3")
        Me.lblStatisticalAnalysis3.Name = "lblStatisticalAnalysis3"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis3, CType(resources.GetObject("lblStatisticalAnalysis3.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis3, resources.GetString("lblStatisticalAnalysis3.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysis3, resources.GetString("lblStatisticalAnalysis3.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue13, "lblStatisticalAnalysisValue13")
        Me.lblStatisticalAnalysisValue13.Name = "lblStatisticalAnalysisValue13"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue13, CType(resources.GetObject("lblStatisticalAnalysisValue13.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysisValue13, resources.GetString("lblStatisticalAnalysisValue13.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysisValue13, resources.GetString("lblStatisticalAnalysisValue13.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysis4, "lblStatisticalAnalysis4")
        Me.lblStatisticalAnalysis4.Name = "lblStatisticalAnalysis4"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis4, CType(resources.GetObject("lblStatisticalAnalysis4.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis4, resources.GetString("lblStatisticalAnalysis4.ToolTip"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue4, "lblStatisticalAnalysisValue4")
        Me.lblStatisticalAnalysisValue4.Name = "lblStatisticalAnalysisValue4"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue4, CType(resources.GetObject("lblStatisticalAnalysisValue4.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis5, "lblStatisticalAnalysis5")
        Me.lblStatisticalAnalysis5.Name = "lblStatisticalAnalysis5"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis5, CType(resources.GetObject("lblStatisticalAnalysis5.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis5, resources.GetString("lblStatisticalAnalysis5.ToolTip"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue5, "lblStatisticalAnalysisValue5")
        Me.lblStatisticalAnalysisValue5.Name = "lblStatisticalAnalysisValue5"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue5, CType(resources.GetObject("lblStatisticalAnalysisValue5.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis6, "lblStatisticalAnalysis6")
        Me.lblStatisticalAnalysis6.Name = "lblStatisticalAnalysis6"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis6, CType(resources.GetObject("lblStatisticalAnalysis6.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue6, "lblStatisticalAnalysisValue6")
        Me.lblStatisticalAnalysisValue6.Name = "lblStatisticalAnalysisValue6"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue6, CType(resources.GetObject("lblStatisticalAnalysisValue6.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis7, "lblStatisticalAnalysis7")
        Me.lblStatisticalAnalysis7.Name = "lblStatisticalAnalysis7"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis7, CType(resources.GetObject("lblStatisticalAnalysis7.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue7, "lblStatisticalAnalysisValue7")
        Me.lblStatisticalAnalysisValue7.Name = "lblStatisticalAnalysisValue7"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue7, CType(resources.GetObject("lblStatisticalAnalysisValue7.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis8, "lblStatisticalAnalysis8")
        Me.lblStatisticalAnalysis8.Name = "lblStatisticalAnalysis8"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis8, CType(resources.GetObject("lblStatisticalAnalysis8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue8, "lblStatisticalAnalysisValue8")
        Me.lblStatisticalAnalysisValue8.Name = "lblStatisticalAnalysisValue8"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue8, CType(resources.GetObject("lblStatisticalAnalysisValue8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis9, "lblStatisticalAnalysis9")
        Me.lblStatisticalAnalysis9.Name = "lblStatisticalAnalysis9"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis9, CType(resources.GetObject("lblStatisticalAnalysis9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue9, "lblStatisticalAnalysisValue9")
        Me.lblStatisticalAnalysisValue9.Name = "lblStatisticalAnalysisValue9"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue9, CType(resources.GetObject("lblStatisticalAnalysisValue9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis10, "lblStatisticalAnalysis10")
        Me.lblStatisticalAnalysis10.Name = "lblStatisticalAnalysis10"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis10, CType(resources.GetObject("lblStatisticalAnalysis10.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis10, resources.GetString("lblStatisticalAnalysis10.ToolTip"))
        Me.ttHelp.SetToolTip(Me.lblStatisticalAnalysis10, resources.GetString("lblStatisticalAnalysis10.ToolTip1"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue10, "lblStatisticalAnalysisValue10")
        Me.lblStatisticalAnalysisValue10.Name = "lblStatisticalAnalysisValue10"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue10, CType(resources.GetObject("lblStatisticalAnalysisValue10.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis11, "lblStatisticalAnalysis11")
        Me.lblStatisticalAnalysis11.Name = "lblStatisticalAnalysis11"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis11, CType(resources.GetObject("lblStatisticalAnalysis11.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis11, resources.GetString("lblStatisticalAnalysis11.ToolTip"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue11, "lblStatisticalAnalysisValue11")
        Me.lblStatisticalAnalysisValue11.Name = "lblStatisticalAnalysisValue11"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue11, CType(resources.GetObject("lblStatisticalAnalysisValue11.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis12, "lblStatisticalAnalysis12")
        Me.lblStatisticalAnalysis12.Name = "lblStatisticalAnalysis12"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis12, CType(resources.GetObject("lblStatisticalAnalysis12.ShowHelp"), Boolean))
        Me.ttCurve.SetToolTip(Me.lblStatisticalAnalysis12, resources.GetString("lblStatisticalAnalysis12.ToolTip"))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue12, "lblStatisticalAnalysisValue12")
        Me.lblStatisticalAnalysisValue12.Name = "lblStatisticalAnalysisValue12"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue12, CType(resources.GetObject("lblStatisticalAnalysisValue12.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis13, "lblStatisticalAnalysis13")
        Me.lblStatisticalAnalysis13.Name = "lblStatisticalAnalysis13"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis13, CType(resources.GetObject("lblStatisticalAnalysis13.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue133, "lblStatisticalAnalysisValue133")
        Me.lblStatisticalAnalysisValue133.Name = "lblStatisticalAnalysisValue133"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue133, CType(resources.GetObject("lblStatisticalAnalysisValue133.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis14, "lblStatisticalAnalysis14")
        Me.lblStatisticalAnalysis14.Name = "lblStatisticalAnalysis14"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis14, CType(resources.GetObject("lblStatisticalAnalysis14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue14, "lblStatisticalAnalysisValue14")
        Me.lblStatisticalAnalysisValue14.Name = "lblStatisticalAnalysisValue14"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue14, CType(resources.GetObject("lblStatisticalAnalysisValue14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysis15, "lblStatisticalAnalysis15")
        Me.lblStatisticalAnalysis15.Name = "lblStatisticalAnalysis15"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysis15, CType(resources.GetObject("lblStatisticalAnalysis15.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblStatisticalAnalysisValue15, "lblStatisticalAnalysisValue15")
        Me.lblStatisticalAnalysisValue15.Name = "lblStatisticalAnalysisValue15"
        HelpProvider1.SetShowHelp(Me.lblStatisticalAnalysisValue15, CType(resources.GetObject("lblStatisticalAnalysisValue15.ShowHelp"), Boolean))
        Me.GroupBox2.Controls.Add(Me.cboUnitConductivity)
        Me.GroupBox2.Controls.Add(Me.dgvConductivity)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        Me.cboUnitConductivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitConductivity.FormattingEnabled = True
        resources.ApplyResources(Me.cboUnitConductivity, "cboUnitConductivity")
        Me.cboUnitConductivity.Name = "cboUnitConductivity"
        HelpProvider1.SetShowHelp(Me.cboUnitConductivity, CType(resources.GetObject("cboUnitConductivity.ShowHelp"), Boolean))
        Me.dgvConductivity.AllowUserToAddRows = False
        Me.dgvConductivity.AllowUserToDeleteRows = False
        Me.dgvConductivity.AllowUserToResizeColumns = False
        Me.dgvConductivity.AllowUserToResizeRows = False
        Me.dgvConductivity.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvConductivity.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConductivity.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        resources.ApplyResources(Me.dgvConductivity, "dgvConductivity")
        Me.dgvConductivity.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvConductivity.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.Column10, Me.Column11, Me.DataGridViewComboBoxColumn1})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConductivity.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgvConductivity.MultiSelect = False
        Me.dgvConductivity.Name = "dgvConductivity"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConductivity.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgvConductivity.RowHeadersVisible = False
        Me.dgvConductivity.RowTemplate.Height = 18
        Me.dgvConductivity.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        HelpProvider1.SetShowHelp(Me.dgvConductivity, CType(resources.GetObject("dgvConductivity.ShowHelp"), Boolean))
        resources.ApplyResources(Me.DataGridViewCheckBoxColumn1, "DataGridViewCheckBoxColumn1")
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Column11, "Column11")
        Me.Column11.Name = "Column11"
        resources.ApplyResources(Me.DataGridViewComboBoxColumn1, "DataGridViewComboBoxColumn1")
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.ReadOnly = True
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GroupBox1.Controls.Add(Me.cboUnitRetention)
        Me.GroupBox1.Controls.Add(Me.dgvRetention)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        Me.cboUnitRetention.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitRetention.FormattingEnabled = True
        resources.ApplyResources(Me.cboUnitRetention, "cboUnitRetention")
        Me.cboUnitRetention.Name = "cboUnitRetention"
        HelpProvider1.SetShowHelp(Me.cboUnitRetention, CType(resources.GetObject("cboUnitRetention.ShowHelp"), Boolean))
        Me.dgvRetention.AllowUserToAddRows = False
        Me.dgvRetention.AllowUserToDeleteRows = False
        Me.dgvRetention.AllowUserToResizeColumns = False
        Me.dgvRetention.AllowUserToResizeRows = False
        Me.dgvRetention.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRetention.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRetention.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.dgvRetention, "dgvRetention")
        Me.dgvRetention.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRetention.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column4, Me.Column14, Me.colMin, Me.colMax, Me.col25, Me.col975, Me.Unit})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRetention.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvRetention.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvRetention.MultiSelect = False
        Me.dgvRetention.Name = "dgvRetention"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRetention.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvRetention.RowHeadersVisible = False
        Me.dgvRetention.RowTemplate.Height = 18
        Me.dgvRetention.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        HelpProvider1.SetShowHelp(Me.dgvRetention, CType(resources.GetObject("dgvRetention.ShowHelp"), Boolean))
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.NullValue = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Transparent
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Transparent
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Column14, "Column14")
        Me.Column14.Name = "Column14"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colMin.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.colMin, "colMin")
        Me.colMin.Name = "colMin"
        resources.ApplyResources(Me.colMax, "colMax")
        Me.colMax.Name = "colMax"
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        Me.col25.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.col25, "col25")
        Me.col25.Name = "col25"
        Me.col25.ReadOnly = True
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        Me.col975.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.col975, "col975")
        Me.col975.Name = "col975"
        Me.col975.ReadOnly = True
        resources.ApplyResources(Me.Unit, "Unit")
        Me.Unit.Name = "Unit"
        Me.Unit.ReadOnly = True
        Me.Unit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        resources.ApplyResources(Me.spChartFirstFitting, "spChartFirstFitting")
        Me.spChartFirstFitting.BackColor = System.Drawing.SystemColors.Control
        Me.spChartFirstFitting.Name = "spChartFirstFitting"
        Me.spChartFirstFitting.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.spChartFirstFitting.Panel1.Controls.Add(Me.RetentionResultCurve2)
        Me.spChartFirstFitting.Panel1.Controls.Add(Me.Label4)
        Me.spChartFirstFitting.Panel1.Controls.Add(Me.Label3)
        HelpProvider1.SetShowHelp(Me.spChartFirstFitting.Panel1, CType(resources.GetObject("spChartFirstFitting.Panel1.ShowHelp"), Boolean))
        Me.spChartFirstFitting.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.spChartFirstFitting.Panel2.Controls.Add(Me.spChartSecondeFitting)
        HelpProvider1.SetShowHelp(Me.spChartFirstFitting.Panel2, CType(resources.GetObject("spChartFirstFitting.Panel2.ShowHelp"), Boolean))
        HelpProvider1.SetShowHelp(Me.spChartFirstFitting, CType(resources.GetObject("spChartFirstFitting.ShowHelp"), Boolean))
        resources.ApplyResources(Me.RetentionResultCurve2, "RetentionResultCurve2")
        Me.RetentionResultCurve2.Name = "RetentionResultCurve2"
        HelpProvider1.SetShowHelp(Me.RetentionResultCurve2, CType(resources.GetObject("RetentionResultCurve2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        Me.spChartSecondeFitting.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.spChartSecondeFitting, "spChartSecondeFitting")
        Me.spChartSecondeFitting.Name = "spChartSecondeFitting"
        Me.spChartSecondeFitting.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.spChartSecondeFitting.Panel1.Controls.Add(Me.ConductivityResultCurve2)
        HelpProvider1.SetShowHelp(Me.spChartSecondeFitting.Panel1, CType(resources.GetObject("spChartSecondeFitting.Panel1.ShowHelp"), Boolean))
        Me.spChartSecondeFitting.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.spChartSecondeFitting.Panel2.Controls.Add(Me.KThetaResultCurve2)
        HelpProvider1.SetShowHelp(Me.spChartSecondeFitting.Panel2, CType(resources.GetObject("spChartSecondeFitting.Panel2.ShowHelp"), Boolean))
        HelpProvider1.SetShowHelp(Me.spChartSecondeFitting, CType(resources.GetObject("spChartSecondeFitting.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ConductivityResultCurve2, "ConductivityResultCurve2")
        Me.ConductivityResultCurve2.Name = "ConductivityResultCurve2"
        HelpProvider1.SetShowHelp(Me.ConductivityResultCurve2, CType(resources.GetObject("ConductivityResultCurve2.ShowHelp"), Boolean))
        resources.ApplyResources(Me.KThetaResultCurve2, "KThetaResultCurve2")
        Me.KThetaResultCurve2.Name = "KThetaResultCurve2"
        HelpProvider1.SetShowHelp(Me.KThetaResultCurve2, CType(resources.GetObject("KThetaResultCurve2.ShowHelp"), Boolean))
        Me.tsFitting.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFitting.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdate_Fitting, Me.mnuResetFitting, Me.mnuSeparator1_Fitting, Me.mnuOptimizationparameterFitting, Me.cmdFitting, Me.ToolStripSeparator7})
        resources.ApplyResources(Me.tsFitting, "tsFitting")
        Me.tsFitting.Name = "tsFitting"
        HelpProvider1.SetShowHelp(Me.tsFitting, CType(resources.GetObject("tsFitting.ShowHelp"), Boolean))
        Me.mnuUpdate_Fitting.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.mnuUpdate_Fitting, "mnuUpdate_Fitting")
        Me.mnuUpdate_Fitting.Name = "mnuUpdate_Fitting"
        Me.mnuResetFitting.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuResetFitting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.mnuResetFitting, "mnuResetFitting")
        Me.mnuResetFitting.Name = "mnuResetFitting"
        Me.mnuSeparator1_Fitting.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuSeparator1_Fitting.Name = "mnuSeparator1_Fitting"
        resources.ApplyResources(Me.mnuSeparator1_Fitting, "mnuSeparator1_Fitting")
        Me.mnuOptimizationparameterFitting.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuOptimizationparameterFitting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.mnuOptimizationparameterFitting, "mnuOptimizationparameterFitting")
        Me.mnuOptimizationparameterFitting.Name = "mnuOptimizationparameterFitting"
        resources.ApplyResources(Me.cmdFitting, "cmdFitting")
        Me.cmdFitting.Name = "cmdFitting"
        Me.ToolStripSeparator7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.tabExport.Controls.Add(Me.GroupBox10)
        Me.tabExport.Controls.Add(Me.tsExport)
        Me.tabExport.Controls.Add(Me.GroupBox6)
        Me.tabExport.Controls.Add(Me.gbContent)
        Me.tabExport.Controls.Add(Me.cmdExport)
        Me.tabExport.Controls.Add(Me.gbExport)
        resources.ApplyResources(Me.tabExport, "tabExport")
        Me.tabExport.Name = "tabExport"
        HelpProvider1.SetShowHelp(Me.tabExport, CType(resources.GetObject("tabExport.ShowHelp"), Boolean))
        Me.tabExport.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Controls.Add(Me.cboPostProcessing)
        Me.GroupBox10.Name = "GroupBox10"
        HelpProvider1.SetShowHelp(Me.GroupBox10, CType(resources.GetObject("GroupBox10.ShowHelp"), Boolean))
        Me.GroupBox10.TabStop = False
        resources.ApplyResources(Me.cboPostProcessing, "cboPostProcessing")
        Me.cboPostProcessing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPostProcessing.FormattingEnabled = True
        Me.cboPostProcessing.Items.AddRange(New Object() {resources.GetString("cboPostProcessing.Items"), resources.GetString("cboPostProcessing.Items1"), resources.GetString("cboPostProcessing.Items2"), resources.GetString("cboPostProcessing.Items3")})
        Me.cboPostProcessing.Name = "cboPostProcessing"
        HelpProvider1.SetShowHelp(Me.cboPostProcessing, CType(resources.GetObject("cboPostProcessing.ShowHelp"), Boolean))
        Me.tsExport.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsExport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdate_Export, Me.mnuResetExport, Me.cboExportTemplateSelection, Me.tooExportTemplateNew, Me.tooExportTemplateSave, Me.tooExportTemplateDelete})
        resources.ApplyResources(Me.tsExport, "tsExport")
        Me.tsExport.Name = "tsExport"
        HelpProvider1.SetShowHelp(Me.tsExport, CType(resources.GetObject("tsExport.ShowHelp"), Boolean))
        Me.mnuUpdate_Export.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.mnuUpdate_Export, "mnuUpdate_Export")
        Me.mnuUpdate_Export.Name = "mnuUpdate_Export"
        Me.mnuResetExport.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuResetExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.mnuResetExport, "mnuResetExport")
        Me.mnuResetExport.Name = "mnuResetExport"
        Me.cboExportTemplateSelection.Name = "cboExportTemplateSelection"
        resources.ApplyResources(Me.cboExportTemplateSelection, "cboExportTemplateSelection")
        Me.tooExportTemplateNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooExportTemplateNew, "tooExportTemplateNew")
        Me.tooExportTemplateNew.Name = "tooExportTemplateNew"
        Me.tooExportTemplateSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooExportTemplateSave, "tooExportTemplateSave")
        Me.tooExportTemplateSave.Name = "tooExportTemplateSave"
        Me.tooExportTemplateDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooExportTemplateDelete, "tooExportTemplateDelete")
        Me.tooExportTemplateDelete.Name = "tooExportTemplateDelete"
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.txtHistory)
        Me.GroupBox6.Name = "GroupBox6"
        HelpProvider1.SetShowHelp(Me.GroupBox6, CType(resources.GetObject("GroupBox6.ShowHelp"), Boolean))
        Me.GroupBox6.TabStop = False
        resources.ApplyResources(Me.txtHistory, "txtHistory")
        Me.txtHistory.Name = "txtHistory"
        HelpProvider1.SetShowHelp(Me.txtHistory, CType(resources.GetObject("txtHistory.ShowHelp"), Boolean))
        resources.ApplyResources(Me.gbContent, "gbContent")
        Me.gbContent.Controls.Add(Me.gbData)
        Me.gbContent.Controls.Add(Me.gbDataItems)
        Me.gbContent.Controls.Add(Me.gbCharts)
        Me.gbContent.Controls.Add(Me.gbChartsItems)
        Me.gbContent.Name = "gbContent"
        HelpProvider1.SetShowHelp(Me.gbContent, CType(resources.GetObject("gbContent.ShowHelp"), Boolean))
        Me.gbContent.TabStop = False
        resources.ApplyResources(Me.gbData, "gbData")
        Me.gbData.Checked = True
        Me.gbData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.gbData.Name = "gbData"
        HelpProvider1.SetShowHelp(Me.gbData, CType(resources.GetObject("gbData.ShowHelp"), Boolean))
        Me.gbData.UseVisualStyleBackColor = True
        Me.gbDataItems.Controls.Add(Me.gbBasepoints)
        Me.gbDataItems.Controls.Add(Me.GroupBox5)
        Me.gbDataItems.Controls.Add(Me.chkInformation)
        Me.gbDataItems.Controls.Add(Me.ckbResults)
        Me.gbDataItems.Controls.Add(Me.ckbSplineSupportPoints)
        Me.gbDataItems.Controls.Add(Me.ckbMeasuredValues)
        resources.ApplyResources(Me.gbDataItems, "gbDataItems")
        Me.gbDataItems.Name = "gbDataItems"
        HelpProvider1.SetShowHelp(Me.gbDataItems, CType(resources.GetObject("gbDataItems.ShowHelp"), Boolean))
        Me.gbDataItems.TabStop = False
        resources.ApplyResources(Me.gbBasepoints, "gbBasepoints")
        Me.gbBasepoints.Checked = True
        Me.gbBasepoints.CheckState = System.Windows.Forms.CheckState.Checked
        Me.gbBasepoints.Name = "gbBasepoints"
        HelpProvider1.SetShowHelp(Me.gbBasepoints, CType(resources.GetObject("gbBasepoints.ShowHelp"), Boolean))
        Me.gbBasepoints.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.cmdUpdateBasePoints)
        Me.GroupBox5.Controls.Add(Me.gridViewExportAddRetention)
        Me.GroupBox5.Controls.Add(Me.gridViewExportAddThetaK)
        Me.GroupBox5.Controls.Add(Me.gridViewExportAddConductivity)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        HelpProvider1.SetShowHelp(Me.GroupBox5, CType(resources.GetObject("GroupBox5.ShowHelp"), Boolean))
        Me.GroupBox5.TabStop = False
        resources.ApplyResources(Me.cmdUpdateBasePoints, "cmdUpdateBasePoints")
        Me.cmdUpdateBasePoints.Name = "cmdUpdateBasePoints"
        HelpProvider1.SetShowHelp(Me.cmdUpdateBasePoints, CType(resources.GetObject("cmdUpdateBasePoints.ShowHelp"), Boolean))
        Me.cmdUpdateBasePoints.UseVisualStyleBackColor = True
        Me.gridViewExportAddRetention.AllowUserToResizeRows = False
        resources.ApplyResources(Me.gridViewExportAddRetention, "gridViewExportAddRetention")
        Me.gridViewExportAddRetention.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridViewExportAddRetention.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewExportAddRetention.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.gridViewExportAddRetention.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridViewExportAddRetention.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Retention_pF, Me.Retention_WaterContent})
        Me.gridViewExportAddRetention.ContextMenuStrip = Me.cmsBasePoints
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewExportAddRetention.DefaultCellStyle = DataGridViewCellStyle33
        Me.gridViewExportAddRetention.Name = "gridViewExportAddRetention"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewExportAddRetention.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.gridViewExportAddRetention.RowHeadersVisible = False
        HelpProvider1.SetShowHelp(Me.gridViewExportAddRetention, CType(resources.GetObject("gridViewExportAddRetention.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Retention_pF, "Retention_pF")
        Me.Retention_pF.Name = "Retention_pF"
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        Me.Retention_WaterContent.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Retention_WaterContent, "Retention_WaterContent")
        Me.Retention_WaterContent.Name = "Retention_WaterContent"
        Me.Retention_WaterContent.ReadOnly = True
        Me.cmsBasePoints.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddRowBasePoints, Me.tsmiDeleteRowBasePoints, Me.tsmiDeleteContentRowBasePoints})
        Me.cmsBasePoints.Name = "cmsDatagridview"
        HelpProvider1.SetShowHelp(Me.cmsBasePoints, CType(resources.GetObject("cmsBasePoints.ShowHelp"), Boolean))
        resources.ApplyResources(Me.cmsBasePoints, "cmsBasePoints")
        Me.tsmiAddRowBasePoints.Name = "tsmiAddRowBasePoints"
        resources.ApplyResources(Me.tsmiAddRowBasePoints, "tsmiAddRowBasePoints")
        Me.tsmiDeleteRowBasePoints.Name = "tsmiDeleteRowBasePoints"
        resources.ApplyResources(Me.tsmiDeleteRowBasePoints, "tsmiDeleteRowBasePoints")
        Me.tsmiDeleteContentRowBasePoints.Name = "tsmiDeleteContentRowBasePoints"
        resources.ApplyResources(Me.tsmiDeleteContentRowBasePoints, "tsmiDeleteContentRowBasePoints")
        Me.gridViewExportAddThetaK.AllowUserToResizeRows = False
        resources.ApplyResources(Me.gridViewExportAddThetaK, "gridViewExportAddThetaK")
        Me.gridViewExportAddThetaK.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridViewExportAddThetaK.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewExportAddThetaK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.gridViewExportAddThetaK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridViewExportAddThetaK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.K_Theta_WaterContent, Me.K_Theta_K})
        Me.gridViewExportAddThetaK.ContextMenuStrip = Me.cmsBasePoints
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewExportAddThetaK.DefaultCellStyle = DataGridViewCellStyle14
        Me.gridViewExportAddThetaK.Name = "gridViewExportAddThetaK"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewExportAddThetaK.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gridViewExportAddThetaK.RowHeadersVisible = False
        HelpProvider1.SetShowHelp(Me.gridViewExportAddThetaK, CType(resources.GetObject("gridViewExportAddThetaK.ShowHelp"), Boolean))
        resources.ApplyResources(Me.K_Theta_WaterContent, "K_Theta_WaterContent")
        Me.K_Theta_WaterContent.Name = "K_Theta_WaterContent"
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        Me.K_Theta_K.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.K_Theta_K, "K_Theta_K")
        Me.K_Theta_K.Name = "K_Theta_K"
        Me.K_Theta_K.ReadOnly = True
        Me.gridViewExportAddConductivity.AllowUserToResizeRows = False
        resources.ApplyResources(Me.gridViewExportAddConductivity, "gridViewExportAddConductivity")
        Me.gridViewExportAddConductivity.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridViewExportAddConductivity.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewExportAddConductivity.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.gridViewExportAddConductivity.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridViewExportAddConductivity.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Conductivity_pF, Me.Conductivity_K})
        Me.gridViewExportAddConductivity.ContextMenuStrip = Me.cmsBasePoints
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewExportAddConductivity.DefaultCellStyle = DataGridViewCellStyle19
        Me.gridViewExportAddConductivity.Name = "gridViewExportAddConductivity"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewExportAddConductivity.RowHeadersDefaultCellStyle = DataGridViewCellStyle20

    End Sub

End Class
