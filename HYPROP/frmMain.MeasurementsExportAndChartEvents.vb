' Builds Excel export tables from a measurement data set and handles the measurement tab's
' toolbar, grid and chart events. Measurements_Export either merges tension and weight readings
' into one table when their timestamps match, or writes up to three separate tables; each table
' gets a bold header style and one generated style per data row, both registered on the DS2XL
' exporter. On the charts, a vertical line is dragged in three steps: the annotation hot-spot
' event arms blnFlagLineMove and records intAnnotationIndex, MouseMove moves the matching boundary
' in hd and recalculates, and MouseUp or MouseLeave disarms the drag. Handlers that change
' boundaries rerun Calculation and then mark results out of date.
Imports Gigasoft.ProEssentials
Imports Gigasoft.ProEssentials.Enums
Imports Gigasoft.ProEssentials.Utilities
Imports Gigasoft.ProEssentials.EventArg
Imports Gigasoft.ProEssentials.Axis
Imports Gigasoft.ProEssentials.Color
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports ClosedXML.Excel
Imports VM.xPort

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'globale Variablen
    '#Measurements###############################################################
  
#Region " I/O Marshalling"
    ''' <summary>
    ''' Fills dt with DataTables and registers their styles on xporter; UseSync only has an effect
    ''' when it is True, because the timestamp check below can turn it off but never turn it on. The
    ''' function always returns True, and exceptions propagate to the caller.
    ''' </summary>
    Public Function Measurements_Export(ByVal Data As HypropData, ByRef dt() As DataTable, ByRef xporter As DS2XL, Optional ByVal UseSync As Boolean = True) As Boolean
        Dim Sync As Boolean = UseSync
        'Check if Tension and Weight measurement data have the same time reading
        'to display measurement data as table instead of two separate tables.
        If Not (Data.Weight.DateTime Is Nothing) Then
            ' The tables merge only when both series have the same length and every pair of
            ' timestamps is equal; the first mismatch ends the scan. Two empty series count as
            ' synchronised.
            If Data.Tension.DateTime.Length = Data.Weight.DateTime.Length Then
                For intLoop As Integer = 0 To Data.Tension.DateTime.Length - 1
                    If Data.Tension.DateTime(intLoop) <> Data.Weight.DateTime(intLoop) Then
                        Sync = False
                        Exit For
                    End If
                Next
            Else
                Sync = False
            End If
        Else
            Sync = False
        End If
        'write data to excel file

        'if measurement data are Sync
        If Sync Then
            ' The merged layout is always a single table in dt(0).
            ReDim dt(0)
            dt(0) = New DataTable(tabMeasurements.Text)
            Dim booAdditionalDataAvailable As Boolean = False
            ' Seven fixed columns: time and three tension values, then three weight values whose
            ' headers are taken from grid columns 1 to 3. The two additional-data columns are
            ' appended only when both AdditionalDatas and its Value array exist, and
            ' booAdditionalDataAvailable records this so each row supplies the matching number of
            ' values.
            With dt(0).Columns
                .Add(dgvTension.Columns(0).HeaderText, GetType(System.DateTime))
                .Add(dgvTension.Columns(1).HeaderText, GetType(Decimal))
                .Add(dgvTension.Columns(2).HeaderText, GetType(Decimal))
                .Add(dgvTension.Columns(3).HeaderText, GetType(Decimal))
                .Add(dgvWeight.Columns(1).HeaderText, GetType(Decimal))
                .Add(dgvWeight.Columns(2).HeaderText, GetType(Decimal))
                .Add(dgvWeight.Columns(3).HeaderText, GetType(Decimal))
                If Not (Data.AdditionalDatas Is Nothing) Then
                    If Not (Data.AdditionalDatas.Value Is Nothing) Then
                        .Add(Data.AdditionalDatas.ValueName(0), GetType(Single))
                        .Add(Data.AdditionalDatas.ValueName(1), GetType(Single))
                        booAdditionalDataAvailable = True
                    End If
                End If
            End With

            'Create style for header
            Dim dtstyle As New VM.xPort.Style("HeaderStyle_" & dt(0).TableName, dt(0).TableName, -1, 0, -1, dt(0).Columns.Count - 1)
            ' The header style spans columns 0 through the last column of this table, so it must
            ' be built after every column has been added.
            Dim font1 As New Font("Calibri", 11, FontStyle.Bold)
            dtstyle.Font = font1
            xporter.Styles.Add(dtstyle)

            Dim i As Integer
            ' The row count comes from hd.Tension.DateTime, not from Data. Every value is rounded
            ' to 2 decimals, so 12.3456 becomes 12.35.
            For i = 0 To hd.Tension.DateTime.Length - 1
                'Export data as table format in Excel
                If booAdditionalDataAvailable = False Then
                    ' If either net or diff weight is NaN, both cells are passed as Nothing
                    ' instead of one rounded value and one NaN. The raw weight is still written.
                    If (Double.IsNaN(Data.Weight.NetWeight(i))) Or _
                        (Double.IsNaN(Data.Weight.DiffWeight(i))) Then
                        dt(0).Rows.Add(Data.Tension.DateTime(i), Math.Round(Data.Tension(i), 2), _
                            Math.Round(Data.Tension.TensionTop(i), 2), Math.Round(Data.Tension.Temperature(i), 2), _
                            Math.Round(Data.Weight(i), 2), Nothing, Nothing)
                    Else
                        dt(0).Rows.Add(Data.Tension.DateTime(i), Math.Round(Data.Tension(i), 2), _
                            Math.Round(Data.Tension.TensionTop(i), 2), Math.Round(Data.Tension.Temperature(i), 2), _
                            Math.Round(Data.Weight(i), 2), Math.Round(Data.Weight.NetWeight(i), 2), _
                            Math.Round(Data.Weight.DiffWeight(i), 2))
                    End If
                Else
                    If (Double.IsNaN(Data.Weight.NetWeight(i))) Or _
                       (Double.IsNaN(Data.Weight.DiffWeight(i))) Then
                        dt(0).Rows.Add(Data.Tension.DateTime(i), Math.Round(Data.Tension(i), 2), _
                            Math.Round(Data.Tension.TensionTop(i), 2), Math.Round(Data.Tension.Temperature(i), 2), _
                            Math.Round(Data.Weight(i), 2), Nothing, Nothing, Data.AdditionalDatas.Value(0, i), Data.AdditionalDatas.Value(1, i))
                    Else
                        dt(0).Rows.Add(Data.Tension.DateTime(i), Math.Round(Data.Tension(i), 2), _
                            Math.Round(Data.Tension.TensionTop(i), 2), Math.Round(Data.Tension.Temperature(i), 2), _
                            Math.Round(Data.Weight(i), 2), Math.Round(Data.Weight.NetWeight(i), 2), _
                            Math.Round(Data.Weight.DiffWeight(i), 2), Data.AdditionalDatas.Value(0, i), Data.AdditionalDatas.Value(1, i))
                    End If
                End If
                ' Adds one style per data row, keyed by table name and the zero-based index of the
                ' row just added. For example, after the third Rows.Add the index is 2.
                xporter.Styles.Add(GeneratedExportStyle(dt(0).TableName, dt(0).Rows.Count - 1, 0, New Date))
            Next

        Else 'Not Sync - measurement data are separated
            ' dt always has three slots here. dt(1) stays Nothing when there are no weight
            ' timestamps, and dt(2) stays Nothing when there is no additional data, so callers
            ' must skip null entries.
            ReDim dt(2)
            'Create DataTable Tension
            dt(0) = New DataTable(tabMeasurements.Text & "-" & My.Resources.Tension)
            With dt(0).Columns
                .Add(dgvTension.Columns(0).HeaderText, GetType(System.DateTime))
                .Add(dgvTension.Columns(1).HeaderText, GetType(Decimal))
                .Add(dgvTension.Columns(2).HeaderText, GetType(Decimal))
                .Add(dgvTension.Columns(3).HeaderText, GetType(Decimal))
            End With
            'Create style for header
            Dim dtstyle As New VM.xPort.Style("HeaderStyle_" & dt(0).TableName, dt(0).TableName, -1, 0, -1, dt(0).Columns.Count - 1)
            Dim font1 As New Font("Calibri", 11, FontStyle.Bold)
            dtstyle.Font = font1
            xporter.Styles.Add(dtstyle)


            Dim i As Integer
            For i = 0 To hd.Tension.DateTime.Length - 1
                dt(0).Rows.Add(Data.Tension.DateTime(i), Math.Round(Data.Tension(i), 2), _
                    Math.Round(Data.Tension.TensionTop(i), 2), Math.Round(Data.Tension.Temperature(i), 2))
                xporter.Styles.Add(GeneratedExportStyle(dt(0).TableName, dt(0).Rows.Count - 1, 0, New Date))
            Next


            ' The weight table has its own time axis from Weight.DateTime and therefore its own
            ' row count, but its first header is taken from the tension grid.
            If Not (Data.Weight.DateTime Is Nothing) Then
                'Create DataTable Weight
                dt(1) = New DataTable(tabMeasurements.Text & "-" & My.Resources.Weight)
                With dt(1).Columns
                    .Add(dgvTension.Columns(0).HeaderText, GetType(System.DateTime))
                    .Add(dgvWeight.Columns(1).HeaderText, GetType(Decimal))
                    .Add(dgvWeight.Columns(2).HeaderText, GetType(Decimal))
                    .Add(dgvWeight.Columns(3).HeaderText, GetType(Decimal))
                End With
                'Create style for header
                dtstyle = New VM.xPort.Style("HeaderStyle_" & dt(1).TableName, dt(1).TableName, -1, 0, -1, dt(1).Columns.Count - 1)
                font1 = New Font("Calibri", 11, FontStyle.Bold)
                dtstyle.Font = font1
                xporter.Styles.Add(dtstyle)

                For i = 0 To Data.Weight.DateTime.Length - 1
                    If (Double.IsNaN(Data.Weight.NetWeight(i))) Or _
                       (Double.IsNaN(Data.Weight.DiffWeight(i))) Then
                        ' Uses the same NaN rule as the merged table: net and diff weight are both
                        ' left as Nothing when either is NaN.
                        dt(1).Rows.Add(Data.Weight.DateTime(i), Math.Round(Data.Weight(i), 2), _
                            Nothing, Nothing)
                    Else
                        dt(1).Rows.Add(Data.Weight.DateTime(i), Math.Round(Data.Weight(i), 2), _
                            Math.Round(Data.Weight.NetWeight(i), 2), Math.Round(Data.Weight.DiffWeight(i), 2))
                    End If
                    xporter.Styles.Add(GeneratedExportStyle(dt(1).TableName, dt(1).Rows.Count - 1, 0, New Date))
                Next
            End If

            ' Additional values are paired with the tension timestamps by index, so Value(k, i)
            ' must have at least as many entries in dimension 1 as the tension series has
            ' readings.
            If Not (Data.AdditionalDatas Is Nothing) Then
                If Not (Data.AdditionalDatas.Value Is Nothing) Then
                    'Create DataTable Ec-5 ε
                    dt(2) = New DataTable(tabMeasurements.Text & "-EC-5 ε")
                    With dt(2).Columns
                        .Add(dgvTension.Columns(0).HeaderText, GetType(System.DateTime))
                        .Add(Data.AdditionalDatas.ValueName(0), GetType(Single))
                        .Add(Data.AdditionalDatas.ValueName(1), GetType(Single))
                    End With
                    'Create style for header
                    dtstyle = New VM.xPort.Style("HeaderStyle_" & dt(2).TableName, dt(2).TableName, -1, 0, -1, dt(2).Columns.Count - 1)
                    font1 = New Font("Calibri", 11, FontStyle.Bold)
                    dtstyle.Font = font1
                    xporter.Styles.Add(dtstyle)

                    For i = 0 To hd.Tension.DateTime.Length - 1
                        dt(2).Rows.Add(Data.Tension.DateTime(i), Data.AdditionalDatas.Value(0, i), Data.AdditionalDatas.Value(1, i))
                        xporter.Styles.Add(GeneratedExportStyle(dt(2).TableName, dt(2).Rows.Count - 1, 0, New Date))
                    Next
                End If
            End If
        End If

        Return True


    End Function

    ''' <summary>
    ''' Writes one table of interpolated support points from Data.OUTINTERPOL_Export, with its time
    ''' column rebuilt from Data.StartCalcualtion. It returns True even when the array is Nothing,
    ''' in which case the table has headers only.
    ''' </summary>
    Public Function MeasurementsSplineSupportPoints_Export(ByVal Data As HypropData, ByRef dt() As DataTable, ByRef xporter As DS2XL) As Boolean
        ReDim dt(0)
        dt(0) = New DataTable(ckbSplineSupportPoints.Text)
        With dt(0).Columns
            .Add(dgvTension.Columns(0).HeaderText, GetType(System.DateTime))
            .Add(dgvTension.Columns(1).HeaderText, GetType(Decimal))
            .Add(dgvTension.Columns(2).HeaderText, GetType(Decimal))
            ' The fourth header is taken from the weight grid's column 2, while the first three
            ' are taken from the tension grid.
            .Add(dgvWeight.Columns(2).HeaderText, GetType(Decimal))
        End With

        'Create style for header
        Dim dtstyle As New VM.xPort.Style("HeaderStyle_" & dt(0).TableName, dt(0).TableName, -1, 0, -1, dt(0).Columns.Count - 1)
        Dim font1 As New Font("Calibri", 11, FontStyle.Bold)
        dtstyle.Font = font1
        xporter.Styles.Add(dtstyle)


        Dim DataTime As Date = Data.StartCalcualtion
        If Not Data.OUTINTERPOL_Export Is Nothing Then
            ' The row count is the element count divided by 3, yet each row reads columns 0
            ' through 3.
            For i As Integer = 0 To Data.OUTINTERPOL_Export.Length / 3 - 1
                Try
                    ' Column 0 is treated as an offset in days. For example, 0.5 becomes 43200
                    ' seconds after the start time. Columns 2 and 1 are each scaled by -0.981 and
                    ' written in swapped order, so a value of 100 is stored as -98.1. Any row
                    ' whose indexing or Add throws is silently skipped.
                    dt(0).Rows.Add(DataTime.AddSeconds(hd.OUTINTERPOL_Export(i, 0) * 86400), _
                        -0.981 * hd.OUTINTERPOL_Export(i, 2), -0.981 * hd.OUTINTERPOL_Export(i, 1), hd.OUTINTERPOL_Export(i, 3))
                Catch ex As Exception

                End Try
            Next
        End If

        Return True
    End Function
    Public Sub Measurements_SetUserRights(ByVal User As Access)
        Select Case User
            Case Access.Admin

            Case Access.UltimateUser

            Case Access.PowerUser

            Case Access.PublicUser

        End Select


    End Sub
#End Region

    Private Sub mnuDisplayCurl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDisplayCurl.Click
        ' The curl flag follows the button's checked state, and the whole measurement view is then
        ' rebuilt from hd.
        hd.ShowCurl = CType(sender, ToolStripButton).Checked
        Measurements_Refresh(hd)
    End Sub


    Private Sub mnuShowDataPoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowDataPoints.Click
        ' Both charts share one marker setting. Each is refreshed so the change is drawn at once.
        FormatTensionGraph.PePlot.MarkDataPoints = CType(sender, ToolStripButton).Checked
        FormatScalesGraph.PePlot.MarkDataPoints = CType(sender, ToolStripButton).Checked
        FormatTensionGraph.Refresh()
        FormatScalesGraph.Refresh()
    End Sub



    Private Sub mnuDisplayCurl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDisplayCurl.VisibleChanged
        ' Each VisibleChanged handler here keeps a toolbar separator's visibility equal to its
        ' button's, so no separator is left orphaned when the button is hidden.
        If CType(sender, ToolStripButton).Visible = False Then
            mnuSeparator1_Measurements.Visible = False
        Else
            mnuSeparator1_Measurements.Visible = True
        End If
    End Sub

    Private Sub mnuFunctionMeasurments_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFunctionMeasurments.VisibleChanged
        If CType(sender, ToolStripDropDownButton).Visible = False Then
            mnuSeparator2_Measurements.Visible = False
        Else
            mnuSeparator2_Measurements.Visible = True
        End If
    End Sub

    Private Sub mnuSetAirEntryPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetAirEntryPoint.Click
        ' Toggles the air-entry mode. Boundaries are checked only when switching on; switching off
        ' leaves all stored points untouched.
        If hd.UseAirEntryPoint = False Then
            hd.UseAirEntryPoint = True
            ' Stop points are recomputed only when either one lies outside the first-to-last
            ' tension timestamps. This runs first because the air-entry check below compares
            ' against the stop points.
            If hd.StopCalculationTop < hd.Tension.DateTime(0) Or hd.StopCalculationTop > hd.Tension.DateTime(hd.Tension.DateTime.Length - 1) Or _
                hd.StopCalculationBottom < hd.Tension.DateTime(0) Or hd.StopCalculationBottom > hd.Tension.DateTime(hd.Tension.DateTime.Length - 1) Then
                Calculation.FindStopPoint(hd, False)
            End If
            ' Air entry is searched again when either bubble point is out of range or does not lie
            ' strictly after its matching stop point.
            If hd.TensionTopBubblePoint < hd.Tension.DateTime(0) Or hd.TensionTopBubblePoint > hd.Tension.DateTime(hd.Tension.DateTime.Length - 1) Or
               hd.TensionBottomBubblePoint < hd.Tension.DateTime(0) Or hd.TensionBottomBubblePoint > hd.Tension.DateTime(hd.Tension.DateTime.Length - 1) Or _
               hd.TensionTopBubblePoint <= hd.StopCalculationTop Or hd.TensionBottomBubblePoint <= hd.StopCalculationBottom Then
                Calculation.FindAirEntry(hd, False)
            End If
        Else
            hd.UseAirEntryPoint = False
        End If
        ' Recomputes the measured data with the new mode before the measurement results are marked
        ' stale.
        With New Calculation
            .MeasuredData(hd)
        End With
        Measurement_OutOfDate(hd)
    End Sub

    Private Sub mnuSetAirEntryPoint_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetAirEntryPoint.VisibleChanged
        If CType(sender, ToolStripButton).Visible = False Then
            mnuSeparator4_Measurements.Visible = False
        Else
            mnuSeparator4_Measurements.Visible = True
        End If
    End Sub


    Private Sub dgvWeight_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvWeight.SizeChanged
        ' Keeps the weight grid and the scales chart the same height. Each assignment raises the
        ' other control's SizeChanged, and the exchange ends once the height it sets is already
        ' the current one.
        FormatScalesGraph.Height = dgvWeight.Height
    End Sub

    Private Sub FormatScalesGraph_PeDataHotSpot(ByVal sender As Object, ByVal e As Gigasoft.ProEssentials.EventArg.DataHotSpotEventArgs) Handles FormatScalesGraph.PeDataHotSpot
    End Sub

    Private Sub FormatScalesGraph_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatScalesGraph.SizeChanged
        dgvWeight.Height = FormatScalesGraph.Height
    End Sub

    ''' <summary>
    ''' Handles drag movement on both charts. It does nothing unless a line hot spot has armed
    ''' blnFlagLineMove, and the static blnMoving flag stops re-entry while the recalculation and
    ''' redraw below are running.
    ''' </summary>
    Private Sub p_Tension_Scales_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormatTensionGraph.MouseMove, FormatScalesGraph.MouseMove
        Static blnMoving As Boolean
        If blnMoving Or Not blnFlagLineMove Then
            Return
        End If
        blnMoving = True
        Dim dblX As Double, dblY As Double
        Dim lngAxis As Long = 0
        Dim intMinutes As Integer
        ' Converts the mouse pixel to a graph X value on axis 0; the code reads that value as an
        ' OLE automation date.
        CType(sender, Pesgo).PeFunction.ConvPixelToGraph(lngAxis, e.X, e.Y, dblX, dblY, False, False, False)
        ' Each annotation index moves one boundary in hd: 0 is StartCalcualtion, 1 is
        ' StopCalculationBottom, 2 is StopCalculationTop, 3 is TensionTopBubblePoint, 4 is
        ' TensionBottomBubblePoint and 5 is StopCalculation. Each boundary snaps to the first
        ' tension timestamp at or after the cursor; if the cursor is past the last reading, that
        ' boundary is left unchanged.
        If intAnnotationIndex = 0 Then
            For intRow As Integer = 0 To hd.Tension.Length - 1
                If hd.Tension.DateTime(intRow) >= Date.FromOADate(dblX) Then
                    hd.StartCalcualtion = hd.Tension.DateTime(intRow)
                    Exit For
                End If
            Next
        ElseIf intAnnotationIndex = 1 Then
            For intRow As Integer = 0 To hd.Tension.Length - 1
                If hd.Tension.DateTime(intRow) >= Date.FromOADate(dblX) Then
                    hd.StopCalculationBottom = hd.Tension.DateTime(intRow)
                    If hd.StopCalculationBottom > hd.TensionBottomBubblePoint Then
                        intMinutes = CInt(DateDiff(DateInterval.Minute, hd.Tension.DateTime(intRow), hd.Tension.DateTime(hd.Tension.Length - 1)))
                        intMinutes \= 7
                        hd.TensionBottomBubblePoint = hd.StopCalculationBottom.AddMinutes(intMinutes)
                        FormatTensionGraph.PeAnnotation.Line.XAxis(4) = hd.TensionBottomBubblePoint.ToOADate()
                        FormatScalesGraph.PeAnnotation.Line.XAxis(4) = hd.TensionBottomBubblePoint.ToOADate()
                    End If
                    Exit For
                End If
            Next
        ElseIf intAnnotationIndex = 2 Then
            For intRow As Integer = 0 To hd.Tension.Length - 1
                If hd.Tension.DateTime(intRow) >= Date.FromOADate(dblX) Then
                    hd.StopCalculationTop = hd.Tension.DateTime(intRow)
                    If hd.StopCalculationTop > hd.TensionTopBubblePoint Then
                        intMinutes = CInt(DateDiff(DateInterval.Minute, hd.Tension.DateTime(intRow), hd.Tension.DateTime(hd.Tension.Length - 1)))
                        intMinutes \= 7
                        hd.TensionTopBubblePoint = hd.StopCalculationTop.AddMinutes(intMinutes)
                        FormatTensionGraph.PeAnnotation.Line.XAxis(3) = hd.TensionTopBubblePoint.ToOADate()
                        FormatScalesGraph.PeAnnotation.Line.XAxis(3) = hd.TensionTopBubblePoint.ToOADate()
                    End If
                    Exit For
                End If
            Next
        ElseIf intAnnotationIndex = 3 Then
            For intRow As Integer = 0 To hd.Tension.Length - 1
                If hd.Tension.DateTime(intRow) >= Date.FromOADate(dblX) Then
                    If hd.StopCalculationTop > hd.Tension.DateTime(intRow) Then
                        Beep()
                        FormatTensionGraph.PeAnnotation.Line.XAxis(3) = hd.TensionTopBubblePoint.ToOADate()
                        FormatScalesGraph.PeAnnotation.Line.XAxis(3) = hd.TensionTopBubblePoint.ToOADate()
                    Else
                        hd.TensionTopBubblePoint = hd.Tension.DateTime(intRow)
                    End If
                    Exit For
                End If
            Next
        ElseIf intAnnotationIndex = 4 Then
            For intRow As Integer = 0 To hd.Tension.Length - 1
                If hd.Tension.DateTime(intRow) >= Date.FromOADate(dblX) Then
                    hd.TensionBottomBubblePoint = hd.Tension.DateTime(intRow)
                    If hd.TensionBottomBubblePoint < hd.StopCalculationBottom Then
                        intMinutes = CInt(DateDiff(DateInterval.Minute, hd.Tension.DateTime(0), hd.Tension.DateTime(intRow)))
                        intMinutes \= 7
                        hd.StopCalculationBottom = hd.TensionBottomBubblePoint.AddMinutes(-intMinutes)
                        FormatTensionGraph.PeAnnotation.Line.XAxis(1) = hd.StopCalculationBottom.ToOADate()
                        FormatScalesGraph.PeAnnotation.Line.XAxis(1) = hd.StopCalculationBottom.ToOADate()
                    End If
                    Exit For
                End If
            Next
        ElseIf intAnnotationIndex = 5 Then
            For intRow As Integer = 0 To hd.Tension.Length - 1
                If hd.Tension.DateTime(intRow) >= Date.FromOADate(dblX) Then
                    hd.StopCalculation = hd.Tension.DateTime(intRow)
                    Exit For
                End If
            Next
        End If
        ' Recalculates and redraws both charts on every mouse move while dragging, then marks the
        ' data unsaved and enables Save.
        With New Calculation
            .MeasuredData(hd)
        End With
        TensionChart_Refresh(hd)
        WeightChart_Refresh(hd)
        hd.IsSaved = False
        mnuSave.Enabled = True
        ' The dragged line is placed at the raw cursor X, not at the snapped timestamp, and this
        ' happens after the chart refreshes above. The images are then reinitialised so both
        ' charts show it.
        FormatTensionGraph.PeAnnotation.Line.XAxis(intAnnotationIndex) = dblX
        FormatScalesGraph.PeAnnotation.Line.XAxis(intAnnotationIndex) = dblX
        FormatTensionGraph.PeFunction.ReinitializeResetImage()
        FormatScalesGraph.PeFunction.ReinitializeResetImage()
        FormatTensionGraph.Refresh()
        FormatScalesGraph.Refresh()
        blnMoving = False
    End Sub

    Private Sub FormatTensionGraph_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormatTensionGraph.MouseUp, FormatScalesGraph.MouseUp
        ' Ends a drag. The evaluation is marked out of date only here, once per completed drag,
        ' not on every mouse move.
        If blnFlagLineMove = False Then
            Return
        End If
        blnFlagLineMove = False
        If intAnnotationIndex = 0 Then
            Me.Cursor = Cursors.Default
            DirectCast(sender, Pesgo).Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.Default
            DirectCast(sender, Pesgo).Cursor = Cursors.Default
        End If
        Evaluation_OutOfDate(hd)
    End Sub

    Private Sub p_Tension_Scales_PeVertLineAnnotHotSpot(ByVal sender As Object, ByVal e As Gigasoft.ProEssentials.EventArg.GraphAnnotHotSpotEventArgs) Handles FormatTensionGraph.PeVertLineAnnotHotSpot, FormatScalesGraph.PeVertLineAnnotHotSpot
        ' Arms dragging. intAnnotationIndex then decides which hd boundary the next MouseMove
        ' events change.
        blnFlagLineMove = True
        intAnnotationIndex = e.AnnotationIndex
    End Sub

    Private Sub p_Tension_Scales_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatTensionGraph.MouseLeave, FormatScalesGraph.MouseLeave
        ' Leaving either chart cancels the drag without calling Evaluation_OutOfDate.
        blnFlagLineMove = False
    End Sub

    Private Sub smiFindAirEntryPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFindAirEntryPoint.Click
        hd.UseAirEntryPoint = True
        ' Date compared with Nothing tests for the default Date value, so stop points are searched
        ' only when one of them has never been set. The air-entry search then always runs.
        If hd.StopCalculationTop = Nothing Or hd.StopCalculationBottom = Nothing Then
            Calculation.FindStopPoint(hd, False)
        End If
        Calculation.FindAirEntry(hd, False)
        Measurement_OutOfDate(hd)


    End Sub

    Private Sub smiFindStopPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles smiFindStopPoint.Click
        ' Recomputes the stop points unconditionally and flags the measurement results as stale.
        Calculation.FindStopPoint(hd, False)
        Measurement_OutOfDate(hd)
    End Sub

    Private Sub mnuUpdate_Measurements_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUpdate_Measurements.Click
        Tension_Refresh(hd)
        Weight_Refresh(hd)
    End Sub

    Private Sub mnuOptimizationParametersMeasurement_Click(sender As Object, e As EventArgs) Handles mnuOptimizationParametersMeasurments.Click
        Dim frmParameters As frmFurtherParameters
        ' The parameters dialog is modal and edits hd directly. Only an OK result marks the
        ' measurements out of date, and the form is disposed explicitly because ShowDialog does
        ' not dispose it.
        frmParameters = New frmFurtherParameters(hd, "Measurments")
        frmParameters.ShowDialog()
        If frmParameters.DialogResult = DialogResult.OK Then Measurement_OutOfDate(hd)
        frmParameters.Dispose()
    End Sub

    Private Sub mnuOptimizationParametersMeasurments_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptimizationParametersMeasurments.VisibleChanged
        If CType(sender, ToolStripButton).Visible = False Then
            mnuSeparator3_Measurements.Visible = False
        Else
            mnuSeparator3_Measurements.Visible = True
        End If
    End Sub

    Private Sub dgvTension_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTension.CellEndEdit
        Try
            ' Writes the edited cell back into hd by column: column 0 as a date, and columns 1 to
            ' 3 converted with CSng. Edits to any other column are ignored.
            Select Case e.ColumnIndex
                Case 0
                    hd.Tension.DateTime(e.RowIndex) = CDate(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                Case 1
                    hd.Tension(e.RowIndex) = CSng(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                Case 2
                    hd.Tension.TensionTop(e.RowIndex) = CSng(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                Case 3
                    hd.Tension.Temperature(e.RowIndex) = CSng(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            End Select
            ' Only the tension chart is redrawn, and no recalculation runs here. If the conversion
            ' fails, the empty Catch leaves hd as it was and also skips the redraw and the unsaved
            ' flag.
            TensionChart_Refresh(hd)
            hd.IsSaved = False
            SaveStatusChanged(hd)
        Catch ex As Exception
        End Try
    End Sub

End Class
