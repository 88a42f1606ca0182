Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim ToolStripItem1() As System.Windows.Forms.ToolStripItem
        Me.HelpProvider1.SetShowHelp(Me.Label91, CType(resources.GetObject("Label91.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.HelpProvider1.SetShowHelp(Me.Label92, CType(resources.GetObject("Label92.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        Me.HelpProvider1.SetShowHelp(Me.Label93, CType(resources.GetObject("Label93.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        Me.HelpProvider1.SetShowHelp(Me.Label94, CType(resources.GetObject("Label94.ShowHelp"), Boolean))
        resources.ApplyResources(Me.GroupBox26, "GroupBox26")
        Me.GroupBox26.Controls.Add(Me.Label95)
        Me.GroupBox26.Controls.Add(Me.Label96)
        Me.GroupBox26.Controls.Add(Me.Label97)
        Me.GroupBox26.Controls.Add(Me.Label98)
        Me.GroupBox26.Name = "GroupBox26"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox26, CType(resources.GetObject("GroupBox26.ShowHelp"), Boolean))
        Me.GroupBox26.TabStop = False
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        Me.HelpProvider1.SetShowHelp(Me.Label96, CType(resources.GetObject("Label96.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        Me.HelpProvider1.SetShowHelp(Me.Label97, CType(resources.GetObject("Label97.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        Me.HelpProvider1.SetShowHelp(Me.Label98, CType(resources.GetObject("Label98.ShowHelp"), Boolean))
        Me.GroupBox27.Controls.Add(Me.Label99)
        Me.GroupBox27.Controls.Add(Me.Label100)
        Me.GroupBox27.Controls.Add(Me.Label101)
        Me.GroupBox27.Controls.Add(Me.Label102)
        Me.GroupBox27.Controls.Add(Me.Label103)
        Me.GroupBox27.Controls.Add(Me.Label104)
        Me.GroupBox27.Controls.Add(Me.Label105)
        Me.GroupBox27.Controls.Add(Me.Label106)
        resources.ApplyResources(Me.GroupBox27, "GroupBox27")
        Me.GroupBox27.Name = "GroupBox27"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox27, CType(resources.GetObject("GroupBox27.ShowHelp"), Boolean))
        Me.GroupBox27.TabStop = False
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        Me.HelpProvider1.SetShowHelp(Me.Label99, CType(resources.GetObject("Label99.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        Me.HelpProvider1.SetShowHelp(Me.Label100, CType(resources.GetObject("Label100.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        Me.HelpProvider1.SetShowHelp(Me.Label101, CType(resources.GetObject("Label101.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.Name = "Label102"
        Me.HelpProvider1.SetShowHelp(Me.Label102, CType(resources.GetObject("Label102.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.Name = "Label103"
        Me.HelpProvider1.SetShowHelp(Me.Label103, CType(resources.GetObject("Label103.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        Me.HelpProvider1.SetShowHelp(Me.Label104, CType(resources.GetObject("Label104.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.Name = "Label105"
        Me.HelpProvider1.SetShowHelp(Me.Label105, CType(resources.GetObject("Label105.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        Me.HelpProvider1.SetShowHelp(Me.Label106, CType(resources.GetObject("Label106.ShowHelp"), Boolean))
        resources.ApplyResources(Me.GroupBox28, "GroupBox28")
        Me.GroupBox28.Controls.Add(Me.Label107)
        Me.GroupBox28.Controls.Add(Me.Label108)
        Me.GroupBox28.Controls.Add(Me.Label109)
        Me.GroupBox28.Controls.Add(Me.Label110)
        Me.GroupBox28.Controls.Add(Me.Label111)
        Me.GroupBox28.Controls.Add(Me.Label112)
        Me.GroupBox28.Controls.Add(Me.Label113)
        Me.GroupBox28.Controls.Add(Me.Label114)
        Me.GroupBox28.Name = "GroupBox28"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox28, CType(resources.GetObject("GroupBox28.ShowHelp"), Boolean))
        Me.GroupBox28.TabStop = False
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        Me.HelpProvider1.SetShowHelp(Me.Label107, CType(resources.GetObject("Label107.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.Name = "Label108"
        Me.HelpProvider1.SetShowHelp(Me.Label108, CType(resources.GetObject("Label108.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.Name = "Label109"
        Me.HelpProvider1.SetShowHelp(Me.Label109, CType(resources.GetObject("Label109.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.Name = "Label110"
        Me.HelpProvider1.SetShowHelp(Me.Label110, CType(resources.GetObject("Label110.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
        Me.HelpProvider1.SetShowHelp(Me.Label111, CType(resources.GetObject("Label111.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label112, "Label112")
        Me.Label112.Name = "Label112"
        Me.HelpProvider1.SetShowHelp(Me.Label112, CType(resources.GetObject("Label112.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label113, "Label113")
        Me.Label113.Name = "Label113"
        Me.HelpProvider1.SetShowHelp(Me.Label113, CType(resources.GetObject("Label113.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label114, "Label114")
        Me.Label114.Name = "Label114"
        Me.HelpProvider1.SetShowHelp(Me.Label114, CType(resources.GetObject("Label114.ShowHelp"), Boolean))
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'ttHelp
        '
        Me.ttHelp.AutomaticDelay = 0
        Me.ttHelp.AutoPopDelay = 32766
        Me.ttHelp.InitialDelay = 500
        Me.ttHelp.ReshowDelay = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Maroon
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox3, CType(resources.GetObject("PictureBox3.ShowHelp"), Boolean))
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        '
        'StatusStrip1
        '
        With Me.StatusStrip1.Items
            ToolStripItem1 = New System.Windows.Forms.ToolStripItem() {Me.stbpnlMessage, Me.stbpnlUserMode, Me.stbpnlLocalization}
            .AddRange(ToolStripItem1)
        End With
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.HelpProvider1.SetShowHelp(Me.StatusStrip1, CType(resources.GetObject("StatusStrip1.ShowHelp"), Boolean))
        '
        'stbpnlMessage
        '
        resources.ApplyResources(Me.stbpnlMessage, "stbpnlMessage")
        Me.stbpnlMessage.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stbpnlMessage.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.stbpnlMessage.Name = "stbpnlMessage"
        Me.stbpnlMessage.Spring = True
        '
        'stbpnlUserMode
        '
        resources.ApplyResources(Me.stbpnlUserMode, "stbpnlUserMode")
        Me.stbpnlUserMode.Name = "stbpnlUserMode"
        '
        'stbpnlLocalization
        '
        Me.stbpnlLocalization.Name = "stbpnlLocalization"
        resources.ApplyResources(Me.stbpnlLocalization, "stbpnlLocalization")
        '
        'ttCurve
        '
        Me.ttCurve.AutomaticDelay = 0
        Me.ttCurve.AutoPopDelay = 32766
        Me.ttCurve.BackColor = System.Drawing.SystemColors.Window
        Me.ttCurve.InitialDelay = 500
        Me.ttCurve.OwnerDraw = True
        Me.ttCurve.ReshowDelay = 0
        Me.ttCurve.ShowAlways = True
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton9, "ToolStripButton9")
        Me.ToolStripButton9.Name = "ToolStripButton9"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton10, "ToolStripButton10")
        Me.ToolStripButton10.Name = "ToolStripButton10"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton11, "ToolStripButton11")
        Me.ToolStripButton11.Name = "ToolStripButton11"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton12, "ToolStripButton12")
        Me.ToolStripButton12.Name = "ToolStripButton12"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton13, "ToolStripButton13")
        Me.ToolStripButton13.Name = "ToolStripButton13"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton14, "ToolStripButton14")
        Me.ToolStripButton14.Name = "ToolStripButton14"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton17, "ToolStripButton17")
        Me.ToolStripButton17.Name = "ToolStripButton17"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton18, "ToolStripButton18")
        Me.ToolStripButton18.Name = "ToolStripButton18"
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton27, "ToolStripButton27")
        Me.ToolStripButton27.Name = "ToolStripButton27"
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton28, "ToolStripButton28")
        Me.ToolStripButton28.Name = "ToolStripButton28"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider, "ErrorProvider")
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.scFileExplorer)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.msMenu)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.msMenu
        Me.Name = "frmMain"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        CType(Me.dgv_Device1_Tension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Device1_Scales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFileExplorer.Panel1.ResumeLayout(False)
        Me.scFileExplorer.Panel2.ResumeLayout(False)
        CType(Me.scFileExplorer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFileExplorer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabInformation.ResumeLayout(False)
        Me.tabInformation.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.gbZeroOffsetCorrection.ResumeLayout(False)
        Me.gbZeroOffsetCorrection.PerformLayout()
        Me.gbConfiguration.ResumeLayout(False)
        Me.gbConfiguration.PerformLayout()
        Me.gbNotes.ResumeLayout(False)
        Me.gbNotes.PerformLayout()
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer8.ResumeLayout(False)
        CType(Me.dgvNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsNotes.ResumeLayout(False)
        Me.tsFurtherInformation.ResumeLayout(False)
        Me.tsFurtherInformation.PerformLayout()
        Me.tsInformation.ResumeLayout(False)
        Me.tsInformation.PerformLayout()
        Me.gbScaleInformations.ResumeLayout(False)
        Me.gbScaleInformations.PerformLayout()
        Me.gbStatisticalParameter.ResumeLayout(False)
        Me.gbStatisticalParameter.PerformLayout()
        Me.gbHYPROPParameter.ResumeLayout(False)
        Me.gbHYPROPParameter.PerformLayout()
        Me.gbGeneralInformations.ResumeLayout(False)
        Me.gbGeneralInformations.PerformLayout()
        Me.gbGeometricParameter.ResumeLayout(False)
        Me.gbGeometricParameter.PerformLayout()
        Me.gbSensorUnitInformations.ResumeLayout(False)
        Me.gbSensorUnitInformations.PerformLayout()
        Me.tabMeasurements.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvTension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsMeasurements.ResumeLayout(False)
        Me.tsMeasurements.PerformLayout()
        Me.tabEvaluation.ResumeLayout(False)
        Me.tabEvaluation.PerformLayout()
        Me.tsEvaluationCharts.ResumeLayout(False)
        Me.tsEvaluationCharts.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.gridViewAddWP4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddDataPointsWP4.ResumeLayout(False)
        Me.gbCalculatedParameters.ResumeLayout(False)
        Me.gbCalculatedParameters.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.gridViewAddConductivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddDataPointsConductivity.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.gridViewAddRetention, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddDataPointsRetention.ResumeLayout(False)
        Me.gbCalculationOfWaterContents.ResumeLayout(False)
        Me.gbCalculationOfWaterContents.PerformLayout()
        Me.tsEvaluation.ResumeLayout(False)
        Me.tsEvaluation.PerformLayout()
        Me.spChartFirstEvaluation.Panel1.ResumeLayout(False)
        Me.spChartFirstEvaluation.Panel2.ResumeLayout(False)
        CType(Me.spChartFirstEvaluation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spChartFirstEvaluation.ResumeLayout(False)
        Me.spChartSecondeEvaluation.Panel1.ResumeLayout(False)
        Me.spChartSecondeEvaluation.Panel2.ResumeLayout(False)
        CType(Me.spChartSecondeEvaluation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spChartSecondeEvaluation.ResumeLayout(False)
        Me.tabFitting.ResumeLayout(False)
        Me.tabFitting.PerformLayout()
        Me.tsFittingCharts.ResumeLayout(False)
        Me.tsFittingCharts.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.gbFieldCapacity.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.dgvModelSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbModelDescription.ResumeLayout(False)
        CType(Me.pbModelDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStatisticalAnalysis.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvConductivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvRetention, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spChartFirstFitting.Panel1.ResumeLayout(False)
        Me.spChartFirstFitting.Panel1.PerformLayout()
        Me.spChartFirstFitting.Panel2.ResumeLayout(False)
        CType(Me.spChartFirstFitting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spChartFirstFitting.ResumeLayout(False)
        Me.spChartSecondeFitting.Panel1.ResumeLayout(False)
        Me.spChartSecondeFitting.Panel2.ResumeLayout(False)
        CType(Me.spChartSecondeFitting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spChartSecondeFitting.ResumeLayout(False)
        Me.tsFitting.ResumeLayout(False)
        Me.tsFitting.PerformLayout()
        Me.tabExport.ResumeLayout(False)
        Me.tabExport.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.tsExport.ResumeLayout(False)
        Me.tsExport.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gbContent.ResumeLayout(False)
        Me.gbContent.PerformLayout()
        Me.gbDataItems.ResumeLayout(False)
        Me.gbDataItems.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.gridViewExportAddRetention, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsBasePoints.ResumeLayout(False)
        CType(Me.gridViewExportAddThetaK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewExportAddConductivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbChartsItems.ResumeLayout(False)
        Me.gbChartsItems.PerformLayout()
        Me.gbExport.ResumeLayout(False)
        Me.gbExport.PerformLayout()
        CType(Me.picBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTreeView.ResumeLayout(False)
        Me.cmsDatagridview.ResumeLayout(False)
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.gbNullpunktverschiebung.ResumeLayout(False)
        Me.gbNullpunktverschiebung.PerformLayout()
        CType(Me.nud_Device1_Tension1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Device1_Tension2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
