Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks

Partial Class frmMain
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gridViewExportAddConductivity.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.gridViewExportAddConductivity, CType(resources.GetObject("gridViewExportAddConductivity.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Conductivity_pF, "Conductivity_pF")
        Me.Conductivity_pF.Name = "Conductivity_pF"
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.Conductivity_K.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Conductivity_K, "Conductivity_K")
        Me.Conductivity_K.Name = "Conductivity_K"
        Me.Conductivity_K.ReadOnly = True
        resources.ApplyResources(Me.chkInformation, "chkInformation")
        Me.chkInformation.Checked = True
        Me.chkInformation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInformation.Name = "chkInformation"
        Me.HelpProvider1.SetShowHelp(Me.chkInformation, CType(resources.GetObject("chkInformation.ShowHelp"), Boolean))
        Me.chkInformation.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ckbResults, "ckbResults")
        Me.ckbResults.Checked = True
        Me.ckbResults.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbResults.Name = "ckbResults"
        Me.HelpProvider1.SetShowHelp(Me.ckbResults, CType(resources.GetObject("ckbResults.ShowHelp"), Boolean))
        Me.ckbResults.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ckbSplineSupportPoints, "ckbSplineSupportPoints")
        Me.ckbSplineSupportPoints.Checked = True
        Me.ckbSplineSupportPoints.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbSplineSupportPoints.Name = "ckbSplineSupportPoints"
        Me.HelpProvider1.SetShowHelp(Me.ckbSplineSupportPoints, CType(resources.GetObject("ckbSplineSupportPoints.ShowHelp"), Boolean))
        Me.ckbSplineSupportPoints.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ckbMeasuredValues, "ckbMeasuredValues")
        Me.ckbMeasuredValues.Checked = True
        Me.ckbMeasuredValues.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbMeasuredValues.Name = "ckbMeasuredValues"
        Me.HelpProvider1.SetShowHelp(Me.ckbMeasuredValues, CType(resources.GetObject("ckbMeasuredValues.ShowHelp"), Boolean))
        Me.ckbMeasuredValues.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.gbCharts, "gbCharts")
        Me.gbCharts.BackColor = System.Drawing.Color.Transparent
        Me.gbCharts.Checked = True
        Me.gbCharts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.gbCharts.Name = "gbCharts"
        Me.HelpProvider1.SetShowHelp(Me.gbCharts, CType(resources.GetObject("gbCharts.ShowHelp"), Boolean))
        Me.gbCharts.UseVisualStyleBackColor = False
        Me.gbChartsItems.Controls.Add(Me.ckbRetention)
        Me.gbChartsItems.Controls.Add(Me.ckbConductivity)
        Me.gbChartsItems.Controls.Add(Me.ckbWeight)
        Me.gbChartsItems.Controls.Add(Me.ckbTension)
        Me.gbChartsItems.Controls.Add(Me.ckbktheta)
        resources.ApplyResources(Me.gbChartsItems, "gbChartsItems")
        Me.gbChartsItems.Name = "gbChartsItems"
        Me.HelpProvider1.SetShowHelp(Me.gbChartsItems, CType(resources.GetObject("gbChartsItems.ShowHelp"), Boolean))
        Me.gbChartsItems.TabStop = False
        '
        'ckbRetention
        '
        resources.ApplyResources(Me.ckbRetention, "ckbRetention")
        Me.ckbRetention.Checked = True
        Me.ckbRetention.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbRetention.Name = "ckbRetention"
        Me.HelpProvider1.SetShowHelp(Me.ckbRetention, CType(resources.GetObject("ckbRetention.ShowHelp"), Boolean))
        Me.ckbRetention.UseVisualStyleBackColor = True
        '
        'ckbConductivity
        '
        resources.ApplyResources(Me.ckbConductivity, "ckbConductivity")
        Me.ckbConductivity.Checked = True
        Me.ckbConductivity.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbConductivity.ImageList = Me.ImageList
        Me.ckbConductivity.Name = "ckbConductivity"
        Me.HelpProvider1.SetShowHelp(Me.ckbConductivity, CType(resources.GetObject("ckbConductivity.ShowHelp"), Boolean))
        Me.ckbConductivity.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList.Images.SetKeyName(0, "Error.bmp")
        '
        'ckbWeight
        '
        resources.ApplyResources(Me.ckbWeight, "ckbWeight")
        Me.ckbWeight.Checked = True
        Me.ckbWeight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbWeight.Name = "ckbWeight"
        Me.HelpProvider1.SetShowHelp(Me.ckbWeight, CType(resources.GetObject("ckbWeight.ShowHelp"), Boolean))
        Me.ckbWeight.UseVisualStyleBackColor = True
        '
        'ckbTension
        '
        resources.ApplyResources(Me.ckbTension, "ckbTension")
        Me.ckbTension.Checked = True
        Me.ckbTension.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbTension.Name = "ckbTension"
        Me.HelpProvider1.SetShowHelp(Me.ckbTension, CType(resources.GetObject("ckbTension.ShowHelp"), Boolean))
        Me.ckbTension.UseVisualStyleBackColor = True
        '
        'ckbktheta
        '
        resources.ApplyResources(Me.ckbktheta, "ckbktheta")
        Me.ckbktheta.Checked = True
        Me.ckbktheta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbktheta.Name = "ckbktheta"
        Me.HelpProvider1.SetShowHelp(Me.ckbktheta, CType(resources.GetObject("ckbktheta.ShowHelp"), Boolean))
        Me.ckbktheta.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        resources.ApplyResources(Me.cmdExport, "cmdExport")
        Me.cmdExport.ImageList = Me.Icons
        Me.cmdExport.Name = "cmdExport"
        Me.HelpProvider1.SetShowHelp(Me.cmdExport, CType(resources.GetObject("cmdExport.ShowHelp"), Boolean))
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "Informationen.png")
        Me.Icons.Images.SetKeyName(1, "Messung.png")
        Me.Icons.Images.SetKeyName(2, "Auswertung.png")
        Me.Icons.Images.SetKeyName(3, "Fitting.png")
        Me.Icons.Images.SetKeyName(4, "export.png")
        Me.Icons.Images.SetKeyName(5, "Achtung-Information.png")
        Me.Icons.Images.SetKeyName(6, "Achtung-Auswertung.png")
        '
        'gbExport
        '
        resources.ApplyResources(Me.gbExport, "gbExport")
        Me.gbExport.Controls.Add(Me.cmdBrowseExport)
        Me.gbExport.Controls.Add(Me.txtFolderExport)
        Me.gbExport.Controls.Add(Me.Label9)
        Me.gbExport.Controls.Add(Me.Button5)
        Me.gbExport.Controls.Add(Me.Button10)
        Me.gbExport.Controls.Add(Me.Button11)
        Me.gbExport.Controls.Add(Me.Button12)
        Me.gbExport.Controls.Add(Me.txtExportFilenameFormat)
        Me.gbExport.Controls.Add(Me.Label10)
        Me.gbExport.Controls.Add(Me.cboSelectExportFormat)
        Me.gbExport.Name = "gbExport"
        Me.HelpProvider1.SetShowHelp(Me.gbExport, CType(resources.GetObject("gbExport.ShowHelp"), Boolean))
        Me.gbExport.TabStop = False
        '
        'cmdBrowseExport
        '
        resources.ApplyResources(Me.cmdBrowseExport, "cmdBrowseExport")
        Me.cmdBrowseExport.Name = "cmdBrowseExport"
        Me.HelpProvider1.SetShowHelp(Me.cmdBrowseExport, CType(resources.GetObject("cmdBrowseExport.ShowHelp"), Boolean))
        Me.cmdBrowseExport.UseVisualStyleBackColor = True
        '
        'txtFolderExport
        '
        resources.ApplyResources(Me.txtFolderExport, "txtFolderExport")
        Me.txtFolderExport.Name = "txtFolderExport"
        Me.HelpProvider1.SetShowHelp(Me.txtFolderExport, CType(resources.GetObject("txtFolderExport.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.HelpProvider1.SetShowHelp(Me.Button5, CType(resources.GetObject("Button5.ShowHelp"), Boolean))
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        Me.HelpProvider1.SetShowHelp(Me.Button10, CType(resources.GetObject("Button10.ShowHelp"), Boolean))
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Name = "Button11"
        Me.HelpProvider1.SetShowHelp(Me.Button11, CType(resources.GetObject("Button11.ShowHelp"), Boolean))
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        Me.HelpProvider1.SetShowHelp(Me.Button12, CType(resources.GetObject("Button12.ShowHelp"), Boolean))
        Me.Button12.UseVisualStyleBackColor = True
        '
        'txtExportFilenameFormat
        '
        resources.ApplyResources(Me.txtExportFilenameFormat, "txtExportFilenameFormat")
        Me.txtExportFilenameFormat.Name = "txtExportFilenameFormat"
        Me.HelpProvider1.SetShowHelp(Me.txtExportFilenameFormat, CType(resources.GetObject("txtExportFilenameFormat.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'cboSelectExportFormat
        '
        resources.ApplyResources(Me.cboSelectExportFormat, "cboSelectExportFormat")
        Me.cboSelectExportFormat.FormattingEnabled = True
        Me.cboSelectExportFormat.Items.AddRange(New Object() {resources.GetString("cboSelectExportFormat.Items"), resources.GetString("cboSelectExportFormat.Items1"), resources.GetString("cboSelectExportFormat.Items2"), resources.GetString("cboSelectExportFormat.Items3"), resources.GetString("cboSelectExportFormat.Items4"), resources.GetString("cboSelectExportFormat.Items5")})
        Me.cboSelectExportFormat.Name = "cboSelectExportFormat"
        Me.HelpProvider1.SetShowHelp(Me.cboSelectExportFormat, CType(resources.GetObject("cboSelectExportFormat.ShowHelp"), Boolean))
        '
        'picBackground
        '
        Me.picBackground.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.picBackground, "picBackground")
        Me.picBackground.Image = My.Resources.Resources.METERlogo
        Me.picBackground.Name = "picBackground"
        Me.HelpProvider1.SetShowHelp(Me.picBackground, CType(resources.GetObject("picBackground.ShowHelp"), Boolean))
        Me.picBackground.TabStop = False
        '
        'cmsTreeView
        '
        Me.cmsTreeView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenFilePath})
        Me.cmsTreeView.Name = "cmsDatagridview"
        Me.HelpProvider1.SetShowHelp(Me.cmsTreeView, CType(resources.GetObject("cmsTreeView.ShowHelp"), Boolean))
        resources.ApplyResources(Me.cmsTreeView, "cmsTreeView")
        '
        'tsmiOpenFilePath
        '
        Me.tsmiOpenFilePath.Name = "tsmiOpenFilePath"
        resources.ApplyResources(Me.tsmiOpenFilePath, "tsmiOpenFilePath")
        '
        'FileBrowser
        '
        Me.FileBrowser.ImageStream = CType(resources.GetObject("FileBrowser.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FileBrowser.TransparentColor = System.Drawing.Color.Transparent
        Me.FileBrowser.Images.SetKeyName(0, "folder.ico")
        Me.FileBrowser.Images.SetKeyName(1, "folder_open.ico")
        Me.FileBrowser.Images.SetKeyName(2, "Hard_Drive.ico")
        Me.FileBrowser.Images.SetKeyName(3, "EmptyDrive.ico")
        Me.FileBrowser.Images.SetKeyName(4, "Network_Drive.ico")
        Me.FileBrowser.Images.SetKeyName(5, "dvddrive.ico")
        Me.FileBrowser.Images.SetKeyName(6, "FilePicutre.png")
        Me.FileBrowser.Images.SetKeyName(7, "tensioVIEW.ico")
        '
        'cmsDatagridview
        '
        Me.cmsDatagridview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeileHinzufügenToolStripMenuItem, Me.ZeileLöschenToolStripMenuItem, Me.tsmiDataGridViewCopy, Me.ToolStripSeparator4, Me.tsmiDataGridViewPaste, Me.NachherEinfügenToolStripMenuItem})
        Me.cmsDatagridview.Name = "cmsDatagridview"
        Me.HelpProvider1.SetShowHelp(Me.cmsDatagridview, CType(resources.GetObject("cmsDatagridview.ShowHelp"), Boolean))
        resources.ApplyResources(Me.cmsDatagridview, "cmsDatagridview")
        '
        'ZeileHinzufügenToolStripMenuItem
        '
        Me.ZeileHinzufügenToolStripMenuItem.Name = "ZeileHinzufügenToolStripMenuItem"
        resources.ApplyResources(Me.ZeileHinzufügenToolStripMenuItem, "ZeileHinzufügenToolStripMenuItem")
        '
        'ZeileLöschenToolStripMenuItem
        '
        Me.ZeileLöschenToolStripMenuItem.Name = "ZeileLöschenToolStripMenuItem"
        resources.ApplyResources(Me.ZeileLöschenToolStripMenuItem, "ZeileLöschenToolStripMenuItem")
        '
        'tsmiDataGridViewCopy
        '
        Me.tsmiDataGridViewCopy.Name = "tsmiDataGridViewCopy"
        resources.ApplyResources(Me.tsmiDataGridViewCopy, "tsmiDataGridViewCopy")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'tsmiDataGridViewPaste
        '
        Me.tsmiDataGridViewPaste.Name = "tsmiDataGridViewPaste"
        resources.ApplyResources(Me.tsmiDataGridViewPaste, "tsmiDataGridViewPaste")
        '
        'NachherEinfügenToolStripMenuItem
        '
        Me.NachherEinfügenToolStripMenuItem.Name = "NachherEinfügenToolStripMenuItem"
        resources.ApplyResources(Me.NachherEinfügenToolStripMenuItem, "NachherEinfügenToolStripMenuItem")
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.mnuExtras, Me.HilfeToolStripMenuItem, Me.mnuAutoUpdate, Me.mnuSoillab})
        resources.ApplyResources(Me.msMenu, "msMenu")
        Me.msMenu.Name = "msMenu"
        Me.HelpProvider1.SetShowHelp(Me.msMenu, CType(resources.GetObject("msMenu.ShowHelp"), Boolean))
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.toolStripSeparator2, Me.mnuSave, Me.mnuSaveAs, Me.toolStripSeparator3, Me.mnuImport, Me.tssImport, Me.mnuFile1, Me.mnuFile2, Me.mnuFile3, Me.mnuFile4, Me.mnuFile5, Me.mnuFile6, Me.mnuFile7, Me.mnuFile8, Me.mnuFile9, Me.mnuFile10, Me.mnuFile11, Me.mnuFile12, Me.mnuFileSeparator, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        resources.ApplyResources(Me.DateiToolStripMenuItem, "DateiToolStripMenuItem")
        '
        'mnuOpen
        '
        resources.ApplyResources(Me.mnuOpen, "mnuOpen")
        Me.mnuOpen.Name = "mnuOpen"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        resources.ApplyResources(Me.toolStripSeparator2, "toolStripSeparator2")
        '
        'mnuSave
        '
        resources.ApplyResources(Me.mnuSave, "mnuSave")
        Me.mnuSave.Name = "mnuSave"
        '
        'mnuSaveAs
        '
        resources.ApplyResources(Me.mnuSaveAs, "mnuSaveAs")
        Me.mnuSaveAs.Name = "mnuSaveAs"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        resources.ApplyResources(Me.toolStripSeparator3, "toolStripSeparator3")
        '
        'mnuImport
        '
        Me.mnuImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportTVP, Me.mnuImportCSV, Me.mnuImportFit, Me.mnuImportFromExcel})
        Me.mnuImport.Name = "mnuImport"
        resources.ApplyResources(Me.mnuImport, "mnuImport")
        '
        'mnuImportTVP
        '
        Me.mnuImportTVP.Name = "mnuImportTVP"
        resources.ApplyResources(Me.mnuImportTVP, "mnuImportTVP")
        '
        'mnuImportCSV
        '
        Me.mnuImportCSV.Name = "mnuImportCSV"
        resources.ApplyResources(Me.mnuImportCSV, "mnuImportCSV")
        '
        'mnuImportFit
        '
        Me.mnuImportFit.Name = "mnuImportFit"
        resources.ApplyResources(Me.mnuImportFit, "mnuImportFit")
        '
        'mnuImportFromExcel
        '
        Me.mnuImportFromExcel.Name = "mnuImportFromExcel"
        resources.ApplyResources(Me.mnuImportFromExcel, "mnuImportFromExcel")
        '
        'tssImport
        '
        Me.tssImport.Name = "tssImport"
        resources.ApplyResources(Me.tssImport, "tssImport")
        '
        'mnuFile1
        '
        Me.mnuFile1.Name = "mnuFile1"
        resources.ApplyResources(Me.mnuFile1, "mnuFile1")
        '
        'mnuFile2
        '
        Me.mnuFile2.Name = "mnuFile2"
        resources.ApplyResources(Me.mnuFile2, "mnuFile2")
        '
        'mnuFile3
        '
        Me.mnuFile3.Name = "mnuFile3"
        resources.ApplyResources(Me.mnuFile3, "mnuFile3")
        '
        'mnuFile4
        '
        Me.mnuFile4.Name = "mnuFile4"
        resources.ApplyResources(Me.mnuFile4, "mnuFile4")
        '
        'mnuFile5
        '
        Me.mnuFile5.Name = "mnuFile5"
        resources.ApplyResources(Me.mnuFile5, "mnuFile5")
        '
        'mnuFile6
        '
        Me.mnuFile6.Name = "mnuFile6"
        resources.ApplyResources(Me.mnuFile6, "mnuFile6")
        '
        'mnuFile7
        '
        Me.mnuFile7.Name = "mnuFile7"
        resources.ApplyResources(Me.mnuFile7, "mnuFile7")
        '
        'mnuFile8
        '
        Me.mnuFile8.Name = "mnuFile8"
        resources.ApplyResources(Me.mnuFile8, "mnuFile8")
        '
        'mnuFile9
        '
        Me.mnuFile9.Name = "mnuFile9"
        resources.ApplyResources(Me.mnuFile9, "mnuFile9")
        '
        'mnuFile10
        '
        Me.mnuFile10.Name = "mnuFile10"
        resources.ApplyResources(Me.mnuFile10, "mnuFile10")
        '
        'mnuFile11
        '
        Me.mnuFile11.Name = "mnuFile11"
        resources.ApplyResources(Me.mnuFile11, "mnuFile11")
        '
        'mnuFile12
        '
        Me.mnuFile12.Name = "mnuFile12"
        resources.ApplyResources(Me.mnuFile12, "mnuFile12")
        '
        'mnuFileSeparator
        '
        Me.mnuFileSeparator.Name = "mnuFileSeparator"
        resources.ApplyResources(Me.mnuFileSeparator, "mnuFileSeparator")
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        resources.ApplyResources(Me.BeendenToolStripMenuItem, "BeendenToolStripMenuItem")
        '
        'mnuExtras
        '
        Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConvertTVPfiles, Me.mnuJointoIterationFile, Me.mnuSoillab2, Me.mnuSoillabIteration, Me.mnuMessdateien, Me.mnuExportMainInfos, Me.mnuExportAll, Me.ToolStripMenuItem2, Me.mnuMessdateienZusammenfügenToolStripMenuItem, Me.ToolStripSeparator6, Me.mnuPreferences})
        Me.mnuExtras.Name = "mnuExtras"
        resources.ApplyResources(Me.mnuExtras, "mnuExtras")
        '
        'mnuConvertTVPfiles
        '
        resources.ApplyResources(Me.mnuConvertTVPfiles, "mnuConvertTVPfiles")
        Me.mnuConvertTVPfiles.Name = "mnuConvertTVPfiles"
        '
        'mnuJointoIterationFile
        '
        resources.ApplyResources(Me.mnuJointoIterationFile, "mnuJointoIterationFile")
        Me.mnuJointoIterationFile.Name = "mnuJointoIterationFile"
        '
        'mnuSoillab2
        '
        Me.mnuSoillab2.Name = "mnuSoillab2"
        resources.ApplyResources(Me.mnuSoillab2, "mnuSoillab2")
        '
        'mnuSoillabIteration
        '
        Me.mnuSoillabIteration.Name = "mnuSoillabIteration"
        resources.ApplyResources(Me.mnuSoillabIteration, "mnuSoillabIteration")
        '
        'mnuMessdateien
        '
        Me.mnuMessdateien.Name = "mnuMessdateien"
        resources.ApplyResources(Me.mnuMessdateien, "mnuMessdateien")
        '
        'mnuExportMainInfos
        '
        Me.mnuExportMainInfos.Name = "mnuExportMainInfos"
        resources.ApplyResources(Me.mnuExportMainInfos, "mnuExportMainInfos")
        '
        'mnuExportAll
        '
        Me.mnuExportAll.Name = "mnuExportAll"
        resources.ApplyResources(Me.mnuExportAll, "mnuExportAll")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'mnuMessdateienZusammenfügenToolStripMenuItem
        '
        resources.ApplyResources(Me.mnuMessdateienZusammenfügenToolStripMenuItem, "mnuMessdateienZusammenfügenToolStripMenuItem")
        Me.mnuMessdateienZusammenfügenToolStripMenuItem.Name = "mnuMessdateienZusammenfügenToolStripMenuItem"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Name = "mnuPreferences"
        resources.ApplyResources(Me.mnuPreferences, "mnuPreferences")
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckForUpdates, Me.mnuUserManual, Me.mnuContent, Me.mnuIndex, Me.mnuSerach, Me.mnuSeparator1, Me.mnuInfo, Me.ToolStripMenuItem1})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        resources.ApplyResources(Me.HilfeToolStripMenuItem, "HilfeToolStripMenuItem")
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
        resources.ApplyResources(Me.mnuCheckForUpdates, "mnuCheckForUpdates")
        '
        'mnuUserManual
        '
        resources.ApplyResources(Me.mnuUserManual, "mnuUserManual")
        Me.mnuUserManual.Name = "mnuUserManual"
        '
        'mnuContent
        '
        Me.mnuContent.Name = "mnuContent"
        resources.ApplyResources(Me.mnuContent, "mnuContent")
        '
        'mnuIndex
        '
        Me.mnuIndex.Name = "mnuIndex"
        resources.ApplyResources(Me.mnuIndex, "mnuIndex")
        '
        'mnuSerach
        '
        Me.mnuSerach.Name = "mnuSerach"
        resources.ApplyResources(Me.mnuSerach, "mnuSerach")
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        resources.ApplyResources(Me.mnuSeparator1, "mnuSeparator1")
        '
        'mnuInfo
        '
        Me.mnuInfo.Name = "mnuInfo"
        resources.ApplyResources(Me.mnuInfo, "mnuInfo")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'mnuAutoUpdate
        '
        Me.mnuAutoUpdate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.mnuAutoUpdate, "mnuAutoUpdate")
        Me.mnuAutoUpdate.Name = "mnuAutoUpdate"
        '
        'mnuSoillab
        '
        Me.mnuSoillab.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportSampleRingSoilWeight, Me.mnuImportWP4Datapoints, Me.mnuImportAirEbtryPoint, Me.mnuImportEntryProtocol, Me.mnuCopyandRename, Me.DummyToolStripMenuItem})
        Me.mnuSoillab.Name = "mnuSoillab"
        resources.ApplyResources(Me.mnuSoillab, "mnuSoillab")
        '
        'mnuImportSampleRingSoilWeight
        '
        Me.mnuImportSampleRingSoilWeight.Name = "mnuImportSampleRingSoilWeight"
        resources.ApplyResources(Me.mnuImportSampleRingSoilWeight, "mnuImportSampleRingSoilWeight")
        '
        'mnuImportWP4Datapoints
        '
        Me.mnuImportWP4Datapoints.Name = "mnuImportWP4Datapoints"
        resources.ApplyResources(Me.mnuImportWP4Datapoints, "mnuImportWP4Datapoints")
        '
        'mnuImportAirEbtryPoint
        '
        Me.mnuImportAirEbtryPoint.Name = "mnuImportAirEbtryPoint"
        resources.ApplyResources(Me.mnuImportAirEbtryPoint, "mnuImportAirEbtryPoint")
        '
        'mnuImportEntryProtocol
        '
        Me.mnuImportEntryProtocol.Name = "mnuImportEntryProtocol"
        resources.ApplyResources(Me.mnuImportEntryProtocol, "mnuImportEntryProtocol")
        '
        'mnuCopyandRename
        '
        Me.mnuCopyandRename.Name = "mnuCopyandRename"
        resources.ApplyResources(Me.mnuCopyandRename, "mnuCopyandRename")
        '
        'DummyToolStripMenuItem
        '
        Me.DummyToolStripMenuItem.Name = "DummyToolStripMenuItem"
        resources.ApplyResources(Me.DummyToolStripMenuItem, "DummyToolStripMenuItem")
        '
        'tsMain
        '
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tooFileExplorer, Me.toolStripSeparator, Me.tooOpen, Me.tooSave, Me.tooSaveAs, Me.tooHelp, Me.tooSeparator1, Me.tsbManual})
        resources.ApplyResources(Me.tsMain, "tsMain")
        Me.tsMain.Name = "tsMain"
        Me.HelpProvider1.SetShowHelp(Me.tsMain, CType(resources.GetObject("tsMain.ShowHelp"), Boolean))
        '
        'tooFileExplorer
        '
        Me.tooFileExplorer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooFileExplorer, "tooFileExplorer")
        Me.tooFileExplorer.Name = "tooFileExplorer"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        '
        'tooOpen
        '
        Me.tooOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooOpen, "tooOpen")
        Me.tooOpen.Name = "tooOpen"
        '
        'tooSave
        '
        Me.tooSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooSave, "tooSave")
        Me.tooSave.Name = "tooSave"
        '
        'tooSaveAs
        '
        Me.tooSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooSaveAs, "tooSaveAs")
        Me.tooSaveAs.Name = "tooSaveAs"
        '
        'tooHelp
        '
        Me.tooHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tooHelp, "tooHelp")
        Me.tooHelp.Name = "tooHelp"
        '
        'tooSeparator1
        '
        Me.tooSeparator1.Name = "tooSeparator1"
        resources.ApplyResources(Me.tooSeparator1, "tooSeparator1")
        '
        'tsbManual
        '
        Me.tsbManual.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbManual.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbManual.Image = My.Resources.Resources.Manual
        resources.ApplyResources(Me.tsbManual, "tsbManual")
        Me.tsbManual.Name = "tsbManual"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.gbNullpunktverschiebung)
        Me.Panel6.Controls.Add(Me.GroupBox8)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        Me.HelpProvider1.SetShowHelp(Me.Panel6, CType(resources.GetObject("Panel6.ShowHelp"), Boolean))
        '
        'gbNullpunktverschiebung
        '
        resources.ApplyResources(Me.gbNullpunktverschiebung, "gbNullpunktverschiebung")
        Me.gbNullpunktverschiebung.Controls.Add(Me.nud_Device1_Tension1)
        Me.gbNullpunktverschiebung.Controls.Add(Me.nud_Device1_Tension2)
        Me.gbNullpunktverschiebung.Controls.Add(Me.ckb_Device1_LastValue)
        Me.gbNullpunktverschiebung.Controls.Add(Me.Label54)
        Me.gbNullpunktverschiebung.Controls.Add(Me.Label53)
        Me.gbNullpunktverschiebung.Controls.Add(Me.Label52)
        Me.gbNullpunktverschiebung.Controls.Add(Me.cmd_Device1_ResetZeroOffset)
        Me.gbNullpunktverschiebung.Controls.Add(Me.cmd_Device1_Zero)
        Me.gbNullpunktverschiebung.Name = "gbNullpunktverschiebung"
        Me.HelpProvider1.SetShowHelp(Me.gbNullpunktverschiebung, CType(resources.GetObject("gbNullpunktverschiebung.ShowHelp"), Boolean))
        Me.gbNullpunktverschiebung.TabStop = False
        '
        'nud_Device1_Tension1
        '
        Me.nud_Device1_Tension1.DecimalPlaces = 2
        resources.ApplyResources(Me.nud_Device1_Tension1, "nud_Device1_Tension1")
        Me.nud_Device1_Tension1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_Device1_Tension1.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.nud_Device1_Tension1.Name = "nud_Device1_Tension1"
        Me.HelpProvider1.SetShowHelp(Me.nud_Device1_Tension1, CType(resources.GetObject("nud_Device1_Tension1.ShowHelp"), Boolean))
        Me.nud_Device1_Tension1.Value = New Decimal(New Integer() {125, 0, 0, -2147352576})
        '
        'nud_Device1_Tension2
        '
        Me.nud_Device1_Tension2.DecimalPlaces = 2
        resources.ApplyResources(Me.nud_Device1_Tension2, "nud_Device1_Tension2")
        Me.nud_Device1_Tension2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_Device1_Tension2.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.nud_Device1_Tension2.Name = "nud_Device1_Tension2"
        Me.HelpProvider1.SetShowHelp(Me.nud_Device1_Tension2, CType(resources.GetObject("nud_Device1_Tension2.ShowHelp"), Boolean))
        Me.nud_Device1_Tension2.Value = New Decimal(New Integer() {375, 0, 0, -2147352576})
        '
        'ckb_Device1_LastValue
        '
        resources.ApplyResources(Me.ckb_Device1_LastValue, "ckb_Device1_LastValue")
        Me.ckb_Device1_LastValue.Checked = True
        Me.ckb_Device1_LastValue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckb_Device1_LastValue.Name = "ckb_Device1_LastValue"
        Me.HelpProvider1.SetShowHelp(Me.ckb_Device1_LastValue, CType(resources.GetObject("ckb_Device1_LastValue.ShowHelp"), Boolean))
        Me.ckb_Device1_LastValue.UseVisualStyleBackColor = True
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        '
        'cmd_Device1_ResetZeroOffset
        '
        resources.ApplyResources(Me.cmd_Device1_ResetZeroOffset, "cmd_Device1_ResetZeroOffset")
        Me.cmd_Device1_ResetZeroOffset.Name = "cmd_Device1_ResetZeroOffset"
        Me.HelpProvider1.SetShowHelp(Me.cmd_Device1_ResetZeroOffset, CType(resources.GetObject("cmd_Device1_ResetZeroOffset.ShowHelp"), Boolean))
        Me.cmd_Device1_ResetZeroOffset.UseVisualStyleBackColor = True
        '
        'cmd_Device1_Zero
        '
        resources.ApplyResources(Me.cmd_Device1_Zero, "cmd_Device1_Zero")
        Me.cmd_Device1_Zero.Name = "cmd_Device1_Zero"
        Me.HelpProvider1.SetShowHelp(Me.cmd_Device1_Zero, CType(resources.GetObject("cmd_Device1_Zero.ShowHelp"), Boolean))
        Me.cmd_Device1_Zero.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Controls.Add(Me.cmdFlipTension)
        Me.GroupBox8.Controls.Add(Me.cmd_Device1_Messung)
        Me.GroupBox8.Controls.Add(Me.chk_Device1_QuickMeasureMode)
        Me.GroupBox8.Controls.Add(Me.cmd_Device1_Clear)
        Me.GroupBox8.Controls.Add(Me.cmd_Device1_StopStart)
        Me.GroupBox8.Name = "GroupBox8"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox8, CType(resources.GetObject("GroupBox8.ShowHelp"), Boolean))
        Me.GroupBox8.TabStop = False
        '
        'cmdFlipTension
        '
        resources.ApplyResources(Me.cmdFlipTension, "cmdFlipTension")
        Me.cmdFlipTension.Name = "cmdFlipTension"
        Me.HelpProvider1.SetShowHelp(Me.cmdFlipTension, CType(resources.GetObject("cmdFlipTension.ShowHelp"), Boolean))
        Me.cmdFlipTension.UseVisualStyleBackColor = True
        '
        'cmd_Device1_Messung
        '
        resources.ApplyResources(Me.cmd_Device1_Messung, "cmd_Device1_Messung")
        Me.cmd_Device1_Messung.Name = "cmd_Device1_Messung"
        Me.HelpProvider1.SetShowHelp(Me.cmd_Device1_Messung, CType(resources.GetObject("cmd_Device1_Messung.ShowHelp"), Boolean))
        Me.cmd_Device1_Messung.UseVisualStyleBackColor = True
        '
        'chk_Device1_QuickMeasureMode
        '
        resources.ApplyResources(Me.chk_Device1_QuickMeasureMode, "chk_Device1_QuickMeasureMode")
        Me.chk_Device1_QuickMeasureMode.Name = "chk_Device1_QuickMeasureMode"
        Me.HelpProvider1.SetShowHelp(Me.chk_Device1_QuickMeasureMode, CType(resources.GetObject("chk_Device1_QuickMeasureMode.ShowHelp"), Boolean))
        Me.chk_Device1_QuickMeasureMode.UseVisualStyleBackColor = True
        '
        'cmd_Device1_Clear
        '
        resources.ApplyResources(Me.cmd_Device1_Clear, "cmd_Device1_Clear")
        Me.cmd_Device1_Clear.Name = "cmd_Device1_Clear"
        Me.HelpProvider1.SetShowHelp(Me.cmd_Device1_Clear, CType(resources.GetObject("cmd_Device1_Clear.ShowHelp"), Boolean))
        Me.cmd_Device1_Clear.UseVisualStyleBackColor = True
        '
        'cmd_Device1_StopStart
        '
        resources.ApplyResources(Me.cmd_Device1_StopStart, "cmd_Device1_StopStart")
        Me.cmd_Device1_StopStart.Name = "cmd_Device1_StopStart"
        Me.HelpProvider1.SetShowHelp(Me.cmd_Device1_StopStart, CType(resources.GetObject("cmd_Device1_StopStart.ShowHelp"), Boolean))
        Me.cmd_Device1_StopStart.UseVisualStyleBackColor = True
        '
        'Splitter4
        '
        resources.ApplyResources(Me.Splitter4, "Splitter4")
        Me.Splitter4.Name = "Splitter4"
        Me.HelpProvider1.SetShowHelp(Me.Splitter4, CType(resources.GetObject("Splitter4.ShowHelp"), Boolean))
        Me.Splitter4.TabStop = False
        '
        'Splitter3
        '
        resources.ApplyResources(Me.Splitter3, "Splitter3")
        Me.Splitter3.Name = "Splitter3"
        Me.HelpProvider1.SetShowHelp(Me.Splitter3, CType(resources.GetObject("Splitter3.ShowHelp"), Boolean))
        Me.Splitter3.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Name = "GroupBox3"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox3, CType(resources.GetObject("GroupBox3.ShowHelp"), Boolean))
        Me.GroupBox3.TabStop = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'GroupBox18
        '
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Controls.Add(Me.Label36)
        Me.GroupBox18.Controls.Add(Me.Label37)
        Me.GroupBox18.Controls.Add(Me.Label38)
        Me.GroupBox18.Controls.Add(Me.Label39)
        Me.GroupBox18.Name = "GroupBox18"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox18, CType(resources.GetObject("GroupBox18.ShowHelp"), Boolean))
        Me.GroupBox18.TabStop = False
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label40)
        Me.GroupBox19.Controls.Add(Me.Label41)
        Me.GroupBox19.Controls.Add(Me.Label42)
        Me.GroupBox19.Controls.Add(Me.Label43)
        Me.GroupBox19.Controls.Add(Me.Label44)
        Me.GroupBox19.Controls.Add(Me.Label45)
        Me.GroupBox19.Controls.Add(Me.Label46)
        Me.GroupBox19.Controls.Add(Me.Label51)
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Name = "GroupBox19"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox19, CType(resources.GetObject("GroupBox19.ShowHelp"), Boolean))
        Me.GroupBox19.TabStop = False
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        '
        'GroupBox20
        '
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.Controls.Add(Me.Label55)
        Me.GroupBox20.Controls.Add(Me.Label56)
        Me.GroupBox20.Controls.Add(Me.Label57)
        Me.GroupBox20.Controls.Add(Me.Label58)
        Me.GroupBox20.Controls.Add(Me.Label59)
        Me.GroupBox20.Controls.Add(Me.Label60)
        Me.GroupBox20.Controls.Add(Me.Label61)
        Me.GroupBox20.Controls.Add(Me.Label62)
        Me.GroupBox20.Name = "GroupBox20"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox20, CType(resources.GetObject("GroupBox20.ShowHelp"), Boolean))
        Me.GroupBox20.TabStop = False
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        '
        'GroupBox21
        '
        resources.ApplyResources(Me.GroupBox21, "GroupBox21")
        Me.GroupBox21.Controls.Add(Me.Label63)
        Me.GroupBox21.Controls.Add(Me.Label64)
        Me.GroupBox21.Controls.Add(Me.Label65)
        Me.GroupBox21.Controls.Add(Me.Label66)
        Me.GroupBox21.Controls.Add(Me.Label67)
        Me.GroupBox21.Controls.Add(Me.Label68)
        Me.GroupBox21.Name = "GroupBox21"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox21, CType(resources.GetObject("GroupBox21.ShowHelp"), Boolean))
        Me.GroupBox21.TabStop = False
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"), Boolean))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"), Boolean))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"), Boolean))
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"), Boolean))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"), Boolean))
        '
        'GroupBox22
        '
        resources.ApplyResources(Me.GroupBox22, "GroupBox22")
        Me.GroupBox22.Controls.Add(Me.Label69)
        Me.GroupBox22.Controls.Add(Me.Label70)
        Me.GroupBox22.Controls.Add(Me.Label71)
        Me.GroupBox22.Controls.Add(Me.Label72)
        Me.GroupBox22.Name = "GroupBox22"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox22, CType(resources.GetObject("GroupBox22.ShowHelp"), Boolean))
        Me.GroupBox22.TabStop = False
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"), Boolean))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"), Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label73)
        Me.GroupBox23.Controls.Add(Me.Label74)
        Me.GroupBox23.Controls.Add(Me.Label75)
        Me.GroupBox23.Controls.Add(Me.Label76)
        Me.GroupBox23.Controls.Add(Me.Label77)
        Me.GroupBox23.Controls.Add(Me.Label78)
        Me.GroupBox23.Controls.Add(Me.Label79)
        Me.GroupBox23.Controls.Add(Me.Label80)
        resources.ApplyResources(Me.GroupBox23, "GroupBox23")
        Me.GroupBox23.Name = "GroupBox23"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox23, CType(resources.GetObject("GroupBox23.ShowHelp"), Boolean))
        Me.GroupBox23.TabStop = False
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"), Boolean))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"), Boolean))
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        Me.HelpProvider1.SetShowHelp(Me.Label76, CType(resources.GetObject("Label76.ShowHelp"), Boolean))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"), Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"), Boolean))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"), Boolean))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"), Boolean))
        '
        'GroupBox24
        '
        resources.ApplyResources(Me.GroupBox24, "GroupBox24")
        Me.GroupBox24.Controls.Add(Me.Label81)
        Me.GroupBox24.Controls.Add(Me.Label82)
        Me.GroupBox24.Controls.Add(Me.Label83)
        Me.GroupBox24.Controls.Add(Me.Label84)
        Me.GroupBox24.Controls.Add(Me.Label85)
        Me.GroupBox24.Controls.Add(Me.Label86)
        Me.GroupBox24.Controls.Add(Me.Label87)
        Me.GroupBox24.Controls.Add(Me.Label88)
        Me.GroupBox24.Name = "GroupBox24"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox24, CType(resources.GetObject("GroupBox24.ShowHelp"), Boolean))
        Me.GroupBox24.TabStop = False
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"), Boolean))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"), Boolean))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"), Boolean))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"), Boolean))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"), Boolean))
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"), Boolean))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"), Boolean))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"), Boolean))
        '
        'GroupBox25
        '
        resources.ApplyResources(Me.GroupBox25, "GroupBox25")
        Me.GroupBox25.Controls.Add(Me.Label89)
        Me.GroupBox25.Controls.Add(Me.Label90)
        Me.GroupBox25.Controls.Add(Me.Label91)
        Me.GroupBox25.Controls.Add(Me.Label92)
        Me.GroupBox25.Controls.Add(Me.Label93)
        Me.GroupBox25.Controls.Add(Me.Label94)
        Me.GroupBox25.Name = "GroupBox25"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox25, CType(resources.GetObject("GroupBox25.ShowHelp"), Boolean))
        Me.GroupBox25.TabStop = False
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"), Boolean))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"), Boolean))
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
    End Sub

End Class
