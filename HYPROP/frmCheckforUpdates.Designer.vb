<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckforUpdates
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
        Me.components = New System.ComponentModel.Container
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.TimerBeep = New System.Windows.Forms.Timer(Me.components)
        Me.cmdDownloadNewVersion = New System.Windows.Forms.Button
        Me.lblNewSoftwareVersion = New System.Windows.Forms.Label
        Me.lblNoNewSoftwareVersion = New System.Windows.Forms.Label
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Location = New System.Drawing.Point(273, 106)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(109, 23)
        Me.cmdHelp.TabIndex = 52
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        Me.cmdHelp.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(388, 106)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(109, 23)
        Me.cmdClose.TabIndex = 51
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(509, 141)
        Me.ShapeContainer1.TabIndex = 70
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 700
        Me.LineShape2.Y1 = -401
        Me.LineShape2.Y2 = -401
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 700
        Me.LineShape1.Y1 = -402
        Me.LineShape1.Y2 = -402
        '
        'cmdDownloadNewVersion
        '
        Me.cmdDownloadNewVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDownloadNewVersion.Location = New System.Drawing.Point(12, 49)
        Me.cmdDownloadNewVersion.Name = "cmdDownloadNewVersion"
        Me.cmdDownloadNewVersion.Size = New System.Drawing.Size(133, 23)
        Me.cmdDownloadNewVersion.TabIndex = 71
        Me.cmdDownloadNewVersion.Text = "Download new version"
        Me.cmdDownloadNewVersion.UseVisualStyleBackColor = True
        Me.cmdDownloadNewVersion.Visible = False
        '
        'lblNewSoftwareVersion
        '
        Me.lblNewSoftwareVersion.AutoSize = True
        Me.lblNewSoftwareVersion.Location = New System.Drawing.Point(13, 13)
        Me.lblNewSoftwareVersion.Name = "lblNewSoftwareVersion"
        Me.lblNewSoftwareVersion.Size = New System.Drawing.Size(230, 13)
        Me.lblNewSoftwareVersion.TabIndex = 72
        Me.lblNewSoftwareVersion.Text = "A new version of <Application> FIT is available:"
        Me.lblNewSoftwareVersion.Visible = False
        '
        'lblNoNewSoftwareVersion
        '
        Me.lblNoNewSoftwareVersion.AutoSize = True
        Me.lblNoNewSoftwareVersion.Location = New System.Drawing.Point(145, 54)
        Me.lblNoNewSoftwareVersion.Name = "lblNoNewSoftwareVersion"
        Me.lblNoNewSoftwareVersion.Size = New System.Drawing.Size(256, 13)
        Me.lblNoNewSoftwareVersion.TabIndex = 72
        Me.lblNoNewSoftwareVersion.Text = "You are using the latest version of <Application> FIT."
        Me.lblNoNewSoftwareVersion.Visible = False
        '
        'pbProgress
        '
        Me.pbProgress.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.pbProgress.Location = New System.Drawing.Point(151, 54)
        Me.pbProgress.MarqueeAnimationSpeed = 25
        Me.pbProgress.Maximum = 200
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(217, 16)
        Me.pbProgress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbProgress.TabIndex = 73
        '
        'frmCheckforUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(509, 141)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.lblNoNewSoftwareVersion)
        Me.Controls.Add(Me.lblNewSoftwareVersion)
        Me.Controls.Add(Me.cmdDownloadNewVersion)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckforUpdates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check for Updates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TimerBeep As System.Windows.Forms.Timer
    Friend WithEvents cmdDownloadNewVersion As System.Windows.Forms.Button
    Friend WithEvents lblNewSoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents lblNoNewSoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
End Class
