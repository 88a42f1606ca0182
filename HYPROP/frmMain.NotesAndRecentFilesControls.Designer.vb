Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FormatTensionGraph As Gigasoft.ProEssentials.Pesgo
    Friend WithEvents FormatScalesGraph As Gigasoft.ProEssentials.Pesgo
    Friend WithEvents ckbktheta As System.Windows.Forms.CheckBox
    Friend WithEvents mnuImportTVP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportCSV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBubbelPointBottom As System.Windows.Forms.TextBox
    Friend WithEvents lblBubbelPointBottom As System.Windows.Forms.Label
    Friend WithEvents mnuAutoUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayCurl As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmsAddDataPointsRetention As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiDeleteRowDataPointsRetention As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddRowDataPointsRetention As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDensity As System.Windows.Forms.Label
    Friend WithEvents lblPorosity As System.Windows.Forms.Label
    Friend WithEvents txtDensity As System.Windows.Forms.TextBox
    Friend WithEvents txtPorosity As System.Windows.Forms.TextBox
    Friend WithEvents cmsBasePoints As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAddRowBasePoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDensitySoildSubstance As System.Windows.Forms.TextBox
    Friend WithEvents lblDensitySoildSubstance As System.Windows.Forms.Label
    Friend WithEvents cmdPARUNCERT As System.Windows.Forms.Button
    Friend WithEvents cmdCorrelationMatrix As System.Windows.Forms.Button
    Friend WithEvents txtFirmware As System.Windows.Forms.Label
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents mnuSetAirEntryPoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuFile5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteContentRowDataPointsRetention As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbNotes As System.Windows.Forms.GroupBox
    Friend WithEvents tsFurtherInformation As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer8 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvNotes As System.Windows.Forms.DataGridView
    Friend WithEvents rtxtNote As System.Windows.Forms.RichTextBox
    Friend WithEvents cmsNotes As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAddRowNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteRowNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteContentRowNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDataGridViewCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDataGridViewPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileBrowser As System.Windows.Forms.ImageList

End Class
