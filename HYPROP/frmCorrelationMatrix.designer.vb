<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorrelationMatrix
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
        Me.dgvCorrelationMatrix = New System.Windows.Forms.DataGridView
        CType(Me.dgvCorrelationMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvCorrelationMatrix
        '
        Me.dgvCorrelationMatrix.AllowUserToAddRows = False
        Me.dgvCorrelationMatrix.AllowUserToDeleteRows = False
        Me.dgvCorrelationMatrix.AllowUserToOrderColumns = True
        Me.dgvCorrelationMatrix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCorrelationMatrix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCorrelationMatrix.Location = New System.Drawing.Point(0, 0)
        Me.dgvCorrelationMatrix.Name = "dgvCorrelationMatrix"
        Me.dgvCorrelationMatrix.RowHeadersWidth = 80
        Me.dgvCorrelationMatrix.Size = New System.Drawing.Size(594, 256)
        Me.dgvCorrelationMatrix.TabIndex = 0
        '
        'frmCorrelationMatrix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 256)
        Me.Controls.Add(Me.dgvCorrelationMatrix)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCorrelationMatrix"
        Me.Text = "Correlation Matrix"
        CType(Me.dgvCorrelationMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvCorrelationMatrix As System.Windows.Forms.DataGridView
End Class
