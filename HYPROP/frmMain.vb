' Declares part of the main Windows Forms window: two menu items and a toolbar button that raise
' events, plus private fields for flags, indexes, separator and date-time strings, a thread
' reference and a model selector.
Imports System.Threading
Imports VM.xPort.Ds2xl
Imports tensioVIEW
Imports Gigasoft.ProEssentials.Enums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and assigning a
    ''' new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents mnuAddPointsFromClipboardWP4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbManual As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuImportFromExcel As System.Windows.Forms.ToolStripMenuItem

    Private hdiChildIconIndex As Integer
    Private blnFlagLineMove As Boolean
    Private intAnnotationIndex As Integer
    Private ShowWaitForm As System.Threading.Thread
    Private mModel As ModelSelector
    Private blnEditgbModelConductivityCurveStop As Boolean
    Private strDecimalSeparator As String
    Private strListSeparator As String
    Private strDateTime As String

End Class
