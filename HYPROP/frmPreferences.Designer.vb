<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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

	'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreferences))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabExport = New System.Windows.Forms.TabPage
        Me.cmdReset_Optionen = New System.Windows.Forms.Button
        Me.ckbDeleteLastOpendFiles = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboUserAccessRights = New System.Windows.Forms.ComboBox
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.tabDataExport = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.nudHeight = New System.Windows.Forms.NumericUpDown
        Me.nudWidth = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdReset_DataExport = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboDecimalSeparator = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboListSeparator = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDateTimeNow = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboTimeFormat = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboDateFormat = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tabUnits = New System.Windows.Forms.TabPage
        Me.tabAdmin = New System.Windows.Forms.TabPage
        Me.pgOption = New System.Windows.Forms.PropertyGrid
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.tabMain.SuspendLayout()
        Me.tabExport.SuspendLayout()
        Me.tabDataExport.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabAdmin.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        resources.ApplyResources(Me.tabMain, "tabMain")
        Me.tabMain.Controls.Add(Me.tabExport)
        Me.tabMain.Controls.Add(Me.tabDataExport)
        Me.tabMain.Controls.Add(Me.tabUnits)
        Me.tabMain.Controls.Add(Me.tabAdmin)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        '
        'tabExport
        '
        resources.ApplyResources(Me.tabExport, "tabExport")
        Me.tabExport.Controls.Add(Me.cmdReset_Optionen)
        Me.tabExport.Controls.Add(Me.ckbDeleteLastOpendFiles)
        Me.tabExport.Controls.Add(Me.Label4)
        Me.tabExport.Controls.Add(Me.Label3)
        Me.tabExport.Controls.Add(Me.cboUserAccessRights)
        Me.tabExport.Controls.Add(Me.cboLanguage)
        Me.tabExport.Name = "tabExport"
        Me.tabExport.UseVisualStyleBackColor = True
        '
        'cmdReset_Optionen
        '
        resources.ApplyResources(Me.cmdReset_Optionen, "cmdReset_Optionen")
        Me.cmdReset_Optionen.Name = "cmdReset_Optionen"
        Me.cmdReset_Optionen.UseVisualStyleBackColor = True
        '
        'ckbDeleteLastOpendFiles
        '
        resources.ApplyResources(Me.ckbDeleteLastOpendFiles, "ckbDeleteLastOpendFiles")
        Me.ckbDeleteLastOpendFiles.Name = "ckbDeleteLastOpendFiles"
        Me.ckbDeleteLastOpendFiles.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboUserAccessRights
        '
        resources.ApplyResources(Me.cboUserAccessRights, "cboUserAccessRights")
        Me.cboUserAccessRights.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserAccessRights.FormattingEnabled = True
        Me.cboUserAccessRights.Items.AddRange(New Object() {resources.GetString("cboUserAccessRights.Items"), resources.GetString("cboUserAccessRights.Items1"), resources.GetString("cboUserAccessRights.Items2")})
        Me.cboUserAccessRights.Name = "cboUserAccessRights"
        '
        'cboLanguage
        '
        resources.ApplyResources(Me.cboLanguage, "cboLanguage")
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Items.AddRange(New Object() {resources.GetString("cboLanguage.Items"), resources.GetString("cboLanguage.Items1"), resources.GetString("cboLanguage.Items2")})
        Me.cboLanguage.Name = "cboLanguage"
        '
        'tabDataExport
        '
        resources.ApplyResources(Me.tabDataExport, "tabDataExport")
        Me.tabDataExport.Controls.Add(Me.GroupBox3)
        Me.tabDataExport.Controls.Add(Me.cmdReset_DataExport)
        Me.tabDataExport.Controls.Add(Me.GroupBox2)
        Me.tabDataExport.Controls.Add(Me.GroupBox1)
        Me.tabDataExport.Name = "tabDataExport"
        Me.tabDataExport.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.nudHeight)
        Me.GroupBox3.Controls.Add(Me.nudWidth)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'nudHeight
        '
        resources.ApplyResources(Me.nudHeight, "nudHeight")
        Me.nudHeight.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.nudHeight.Name = "nudHeight"
        '
        'nudWidth
        '
        resources.ApplyResources(Me.nudWidth, "nudWidth")
        Me.nudWidth.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'cmdReset_DataExport
        '
        resources.ApplyResources(Me.cmdReset_DataExport, "cmdReset_DataExport")
        Me.cmdReset_DataExport.Name = "cmdReset_DataExport"
        Me.cmdReset_DataExport.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.cboDecimalSeparator)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cboListSeparator)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'cboDecimalSeparator
        '
        resources.ApplyResources(Me.cboDecimalSeparator, "cboDecimalSeparator")
        Me.cboDecimalSeparator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimalSeparator.FormattingEnabled = True
        Me.cboDecimalSeparator.Items.AddRange(New Object() {resources.GetString("cboDecimalSeparator.Items"), resources.GetString("cboDecimalSeparator.Items1"), resources.GetString("cboDecimalSeparator.Items2")})
        Me.cboDecimalSeparator.Name = "cboDecimalSeparator"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboListSeparator
        '
        resources.ApplyResources(Me.cboListSeparator, "cboListSeparator")
        Me.cboListSeparator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboListSeparator.FormattingEnabled = True
        Me.cboListSeparator.Items.AddRange(New Object() {resources.GetString("cboListSeparator.Items"), resources.GetString("cboListSeparator.Items1"), resources.GetString("cboListSeparator.Items2"), resources.GetString("cboListSeparator.Items3")})
        Me.cboListSeparator.Name = "cboListSeparator"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lblDateTimeNow)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cboTimeFormat)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cboDateFormat)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblDateTimeNow
        '
        resources.ApplyResources(Me.lblDateTimeNow, "lblDateTimeNow")
        Me.lblDateTimeNow.Name = "lblDateTimeNow"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cboTimeFormat
        '
        resources.ApplyResources(Me.cboTimeFormat, "cboTimeFormat")
        Me.cboTimeFormat.FormattingEnabled = True
        Me.cboTimeFormat.Items.AddRange(New Object() {resources.GetString("cboTimeFormat.Items")})
        Me.cboTimeFormat.Name = "cboTimeFormat"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'cboDateFormat
        '
        resources.ApplyResources(Me.cboDateFormat, "cboDateFormat")
        Me.cboDateFormat.FormattingEnabled = True
        Me.cboDateFormat.Items.AddRange(New Object() {resources.GetString("cboDateFormat.Items")})
        Me.cboDateFormat.Name = "cboDateFormat"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'tabUnits
        '
        resources.ApplyResources(Me.tabUnits, "tabUnits")
        Me.tabUnits.Name = "tabUnits"
        Me.tabUnits.UseVisualStyleBackColor = True
        '
        'tabAdmin
        '
        resources.ApplyResources(Me.tabAdmin, "tabAdmin")
        Me.tabAdmin.Controls.Add(Me.pgOption)
        Me.tabAdmin.Name = "tabAdmin"
        Me.tabAdmin.UseVisualStyleBackColor = True
        '
        'pgOption
        '
        resources.ApplyResources(Me.pgOption, "pgOption")
        Me.pgOption.Name = "pgOption"
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmPreferences
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPreferences"
        Me.tabMain.ResumeLayout(False)
        Me.tabExport.ResumeLayout(False)
        Me.tabExport.PerformLayout()
        Me.tabDataExport.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabAdmin.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabExport As System.Windows.Forms.TabPage
    Friend WithEvents tabAdmin As System.Windows.Forms.TabPage
    Friend WithEvents pgOption As System.Windows.Forms.PropertyGrid
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboUserAccessRights As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents ckbDeleteLastOpendFiles As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmdReset_Optionen As System.Windows.Forms.Button
    Friend WithEvents tabDataExport As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDecimalSeparator As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboListSeparator As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateTimeNow As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboTimeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdReset_DataExport As System.Windows.Forms.Button
    Friend WithEvents tabUnits As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nudHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
