' Keeps three user-defined point grids (retention, conductivity, WP4) in step with arrays on hd:
' hd.EVATH_MAN, hd.EVAK_MAN and hd.EVATH_WP4. The context-menu handlers add, delete or clear grid
' rows. They then call the matching CellEndEdit handler directly, so the array is rebuilt from
' whatever the grid now holds. Each CellEndEdit handler copies rows into its array and sets
' hd.WEIGHTFLAG to 2 when the flag column gets a value other than 1. It then refreshes the charts,
' marks fitting out of date and marks the data unsaved. CellValidated handlers fill an empty flag
' column with 1, and all rebuilding stops while blnIsCopyPaste is set.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "PRIVATE CLASS VARIABLES"

#End Region

    ''' <summary>
    ''' delete the selected record (user defined points) of the grid view
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub tsmiDeleteRowDataPoints_Click(sender As System.Object, e As System.EventArgs) Handles tsmiDeleteRowDataPointsRetention.Click, tsmiDeleteRowDataPointsConductivity.Click, tsmiDeleteRowDataPointsWP4.Click
        ' Define menu strip and grid view control
        Dim mnu As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        ' The grid is found through the menu item's owning ContextMenuStrip and its SourceControl,
        ' which is how one handler serves all three grids.
        Dim cms As ContextMenuStrip = TryCast(mnu.Owner, ContextMenuStrip)
        Dim dgv As DataGridView = TryCast(cms.SourceControl, DataGridView)

        ' if the current row is no new row, it is going to be deleted
        If dgv.CurrentRow.IsNewRow = False Then
            ' The uncommitted new row at the bottom cannot be removed from a DataGridView, so it
            ' is skipped. The rebuild below still runs.
            dgv.Rows.Remove(dgv.CurrentRow)
        End If

        ' Call cell_EndEdit to delete cell value in the data point structure
        Select Case dgv.Name
            ' Passing Nothing as the event args skips the per-cell work that needs a row and
            ' column index. Only the full rebuild of the hd array from all remaining rows runs.
            Case Me.gridViewAddRetention.Name
                gridViewAddRetention_CellEndEdit(gridViewAddRetention, Nothing)
            Case Me.gridViewAddConductivity.Name
                gridViewAddConductivity_CellEndEdit(gridViewAddConductivity, Nothing)
            Case gridViewAddWP4.Name
                gridViewAddWP4_CellEndEdit(gridViewAddWP4, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' add a row to the grid view data point table
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub tsmiAddRowDataPoints_Click(sender As System.Object, e As System.EventArgs) Handles tsmiAddRowDataPointsRetention.Click, tsmiAddRowDataPointsConductivity.Click, tsmiAddRowDataPointsWP4.Click
        ' Define menu strip and grid view control
        Dim mnu As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = TryCast(mnu.Owner, ContextMenuStrip)
        Dim dgv As DataGridView = TryCast(cms.SourceControl, DataGridView)

        ' Add a new row in the data grid view
        Dim row As New DataGridViewRow()
        Dim intIndex As Integer = dgv.CurrentRow.Index
        ' Insert places the blank row at the current row's index and pushes the current row down.
        ' For example, with row 3 current, the new row becomes row 3 and the old one becomes row
        ' 4.
        dgv.Rows.Insert(intIndex, row)

        ' Call cell_EndEdit to update the data point structure
        Select Case dgv.Name
            Case Me.gridViewAddRetention.Name
                ' Column 2 is preset to 1. The retention rebuild still skips this row until
                ' columns 0 and 1 also hold numbers.
                dgv.Rows(intIndex).Cells(2).Value = 1
                Call gridViewAddRetention_CellEndEdit(gridViewAddRetention, Nothing)
            Case Me.gridViewAddConductivity.Name
                dgv.Rows(intIndex).Cells(2).Value = 1
                Call gridViewAddConductivity_CellEndEdit(gridViewAddConductivity, Nothing)

            Case Me.gridViewAddWP4.Name
                dgv.Rows(intIndex).Cells(4).Value = 1
                ' Real event args with column 0 are passed so the handler can address the new row.
                ' Because the column is not 4, WEIGHTFLAG is left alone. The row's empty cells
                ' reach hd.EVATH_WP4 as NaN, with column 4 as 1.
                Call gridViewAddWP4_CellEndEdit(gridViewAddWP4, New DataGridViewCellEventArgs(0, intIndex))
        End Select
    End Sub

    ''' <summary>
    ''' delete all in the grid view data point table
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub tsmiDeleteContentRowDataPoints_Click(sender As System.Object, e As System.EventArgs) Handles tsmiDeleteContentRowDataPointsRetention.Click, tsmiDeleteContentRowDataPointsConductivity.Click, tsmiDeleteContentRowDataPointsWP4.Click
        ' Define menu strip and grid view control
        Dim mnu As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = TryCast(mnu.Owner, ContextMenuStrip)
        Dim dgv As DataGridView = TryCast(cms.SourceControl, DataGridView)

        ' Clear rows of the data grid view
        ' Call cell_EndEdit to delete cell values in the data point structure
        Select Case dgv.Name
            Case Me.gridViewAddRetention.Name
                ' The rows are cleared and the array is set to Nothing before the rebuild call, so
                ' no stale points survive if the rebuild finds no rows.
                Me.gridViewAddRetention.Rows.Clear()
                hd.EVATH_MAN = Nothing
                Call gridViewAddRetention_CellEndEdit(gridViewAddRetention, Nothing)
            Case Me.gridViewAddConductivity.Name
                Me.gridViewAddConductivity.Rows.Clear()
                hd.EVAK_MAN = Nothing
                Call gridViewAddConductivity_CellEndEdit(gridViewAddConductivity, Nothing)

            Case Me.gridViewAddWP4.Name
                Me.gridViewAddWP4.Rows.Clear()
                hd.EVATH_WP4 = Nothing
                Call gridViewAddWP4_CellEndEdit(gridViewAddWP4, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' When any other cell of a WP4 row is validated, a non-numeric column 4 is set to 1.
    ''' Validating column 4 itself leaves it as entered.
    ''' </summary>
    Private Sub gridViewAddWP4_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAddWP4.CellValidated
        If e.ColumnIndex <> 4 Then
            If Not IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(4).Value) Then
                CType(sender, DataGridView).Rows(e.RowIndex).Cells(4).Value = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serves both the retention and conductivity grids and does the same for their column 2,
    ''' defaulting it to 1.
    ''' </summary>
    Private Sub gridViewAddRetention_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAddConductivity.CellValidated, gridViewAddRetention.CellValidated
        If e.ColumnIndex <> 2 Then
            If Not IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value) Then
                CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value = 1
            End If
        End If
    End Sub

    Private Sub gridViewAddRetention_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAddRetention.CellEndEdit
        ' While blnIsCopyPaste is set, grid edits reach neither hd nor the charts.
        If Me.blnIsCopyPaste Then
            Return
        End If

        ' The first pass counts complete rows, starting at -1 so cnt ends as the highest index,
        ' which is the array's upper bound. For example, 3 complete rows out of 5 give cnt = 2, so
        ' hfn(2, 2) is 3 by 3.
        Dim cnt As Integer = -1
        For i As Integer = 0 To CType(sender, DataGridView).Rows.Count - 1
            ' A row counts only when all three cells are non-null and numeric. Partly filled rows
            ' and the new row are left out.
            If Not CType(sender, DataGridView).Rows(i).Cells(0).Value Is Nothing _
                AndAlso Not CType(sender, DataGridView).Rows(i).Cells(1).Value Is Nothing _
                AndAlso Not CType(sender, DataGridView).Rows(i).Cells(2).Value Is Nothing _
                AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(0).Value) _
                AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(1).Value) _
                AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(2).Value) _
                Then cnt += 1
        Next
        If Not e Is Nothing AndAlso e.ColumnIndex = 2 Then
            If IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                ' The Object value is compared with 1 by late binding. WEIGHTFLAG is only ever
                ' raised to 2 here and never set back.
                If CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> 1 Then hd.WEIGHTFLAG = 2
            End If
        End If
        If cnt > -1 Then
            Dim hfn(cnt, 2) As Double
            ' The second pass fills the array in grid order and closes gaps left by skipped rows.
            ' For example, if only grid rows 0 and 2 are complete, they become array rows 0 and 1.
            Me.hd.EVATH_MAN = hfn
            cnt = -1
            For i As Integer = 0 To CType(sender, DataGridView).Rows.Count - 1
                If Not CType(sender, DataGridView).Rows(i).Cells(0).Value Is Nothing _
                    AndAlso Not CType(sender, DataGridView).Rows(i).Cells(1).Value Is Nothing _
                    AndAlso Not CType(sender, DataGridView).Rows(i).Cells(2).Value Is Nothing _
                    AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(0).Value) _
                    AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(1).Value) _
                    AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(2).Value) _
                    Then
                    cnt += 1
                    Me.hd.EVATH_MAN(cnt, 0) = CType(CType(sender, DataGridView).Rows(i).Cells(0).Value, Double)
                    Me.hd.EVATH_MAN(cnt, 1) = CType(CType(sender, DataGridView).Rows(i).Cells(1).Value, Double)
                    Me.hd.EVATH_MAN(cnt, 2) = CType(CType(sender, DataGridView).Rows(i).Cells(2).Value, Double)
                End If
            Next
        Else
            ' With no complete row left, the array is dropped rather than kept with old points.
            If Not Me.hd.EVATH_MAN Is Nothing Then Me.hd.EVATH_MAN = Nothing
        End If

        ' Call refresh procedure
        Evaluation_RefreshCharts(hd)

        ' Any change to the points makes earlier fitting results stale and the data unsaved. The
        ' same order is used in every handler.
        Fitting_OutOfDate(hd)

        ' Set isSaved on false
        hd.IsSaved = False
        SaveStatusChanged(hd)
    End Sub

    Private Sub gridViewAddWP4_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAddWP4.CellEndEdit
        If Me.blnIsCopyPaste Then
            Return
        End If

        Dim muckWP4 As Single
        ' compute muck
        If Not e Is Nothing AndAlso IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(0).Value) AndAlso IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(1).Value) AndAlso IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value) AndAlso IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(3).Value) Then
            ' The result is computed only for the edited row, as (col1 - col2) / (col2 - col3) *
            ' 100 in Single precision, and stored in column 5 rounded to 2 places. For example,
            ' 12, 11 and 10 give 1 / 1 * 100 = 100.
            muckWP4 = CSng((CType(sender, DataGridView).Rows(e.RowIndex).Cells(1).Value - CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value) / (CType(sender, DataGridView).Rows(e.RowIndex).Cells(2).Value - CType(sender, DataGridView).Rows(e.RowIndex).Cells(3).Value) * 100)
            CType(sender, DataGridView).Rows(e.RowIndex).Cells(5).Value = Math.Round(muckWP4, 2)
            ' Column 6 is the unrounded value from column 5 times Density, where Density is
            ' rounded to two decimals by formatting and parsing it back. For example, 100 times a
            ' density of 1.2345, read as 1.23, gives 123.
            CType(sender, DataGridView).Rows(e.RowIndex).Cells(6).Value = Math.Round(muckWP4 * CDbl(VB.Format(Density(hd.SoilDryWeight, hd.A * hd.Zcol + hd.VolumeCorrection - 1.0), "#0.00")), 2)
        End If

        If Not e Is Nothing AndAlso e.ColumnIndex = 4 Then
            If IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                If CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> 1 Then hd.WEIGHTFLAG = 2
            End If
        End If

        ' Unlike the other two grids, every grid row is kept, including incomplete ones. The array
        ' has RowCount rows and 7 columns, so array indices match grid row indices.
        If CType(sender, DataGridView).RowCount >= 1 Then
            Dim hfn(CType(sender, DataGridView).RowCount - 1, 6) As Double
            Me.hd.EVATH_WP4 = hfn
            For i As Integer = 0 To CType(sender, DataGridView).Rows.Count - 1
                ' Any non-numeric or empty cell is stored as Double.NaN instead of dropping the
                ' row.
                Me.hd.EVATH_WP4(i, 0) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(0).Value), CType(sender, DataGridView).Rows(i).Cells(0).Value, Double.NaN)
                Me.hd.EVATH_WP4(i, 1) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(1).Value), CType(sender, DataGridView).Rows(i).Cells(1).Value, Double.NaN)
                Me.hd.EVATH_WP4(i, 2) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(2).Value), CType(sender, DataGridView).Rows(i).Cells(2).Value, Double.NaN)
                Me.hd.EVATH_WP4(i, 3) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(3).Value), CType(sender, DataGridView).Rows(i).Cells(3).Value, Double.NaN)
                Me.hd.EVATH_WP4(i, 4) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(4).Value), CType(sender, DataGridView).Rows(i).Cells(4).Value, Double.NaN)
                Me.hd.EVATH_WP4(i, 5) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(5).Value), CType(sender, DataGridView).Rows(i).Cells(5).Value, Double.NaN)
                Me.hd.EVATH_WP4(i, 6) = IIf(IsNumeric(CType(sender, DataGridView).Rows(i).Cells(6).Value), CType(sender, DataGridView).Rows(i).Cells(6).Value, Double.NaN)
            Next
            ' Call refresh procedure
            Evaluation_RefreshCharts(hd)
            Fitting_OutOfDate(hd)

            ' Set isSaved on false
            hd.IsSaved = False
            SaveStatusChanged(hd)

        Else
            ' With no rows, charts and save state are touched only if there was an array to
            ' remove.
            If Not Me.hd.EVATH_WP4 Is Nothing Then
                Me.hd.EVATH_WP4 = Nothing
                ' Call refresh procedure
                Evaluation_RefreshCharts(hd)
                Fitting_OutOfDate(hd)

                ' Set isSaved on false
                hd.IsSaved = False
                SaveStatusChanged(hd)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Follows the same two-pass rebuild as the retention grid, but writes hd.EVAK_MAN from the
    ''' conductivity grid.
    ''' </summary>
    Private Sub gridViewAddConductivity_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAddConductivity.CellEndEdit
        If Me.blnIsCopyPaste Then
            Return
        End If

        Dim cnt As Integer = -1
        For i As Integer = 0 To CType(sender, DataGridView).Rows.Count - 1
            If Not CType(sender, DataGridView).Rows(i).Cells(0).Value Is Nothing _
                AndAlso Not CType(sender, DataGridView).Rows(i).Cells(1).Value Is Nothing _
                AndAlso Not CType(sender, DataGridView).Rows(i).Cells(2).Value Is Nothing _
                AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(0).Value) _
                AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(1).Value) _
                AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(2).Value) _
                Then cnt += 1
        Next

        If Not e Is Nothing AndAlso e.ColumnIndex = 2 Then
            If IsNumeric(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                If CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> 1 Then hd.WEIGHTFLAG = 2
            End If
        End If

        'Update hydraulic conductivities
        If cnt > -1 Then
            ' cnt is the highest index of complete rows, so the array holds cnt + 1 rows of three
            ' values.
            Dim hd_fitmod_new(cnt, 2) As Double
            Me.hd.EVAK_MAN = hd_fitmod_new
            cnt = -1
            For i As Integer = 0 To CType(sender, DataGridView).Rows.Count - 1
                If Not CType(sender, DataGridView).Rows(i).Cells(0).Value Is Nothing _
                    AndAlso Not CType(sender, DataGridView).Rows(i).Cells(1).Value Is Nothing _
                    AndAlso Not CType(sender, DataGridView).Rows(i).Cells(2).Value Is Nothing _
                    AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(0).Value) _
                    AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(1).Value) _
                    AndAlso IsNumeric(CType(sender, DataGridView).Rows(i).Cells(2).Value) _
                    Then
                    cnt += 1
                    Me.hd.EVAK_MAN(cnt, 0) = CType(CType(sender, DataGridView).Rows(i).Cells(0).Value, Double)
                    Me.hd.EVAK_MAN(cnt, 1) = CType(CType(sender, DataGridView).Rows(i).Cells(1).Value, Double)
                    Me.hd.EVAK_MAN(cnt, 2) = CType(CType(sender, DataGridView).Rows(i).Cells(2).Value, Double)
                End If
            Next
        Else
            If Not Me.hd.EVAK_MAN Is Nothing Then Me.hd.EVAK_MAN = Nothing
        End If

        ' Call refresh procedure
        Evaluation_RefreshCharts(hd)
        Fitting_OutOfDate(hd)

        ' Set isSaved on false
        hd.IsSaved = False
        SaveStatusChanged(hd)
    End Sub

    Private Sub cmdOptimizationparameterEvaluation_Click(sender As System.Object, e As System.EventArgs) Handles mnuOptimizationparameterEvaluation.Click, mnuOptimizationparameterEvaluation2.Click
        Dim furtherparametersConRet As frmFurtherParameters
        ' The parameter dialog is opened modally in "Evaluation" mode on the shared hd object.
        furtherparametersConRet = New frmFurtherParameters(hd, "Evaluation")
        furtherparametersConRet.ShowDialog()
        ' Evaluation results are marked out of date only when the dialog closes with OK. Cancel
        ' leaves them as they are.
        If furtherparametersConRet.DialogResult = Windows.Forms.DialogResult.OK Then
            Evaluation_OutOfDate(hd)
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here once its
        ' result has been read.
        furtherparametersConRet.Dispose()
    End Sub

    Private Sub mnuUpdate_Evaluation_Click(sender As System.Object, e As System.EventArgs) Handles mnuUpdate_Evaluation.Click
        ' Recomputes the evaluation for hd on demand from the menu.
        Evaluation_Refresh(hd)
    End Sub
End Class
