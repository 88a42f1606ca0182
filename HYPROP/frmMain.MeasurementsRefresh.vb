' Keeps the measurement part of the main form in step with a HypropData set. Measurements_Refresh
' turns the sensor depths into tension offsets, then rebuilds the tension and weight grids and
' their ProEssentials charts. Measurement_OutOfDate does the same, then also marks the evaluation
' stale and the data unsaved. Measurements_New resets zoom and chart formatting, and adds or drops
' the two EC-5 grid columns depending on whether extra sensor data exist. The table and chart
' fillers read their samples from the form's hd field and take only display flags from the Data
' argument, so hd must hold the same set. The notes grid's context menu edits rows, then reports
' the change through dgvNotes_CellValueChanged.
Imports System.Runtime.Serialization.Formatters.Binary
Imports Gigasoft.ProEssentials.Enums
Imports HYPROP.Probe
Imports LogicNP
Imports ClosedXML.Excel
Imports HYPROP.Forms
Imports VMDS.IrrimaxReaderDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub Information_Validating_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZ1.KeyPress, txtZ2.KeyPress, txtA.KeyPress, txtZcol.KeyPress, txtBubbelPointTop.KeyPress, txtBubbelPointBottom.KeyPress, txtDensitySoildSubstance.KeyPress, txtTopTensiometerCorrection.KeyPress, txtBottomTensiometerCorrection.KeyPress, txtWeightCorrection.KeyPress, txtVolumeCorrection.KeyPress, txtSampleName.KeyPress, txtSoilsamplering_Weight.KeyPress, txtMK_Weight.KeyPress, txtsigma_w.KeyPress, txtsigma_h.KeyPress
        ' Setting Handled drops the key. Enter (code 13) therefore never reaches these boxes, and
        ' any key that Information_ValidateKeyPress rejects is ignored.
        If Asc(e.KeyChar) = 13 Or Information_ValidateKeyPress(sender, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub


    Private Sub rtxtNote_LostFocus(sender As Object, e As EventArgs) Handles rtxtNote.LostFocus

    End Sub

    Private Sub rtxtNote_ModifiedChanged(sender As Object, e As EventArgs) Handles rtxtNote.ModifiedChanged

    End Sub

    Private Sub rtxtNote_Leave(sender As Object, e As EventArgs) Handles rtxtNote.Leave


    End Sub

    '==================================NOTEN===================================
    Private Sub tsmiDeleteRowNotes_Click(sender As Object, e As EventArgs) Handles tsmiDeleteRowNotes.Click
        Dim menuItem As ToolStripMenuItem
        Dim contextMenu As ContextMenuStrip
        Dim fieldControl As DataGridView

        ' The grid is found through the menu chain: the clicked item's owner is the context menu,
        ' and its SourceControl is the right-clicked grid. One handler can then serve any grid
        ' that uses this menu.
        menuItem = TryCast(sender, ToolStripMenuItem)
        contextMenu = TryCast(menuItem.Owner, ContextMenuStrip)
        fieldControl = TryCast(contextMenu.SourceControl, DataGridView)
        ' The placeholder new row at the bottom cannot be removed, so only committed rows are
        ' deleted.
        If fieldControl.CurrentRow.IsNewRow = False Then fieldControl.Rows.Remove(fieldControl.CurrentRow)
        ' Row changes are reported through the same handler used for cell edits, with the grid as
        ' sender and no event arguments.
        dgvNotes_CellValueChanged(fieldControl, Nothing)

    End Sub

    '=============================================NOTES=====================================
    Private Sub tsmiAddRowNotes_Click(sender As Object, e As EventArgs) Handles tsmiAddRowNotes.Click
        Dim menuItem As ToolStripMenuItem
        Dim contextMenu As ContextMenuStrip
        Dim fieldControl As DataGridView

        menuItem = TryCast(sender, ToolStripMenuItem)
        contextMenu = TryCast(menuItem.Owner, ContextMenuStrip)
        fieldControl = TryCast(contextMenu.SourceControl, DataGridView)

        ' The blank row goes in at the current row's index, so it appears above the selected row.
        ' With row 2 selected, the new row becomes row 2 and the old one row 3.
        fieldControl.Rows.Insert(fieldControl.CurrentRow.Index, New DataGridViewRow)
        dgvNotes_CellValueChanged(fieldControl, Nothing)
    End Sub

    Private Sub tsmiDeleteContentRowNotes_Click(sender As Object, e As EventArgs) Handles tsmiDeleteContentRowNotes.Click
        Dim menuItem As ToolStripMenuItem
        Dim contextMenu As ContextMenuStrip
        Dim fieldControl As DataGridView

        menuItem = TryCast(sender, ToolStripMenuItem)
        contextMenu = TryCast(menuItem.Owner, ContextMenuStrip)
        fieldControl = TryCast(contextMenu.SourceControl, DataGridView)

        ' All rows are removed; the grid's new-row placeholder stays if adding rows is allowed.
        fieldControl.Rows.Clear()
        dgvNotes_CellValueChanged(fieldControl, Nothing)

    End Sub

    '======================Refresh=================================
    Public Sub Measurement_OutOfDate(ByVal Data As HypropData)
        ' The measurement view is rebuilt first, then the evaluation is flagged stale, and only
        ' then is the unsaved state set and shown.
        Measurements_Refresh(Data)
        Evaluation_OutOfDate(Data)
        Data.IsSaved = False
        SaveStatusChanged(Data)
    End Sub

    Public Sub Measurements_New() ' Alles zurücksetzen
        ' Zoom is undone before reformatting so the reset charts start from their full range.
        Me.FormatTensionGraph.PeFunction.UndoZoom()
        Me.FormatScalesGraph.PeFunction.UndoZoom()
        ' A fresh HypropData gives both chart formatters an empty set, clearing the plotted
        ' measurements.
        Dim init = New HypropData
        Charts.FormatTensionChart(FormatTensionGraph, init)
        Charts.FormatScalesChart(FormatScalesGraph, init)
        ' The EC-5 columns, which TensionTable_Refresh fills as cells 4 and 5, exist only while hd
        ' carries additional sensor values. The Contains checks keep repeated calls from adding a
        ' column twice or removing a missing one.
        If hd IsNot Nothing AndAlso hd.AdditionalDatas IsNot Nothing AndAlso hd.AdditionalDatas.Value IsNot Nothing Then 'Neue Daten
            If dgvTension.Columns.Contains("EC-5 Raw") = False Then
                dgvTension.Columns.Add("EC-5 Raw", "EC-5 Raw [mV]")
            End If
            If dgvTension.Columns.Contains("EC-5 ε") = False Then
                dgvTension.Columns.Add("EC-5 ε", "EC-5 ε [-]")
            End If
        Else
            If dgvTension.Columns.Contains("EC-5 Raw") Then
                dgvTension.Columns.Remove("EC-5 Raw")
            End If

            If dgvTension.Columns.Contains("EC-5 ε") Then
                dgvTension.Columns.Remove("EC-5 ε")
            End If
        End If


    End Sub

    Public Sub Measurements_Refresh(ByVal Data As HypropData)

        If Data.UseAirEntryPoint = True Then
            mnuSetAirEntryPoint.Checked = True
        Else
            mnuSetAirEntryPoint.Checked = False
        End If
        ' Depths Z2 and Z1 become tension offsets by multiplying by 0.981, stored as Single. For
        ' example, Z2 = 2.5 gives OffsetBottom = 2.4525.
        Data.Tension.OffsetBottom = CType((Data.Z2 * 0.981), Single)
        Data.Tension.OffsetTop = CType((Data.Z1 * 0.981), Single)

        Charts.DisplayMeasuredValueSelector(FormatTensionGraph, FormatScalesGraph, Data)

        ' Tension is refreshed before weight; each table and chart is rebuilt from scratch rather
        ' than updated.
        Tension_Refresh(Data)
        Weight_Refresh(Data)

    End Sub


    '===============================================================
    Private Sub Tension_Refresh(ByVal Data As HypropData)

        TensionTable_Refresh(Data)
        TensionChart_Refresh(Data)


    End Sub


    Private Sub TensionTable_Refresh(ByVal Data As HypropData)
        Dim i As Integer
        Dim n As Integer = 0

        ' Dropping the current cell and cancelling any pending edit before Rows.Clear keeps a
        ' half-finished edit from carrying over into the rebuilt rows.
        dgvTension.CurrentCell = Nothing
        dgvTension.CancelEdit()
        dgvTension.Rows.Clear()
        ' The loop runs to Length inclusive, so Length acts as the index of the last sample:
        ' Length = 3 gives four rows, 0 to 3. The rows come from hd, not from Data.
        For i = 0 To hd.Tension.Length
            dgvTension.Rows.Add()
            dgvTension.Rows.Item(n).Cells(0).Value = hd.Tension.DateTime(i)
            dgvTension.Rows.Item(n).Cells(1).Value = hd.Tension(i)
            dgvTension.Rows.Item(n).Cells(2).Value = hd.Tension.TensionTop(i)
            dgvTension.Rows.Item(n).Cells(3).Value = hd.Tension.Temperature(i)
            ' Cells 4 and 5 take the two rows of AdditionalDatas.Value for sample i. Any exception
            ' here, for example when the EC-5 columns are absent or the extra data is shorter than
            ' the tension series, is swallowed, so the row keeps only its first four cells.
            If hd.AdditionalDatas IsNot Nothing AndAlso hd.AdditionalDatas.Value IsNot Nothing Then
                Try
                    dgvTension.Rows.Item(n).Cells(4).Value = hd.AdditionalDatas.Value(0, i)
                    dgvTension.Rows.Item(n).Cells(5).Value = hd.AdditionalDatas.Value(1, i)
                Catch ex As Exception
                End Try
            End If
            n += 1

        Next
    End Sub

    ''' <summary>
    ''' Series layout as filled below: 2 holds bottom tension and 3 top tension; 4 and 5 hold the
    ''' same readings outside the calculation window; 6 and 7 the interpolated curves; 0 and 1 the
    ''' bottom and top bubble-point series. -99999 marks a point that is not drawn.
    ''' </summary>
    Private Sub TensionChart_Refresh(ByVal Data As HypropData)

        Dim n As Integer = 0

        Charts.FormatTensionChart(FormatTensionGraph, hd)
        FormatTensionGraph.PeString.YAxisLabel = "Tension [" & tuTensionUnit.ToString() & "]"
        Dim unitFactor As Single = HypropData.GetTensionUnitFactor(tuTensionUnit)

        Dim mw As Single = 0
        Dim padding As Single = 0
        ' Without the air entry point, series 0 to 5 are blanked over the whole point buffer
        ' first. The loop below writes only one pair of series per sample, and the other pair must
        ' not keep values from an earlier refresh.
        If Data.UseAirEntryPoint = False Then
            For i As Integer = 0 To FormatTensionGraph.PeData.Points - 1
                FormatTensionGraph.PeData.Y(0, i) = -99999
                FormatTensionGraph.PeData.Xii(0, i) = -99999
                FormatTensionGraph.PeData.Y(1, i) = -99999
                FormatTensionGraph.PeData.Xii(1, i) = -99999
                FormatTensionGraph.PeData.Y(2, i) = -99999
                FormatTensionGraph.PeData.Xii(2, i) = -99999
                FormatTensionGraph.PeData.Y(3, i) = -99999
                FormatTensionGraph.PeData.Xii(3, i) = -99999

                FormatTensionGraph.PeData.Y(4, i) = -99999
                FormatTensionGraph.PeData.Xii(4, i) = -99999
                FormatTensionGraph.PeData.Y(5, i) = -99999
                FormatTensionGraph.PeData.Xii(5, i) = -99999
            Next
        End If
        For i As Integer = 0 To hd.Tension.Length
            ' With the air entry point, series 2 and 3 get every reading. Series 4 and 5 repeat a
            ' reading only outside its sensor's window, which ends at StopCalculationBottom or
            ' StopCalculationTop; inside the window they are blanked.
            If Data.UseAirEntryPoint = True Then
                ' The comparison uses OLE Automation dates (days as doubles), so the window is
                ' half-open: a sample at exactly StartMeasurement is inside, one at exactly the
                ' stop time is outside.
                If hd.StartMeasurement.ToOADate <= hd.Tension.DateTime(i).ToOADate And hd.StopCalculationBottom.ToOADate > hd.Tension.DateTime(i).ToOADate Then
                    FormatTensionGraph.PeData.Y(4, n) = -99999
                    FormatTensionGraph.PeData.Xii(4, n) = -99999
                    ' Every tension value drawn is multiplied by the factor of tuTensionUnit, so the
                    ' chart follows the selected unit while the table shows the raw values.
                    FormatTensionGraph.PeData.Y(2, n) = hd.Tension(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(2, n) = hd.Tension.DateTime(i).ToOADate
                Else
                    FormatTensionGraph.PeData.Y(4, n) = hd.Tension(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(4, n) = hd.Tension.DateTime(i).ToOADate
                    FormatTensionGraph.PeData.Y(2, n) = hd.Tension(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(2, n) = hd.Tension.DateTime(i).ToOADate

                End If
                If hd.StartMeasurement.ToOADate <= hd.Tension.DateTime(i).ToOADate And hd.StopCalculationTop.ToOADate > hd.Tension.DateTime(i).ToOADate Then
                    FormatTensionGraph.PeData.Y(5, n) = -99999
                    FormatTensionGraph.PeData.Xii(5, n) = -99999
                    FormatTensionGraph.PeData.Y(3, n) = hd.Tension.TensionTop(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(3, n) = hd.Tension.DateTime(i).ToOADate
                Else
                    FormatTensionGraph.PeData.Y(5, n) = hd.Tension.TensionTop(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(5, n) = hd.Tension.DateTime(i).ToOADate
                    FormatTensionGraph.PeData.Y(3, n) = hd.Tension.TensionTop(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(3, n) = hd.Tension.DateTime(i).ToOADate
                End If
            Else
                ' Without the air entry point, one window ending at StopCalculation sends each
                ' sample either to series 2 and 3 (inside) or to 4 and 5 (outside), never both.
                If hd.StartMeasurement.ToOADate <= hd.Tension.DateTime(i).ToOADate And hd.StopCalculation.ToOADate > hd.Tension.DateTime(i).ToOADate Then ' Alle unterhalb der Line
                    FormatTensionGraph.PeData.Y(3, n) = hd.Tension.TensionTop(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(3, n) = hd.Tension.DateTime(i).ToOADate
                    FormatTensionGraph.PeData.Y(2, n) = hd.Tension(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(2, n) = hd.Tension.DateTime(i).ToOADate
                Else
                    FormatTensionGraph.PeData.Y(4, n) = hd.Tension(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(4, n) = hd.Tension.DateTime(i).ToOADate
                    FormatTensionGraph.PeData.Y(5, n) = hd.Tension.TensionTop(i) * unitFactor
                    FormatTensionGraph.PeData.Xii(5, n) = hd.Tension.DateTime(i).ToOADate
                End If
            End If
            n = n + 1


        Next
        ' OUTINTERPOL has four columns, so Length / 4 is its row count: Length 400 gives rows 0 to
        ' 99. Column 0 is days after StartCalcualtion, turned into seconds with 86400 per day. For
        ' example, 0.25 becomes 21600 s, six hours after the start.
        If hd.OUTINTERPOL IsNot Nothing Then
            Dim actuallDateTime As DateTime = hd.StartCalcualtion
            Dim bubblePointBottomReached As Boolean = False
            Dim bubblePointTopReached As Boolean = False
            For i As Integer = 0 To hd.OUTINTERPOL.Length / 4 - 1
                FormatTensionGraph.PeData.Xii(0, i) = actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate
                FormatTensionGraph.PeData.Xii(1, i) = actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate
                FormatTensionGraph.PeData.Xii(6, i) = actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate
                FormatTensionGraph.PeData.Xii(7, i) = actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate

                ' Columns 1 and 2 are negated and scaled by 0.981, so a value of 100 is plotted at
                ' -98.1. Unlike the measured series, they are not multiplied by unitFactor.
                FormatTensionGraph.PeData.Y(6, i) = -1 * (hd.OUTINTERPOL(i, 1)) * 0.981
                FormatTensionGraph.PeData.Y(7, i) = -1 * (hd.OUTINTERPOL(i, 2)) * 0.981
                FormatTensionGraph.PePlot.PointTypes(6, i) = PointType.Dot
                FormatTensionGraph.PePlot.PointTypes(7, i) = PointType.Dot

                If hd.UseAirEntryPoint = True Then
                    ' DateTime.Compare returns 0 only for identical ticks, so a bubble point is
                    ' marked here only if its time matches a row exactly. A point falling between
                    ' rows is handled after the loop.
                    If DateTime.Compare(hd.TensionBottomBubblePoint, actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400)) = 0 Then

                        ' The marker height is BubbelPointBottom times 1000, so 0.35 plots at 350.
                        FormatTensionGraph.PeData.Y(0, i) = hd.BubbelPointBottom * 1000
                        FormatTensionGraph.PePlot.PointTypes(0, i) = PointType.DotSolid
                        bubblePointBottomReached = True

                    Else

                        ' From StopCalculationBottom on, series 0 continues with column 2 negated,
                        ' without the 0.981 factor used for series 7, and with point type -1.
                        ' Before that time the point is hidden.
                        If hd.StopCalculationBottom.ToOADate <= actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate Then
                            FormatTensionGraph.PeData.Y(0, i) = -1 * (hd.OUTINTERPOL(i, 2))
                            FormatTensionGraph.PePlot.PointTypes(0, i) = -1
                        Else
                            FormatTensionGraph.PeData.Y(0, i) = -99999
                            FormatTensionGraph.PeData.Xii(0, i) = -99999
                        End If
                    End If
                    ' The top sensor follows the same rules, using TensionTopBubblePoint,
                    ' BubbelPointTop, StopCalculationTop and column 1.
                    If DateTime.Compare(hd.TensionTopBubblePoint, actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400)) = 0 Then
                        FormatTensionGraph.PeData.Y(1, i) = hd.BubbelPointTop * 1000
                        FormatTensionGraph.PePlot.PointTypes(1, i) = PointType.DotSolid
                        bubblePointTopReached = True
                    Else
                        If hd.StopCalculationTop.ToOADate <= actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate Then
                            FormatTensionGraph.PeData.Y(1, i) = 1 * (hd.OUTINTERPOL(i, 1) * -1)
                            FormatTensionGraph.PePlot.PointTypes(1, i) = -1
                        Else
                            FormatTensionGraph.PeData.Y(1, i) = -99999
                            FormatTensionGraph.PeData.Xii(1, i) = -99999
                        End If

                    End If

                End If
            Next
            ' If no row matched a bubble-point time exactly, the marker goes on the last
            ' interpolated row instead. This replaces that row's value and moves its X to the
            ' bubble-point time.
            If Data.UseAirEntryPoint = True Then
                If bubblePointBottomReached = False And Data.UseAirEntryPoint = True Then
                    FormatTensionGraph.PeData.Y(0, CInt(hd.OUTINTERPOL.Length / 4 - 1)) = hd.BubbelPointBottom * 1000
                    FormatTensionGraph.PePlot.PointTypes(0, CInt(hd.OUTINTERPOL.Length / 4 - 1)) = PointType.DotSolid
                    FormatTensionGraph.PeData.Xii(0, CInt(hd.OUTINTERPOL.Length / 4 - 1)) = hd.TensionBottomBubblePoint.ToOADate
                End If
                If bubblePointTopReached = False And Data.UseAirEntryPoint = True Then
                    FormatTensionGraph.PeData.Y(1, CInt(hd.OUTINTERPOL.Length / 4 - 1)) = hd.BubbelPointTop * 1000
                    FormatTensionGraph.PePlot.PointTypes(1, CInt(hd.OUTINTERPOL.Length / 4 - 1)) = PointType.DotSolid
                    FormatTensionGraph.PeData.Xii(1, CInt(hd.OUTINTERPOL.Length / 4 - 1)) = hd.TensionTopBubblePoint.ToOADate
                End If
            End If
            If Data.UseAirEntryPoint = True Then
                ' Points past the interpolated rows are hidden in series 6 and 7 and in the Y
                ' values of series 0 and 1, so a shorter result leaves no earlier points on
                ' screen.
                For i As Integer = CInt(hd.OUTINTERPOL.Length / 4) To FormatTensionGraph.PeData.Points - 1
                    FormatTensionGraph.PeData.Xii(6, i) = -99999
                    FormatTensionGraph.PeData.Xii(7, i) = -99999

                    FormatTensionGraph.PeData.Y(6, i) = -99999
                    FormatTensionGraph.PeData.Y(7, i) = -99999
                    FormatTensionGraph.PeData.Y(0, i) = -99999
                    FormatTensionGraph.PeData.Y(1, i) = -99999
                Next
            End If
            ' With ShowCurl off, the interpolated curves written above are hidden over the whole
            ' buffer.
            If Data.ShowCurl = False Then
                For i As Integer = 0 To FormatTensionGraph.PeData.Points - 1

                    FormatTensionGraph.PeData.Y(6, i) = -99999
                    FormatTensionGraph.PeData.Xii(6, i) = -99999
                    FormatTensionGraph.PeData.Y(7, i) = -99999
                    FormatTensionGraph.PeData.Xii(7, i) = -99999
                Next
            End If

        End If
        ' The X range runs from the first to the last tension sample, index Length.
        FormatTensionGraph.PeGrid.Configure.ManualMinX = hd.Tension.DateTime(0).ToOADate
        FormatTensionGraph.PeGrid.Configure.ManualMaxX = hd.Tension.DateTime(hd.Tension.Length).ToOADate
        ' Reinitializing comes after every series is written, so the chart picks up all new values
        ' before it is repainted.
        FormatTensionGraph.PeFunction.ReinitializeResetImage()
        FormatTensionGraph.Refresh()


    End Sub

    Public Sub Weight_Refresh(ByVal Data As HypropData)
        WeightTable_Refresh(Data)
        WeightChart_Refresh(Data)
    End Sub

    Private Sub WeightTable_Refresh(ByVal Data As HypropData)
        Dim n As Integer = 0


        ' Same edit reset as the tension grid before its rows are rebuilt.
        Me.dgvWeight.CurrentCell = Nothing
        Me.dgvWeight.CancelEdit()
        Me.dgvWeight.Rows.Clear()
        For i As Integer = 0 To hd.Weight.Length
            Me.dgvWeight.Rows.Add()
            Me.dgvWeight.Rows.Item(n).Cells(0).Value = hd.Weight.DateTime(i)
            ' Format returns text rounded to two decimals, so 123.456 becomes "123.46"; these
            ' three cells hold strings, not numbers.
            Me.dgvWeight.Rows.Item(n).Cells(1).Value = Format(hd.Weight(i), "0.00")
            Me.dgvWeight.Rows.Item(n).Cells(2).Value = Format(hd.Weight.NetWeight(i), "0.00")
            Me.dgvWeight.Rows.Item(n).Cells(3).Value = Format(hd.Weight.DiffWeight(i), "0.00")

            n += 1
        Next

    End Sub

    Private Sub WeightChart_Refresh(ByVal Data As HypropData)

        ' Series 0 is the measured net weight; series 1 is column 3 of OUTINTERPOL.
        Charts.FormatScalesChart(FormatScalesGraph, hd)


        ' Like the tension loop, this runs to Length inclusive, writing Length + 1 points.
        For i As Integer = 0 To hd.Weight.Length
            FormatScalesGraph.PeData.Xii(0, i) = hd.Weight.DateTime(i).ToOADate
            FormatScalesGraph.PeData.Y(0, i) = hd.Weight.NetWeight(i)

        Next

        ' Points from Weight.Length + 1 up to the last one are set to -99999, so weight points
        ' left over from longer data are not drawn.
        For i As Integer = hd.Weight.Length + 1 To FormatScalesGraph.PeData.Points - 1
            FormatScalesGraph.PeData.Xii(0, i) = -99999
            FormatScalesGraph.PeData.Y(0, i) = -99999
        Next
        ' Series 1 is filled only when interpolation results exist and ShowCurl is set; otherwise
        ' all its points are hidden. Column 0 goes onto the time axis by the same day-to-second
        ' conversion as on the tension chart.
        If hd.OUTINTERPOL IsNot Nothing And Data.ShowCurl = True Then
            Dim actuallDateTime As DateTime = hd.StartCalcualtion
            For i As Integer = 0 To hd.OUTINTERPOL.Length / 4 - 1

                FormatScalesGraph.PeData.Xii(1, i) = actuallDateTime.AddSeconds(hd.OUTINTERPOL(i, 0) * 86400).ToOADate
                FormatScalesGraph.PeData.Y(1, i) = hd.OUTINTERPOL(i, 3)
                FormatScalesGraph.PePlot.PointTypes(1, i) = PointType.Dot


            Next

            ' Starting at the row count, the first index past the last interpolated row, the rest
            ' of series 1 is hidden.
            For i As Integer = hd.OUTINTERPOL.Length / 4 To FormatScalesGraph.PeData.Points - 1
                FormatScalesGraph.PeData.Xii(1, i) = -99999
                FormatScalesGraph.PeData.Y(1, i) = -99999
            Next
        Else
            For i As Integer = 0 To FormatScalesGraph.PeData.Points - 1
                FormatScalesGraph.PeData.Xii(1, i) = -99999
                FormatScalesGraph.PeData.Y(1, i) = -99999
            Next
        End If

        ' The scales chart takes its X range from the tension timestamps, not the weight ones, so
        ' both charts span the same time.
        FormatScalesGraph.PeGrid.Configure.ManualMinX = hd.Tension.DateTime(0).ToOADate
        FormatScalesGraph.PeGrid.Configure.ManualMaxX = hd.Tension.DateTime(hd.Tension.Length).ToOADate
        FormatScalesGraph.PeFunction.ReinitializeResetImage()
        FormatScalesGraph.Refresh()

    End Sub

End Class
