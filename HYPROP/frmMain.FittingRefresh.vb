' Resets, redraws and marks unsaved the fitting results of a data object, and clears zoom and
' formatting on the three result charts for a new fit.
Imports ClosedXML.Excel
Imports HYPROP.AtterbergPoints
Imports HYPROP.Charts.LabChart
Imports Microsoft.VisualBasic.PowerPacks
Imports tensioVIEW
Imports VM.xPort.Ds2xl

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Reset/Refresh/Open/Set/..."

    Public Sub Fitting_OutOfDate(ByRef Data As Object)

        ' Data is late-bound, so Reset_Fitting is resolved only at run time.
        Data.Reset_Fitting(mModel.SelectedModel.Code)

        Fitting_Refresh(Data)

        ' The data is still flagged unsaved even when the refresh below returns early.
        Data.IsSaved = False
        Me.SaveStatusChanged(Data)
    End Sub

    Public Sub Fitting_New()
        'Retention
        Me.RetentionResultCurve2.PeFunction.UndoZoom()
        Me.ConductivityResultCurve2.PeFunction.UndoZoom()
        Me.KThetaResultCurve2.PeFunction.UndoZoom()

        Charts.FormatRetentionResultChart(Me.RetentionResultCurve2, False)
        Charts.FormatConductivityResultChart(Me.ConductivityResultCurve2, False)
        Charts.FormatKThetaResultChart(Me.KThetaResultCurve2, False)

    End Sub

    Public Sub Fitting_Refresh(ByVal Data As Object)
        ' While blnDoFittingEva is false, charts and model display are left as they are.
        If Not blnDoFittingEva Then Return

        Fitting_RefreshCharts(Data)
        Fitting_RefreshModel(Data)
    End Sub

#End Region

End Class
