Imports HYPROP.enumHYPROP
Imports HYPROP.FileIO
Imports System.IO
Imports HYPROP.HelperFunctions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The loaded record that the point-adding code here edits; mnuDoSpline_Click falls back to hdi
    ''' and then fit when it is Nothing.
    ''' </summary>
    Private hd As HypropData
    Private hdi As HypropDataIteration
    Private fit As FittingData

    Private d As Boolean

    Friend WithEvents mnuDoSpline As System.Windows.Forms.ToolStripButton

#Region "Add Points From File (WP4/Retention/Conductivity)"

    ''' <summary>
    ''' Shared by three menu items. The clicked item's ContextMenuStrip reports the grid it was
    ''' opened on, and that grid's name picks the target. The retention and conductivity branches
    ''' append imported two-column rows to EVATH_MAN or EVAK_MAN. The third branch imports four
    ''' columns into the seven-column EVATH_WP4. The menu is expected to open from a DataGridView,
    ''' since TryCast yields Nothing otherwise.
    ''' </summary>
    Private Sub tsmiAddPointsFromFileWP4_Click(sender As System.Object, e As System.EventArgs) Handles tsmiAddPointsFromFileWP4.Click, tsmiAddPointsFromFileRetention.Click, tsmiAddPointsFromFileConductivity.Click

        Dim mnu As ToolStripMenuItem

        mnu = TryCast(sender, ToolStripMenuItem)

        Dim cMenu As ContextMenuStrip
        cMenu = TryCast(mnu.Owner, ContextMenuStrip)

        Dim dgv As DataGridView
        dgv = TryCast(cMenu.SourceControl, DataGridView)

        Dim filters As String
        filters = "Excel files (*.xlsx)|*.xlsx|All files (*.*)|*.*"

        Dim Filename As String
        ' Any exception from the dialog call, or from taking item 0 of its result, ends the
        ' handler without a message.
        Try
            Filename = OpenDialog(filters, False, "")(0)
        Catch ex As Exception
            Exit Sub
        End Try

        If Filename Is Nothing Then Exit Sub

        Select Case dgv.Name
            Case gridViewAddRetention.Name
                Dim dblRes(,) As Double
                dblRes = Import.ImportExcelCol(Filename, 2)

                ' Nothing from the import ends the handler with hd unchanged.
                If dblRes Is Nothing Then Exit Sub

                Dim dblResUGES(,) As Double
                ' Merges rather than replaces, with stored rows first and imported rows after
                ' them. Row counts come from Length / 3 and Length / 2, so 3 stored rows and 2
                ' imported rows give a 5 by 3 array with the new rows at indexes 3 and 4.
                If Not hd.EVATH_MAN Is Nothing Then
                    ReDim dblResUGES(hd.EVATH_MAN.Length / 3 + dblRes.Length / 2 - 1, 2)

                    For i As Integer = 0 To hd.EVATH_MAN.Length / 3 - 1
                        dblResUGES(i, 0) = hd.EVATH_MAN(i, 0)
                        dblResUGES(i, 1) = hd.EVATH_MAN(i, 1)
                        dblResUGES(i, 2) = hd.EVATH_MAN(i, 2)
                    Next

                    For i As Integer = hd.EVATH_MAN.Length / 3 To hd.EVATH_MAN.Length / 3 + dblRes.Length / 2 - 1
                        dblResUGES(i, 0) = dblRes(i - hd.EVATH_MAN.Length / 3, 0)
                        dblResUGES(i, 1) = dblRes(i - hd.EVATH_MAN.Length / 3, 1)
                        ' Column 2 of imported rows is 1, the same value LoadBinary writes when
                        ' widening old two-column arrays.
                        dblResUGES(i, 2) = 1
                    Next
                Else
                    ReDim dblResUGES(dblRes.Length / 2 - 1, 2)

                    For i As Integer = 0 To dblRes.Length / 2 - 1
                        dblResUGES(i, 0) = dblRes(i, 0)
                        dblResUGES(i, 1) = dblRes(i, 1)
                        dblResUGES(i, 2) = 1
                    Next
                End If
                hd.EVATH_MAN = dblResUGES

                Evaluation_Refresh(hd)
            ' Same merge for EVAK_MAN.
            Case gridViewAddConductivity.Name
                Dim dblRes(,) As Double
                dblRes = Import.ImportExcelCol(Filename, 2)

                If dblRes Is Nothing Then Exit Sub

                Dim dblResUGES(,) As Double
                If Not hd.EVAK_MAN Is Nothing Then
                    ReDim dblResUGES(hd.EVAK_MAN.Length / 3 + dblRes.Length / 2 - 1, 2)

                    For i As Integer = 0 To hd.EVAK_MAN.Length / 3 - 1
                        dblResUGES(i, 0) = hd.EVAK_MAN(i, 0)
                        dblResUGES(i, 1) = hd.EVAK_MAN(i, 1)
                        dblResUGES(i, 2) = hd.EVAK_MAN(i, 2)
                    Next

                    For i As Integer = hd.EVAK_MAN.Length / 3 To hd.EVAK_MAN.Length / 3 + dblRes.Length / 2 - 1
                        dblResUGES(i, 0) = dblRes(i - hd.EVAK_MAN.Length / 3, 0)
                        dblResUGES(i, 1) = dblRes(i - hd.EVAK_MAN.Length / 3, 1)
                        dblResUGES(i, 2) = 1
                    Next
                Else
                    ReDim dblResUGES(dblRes.Length / 2 - 1, 2)

                    For i As Integer = 0 To dblRes.Length / 2 - 1
                        dblResUGES(i, 0) = dblRes(i, 0)
                        dblResUGES(i, 1) = dblRes(i, 1)
                        dblResUGES(i, 2) = 1
                    Next
                End If
                hd.EVAK_MAN = dblResUGES

                Evaluation_Refresh(hd)
            Case gridViewAddWP4.Name
                Dim dblRes(,) As Double
                ' The four imported columns fill columns 0 to 3; column 4 is set to 1 and columns
                ' 5 and 6 are derived.
                dblRes = Import.ImportExcelCol(Filename, 4)

                If dblRes Is Nothing Then Exit Sub

                Dim dblResUGES(,) As Double
                If Not hd.EVATH_WP4 Is Nothing Then

                    ' Stored rows plus imported rows, with seven columns.
                    ReDim dblResUGES(hd.EVATH_WP4.GetLength(0) + dblRes.GetLength(0) - 1, 6)

                    For i As Integer = 0 To hd.EVATH_WP4.GetUpperBound(0)
                        dblResUGES(i, 0) = hd.EVATH_WP4(i, 0)
                        dblResUGES(i, 1) = hd.EVATH_WP4(i, 1)
                        dblResUGES(i, 2) = hd.EVATH_WP4(i, 2)
                        dblResUGES(i, 3) = hd.EVATH_WP4(i, 3)
                        dblResUGES(i, 4) = hd.EVATH_WP4(i, 4)
                        dblResUGES(i, 5) = hd.EVATH_WP4(i, 5)
                        dblResUGES(i, 6) = hd.EVATH_WP4(i, 6)
                    Next

                    For i As Integer = hd.EVATH_WP4.GetLength(0) To dblResUGES.GetUpperBound(0)
                        ' Imported row i maps to dblRes row i minus the stored row count.
                        dblResUGES(i, 0) = dblRes(i - hd.EVATH_WP4.GetLength(0), 0)
                        dblResUGES(i, 1) = dblRes(i - hd.EVATH_WP4.GetLength(0), 1)
                        dblResUGES(i, 2) = dblRes(i - hd.EVATH_WP4.GetLength(0), 2)
                        dblResUGES(i, 3) = dblRes(i - hd.EVATH_WP4.GetLength(0), 3)

                        Dim Luftspannung As Single
                        ' Column 5 is (c1 - c2) / (c2 - c3) * 100 of the imported columns; with c1
                        ' = 30, c2 = 25 and c3 = 20 it is 5 / 5 * 100 = 100. Equal c2 and c3 give
                        ' infinity or NaN rather than an exception, because the arithmetic is
                        ' floating point.
                        Luftspannung = ((dblRes(i - hd.EVATH_WP4.GetLength(0), 1) - dblRes(i - hd.EVATH_WP4.GetLength(0), 2)) / (dblRes(i - hd.EVATH_WP4.GetLength(0), 2) - dblRes(i - hd.EVATH_WP4.GetLength(0), 3))) * 100

                        dblResUGES(i, 5) = Math.Round(Luftspannung, 2)
                        ' Column 6 is column 5 times Density of SoilDryWeight over A * Zcol +
                        ' VolumeCorrection - 1, the same sum as HypropData.Veffective. Format
                        ' turns the density into text with two decimals, which converts back for
                        ' the product, so a density of 1.456 enters as 1.46.
                        dblResUGES(i, 6) = Math.Round(Luftspannung * Format(Density(hd.SoilDryWeight, hd.A * hd.Zcol + hd.VolumeCorrection - 1), "#0.00"), 2)
                        dblResUGES(i, 4) = 1
                    Next
                Else
                    ' With no stored rows, the array is sized from the imported rows alone.
                    ReDim dblResUGES(dblRes.GetUpperBound(0), 6)
                    For i As Integer = 0 To dblResUGES.GetUpperBound(0)
                        dblResUGES(i, 0) = dblRes(i, 0)
                        dblResUGES(i, 1) = dblRes(i, 1)
                        dblResUGES(i, 2) = dblRes(i, 2)
                        dblResUGES(i, 3) = dblRes(i, 3)

                        Dim Luftspannung As Single
                        Luftspannung = ((dblRes(i, 1) - dblRes(i, 2)) / (dblRes(i, 2) - dblRes(i, 3))) * 100

                        dblResUGES(i, 5) = Math.Round(Luftspannung, 2)
                        dblResUGES(i, 6) = Math.Round(Luftspannung * Format(Density(hd.SoilDryWeight, hd.A * hd.Zcol + hd.VolumeCorrection - 1), "#0.00"), 2)
                        dblResUGES(i, 4) = 1
                    Next
                End If

                ' Two passes drop rows whose columns are all NaN apart from column 4 holding 1.
                ' The first pass counts survivors so the target can be sized exactly, and the
                ' second copies them in order. intCount ends as the last surviving index, so with
                ' no survivors it stays -1 and EVATH_WP4 gets no rows.
                Dim intCount As Integer = -1
                For i As Integer = 0 To dblResUGES.GetUpperBound(0)
                    If Double.IsNaN(dblResUGES(i, 0)) AndAlso Double.IsNaN(dblResUGES(i, 1)) AndAlso Double.IsNaN(dblResUGES(i, 2)) AndAlso Double.IsNaN(dblResUGES(i, 3)) AndAlso dblResUGES(i, 4) = 1 AndAlso Double.IsNaN(dblResUGES(i, 5)) AndAlso Double.IsNaN(dblResUGES(i, 6)) Then Continue For

                    intCount += 1
                Next

                Dim dblResUGES2(intCount, 6) As Double

                ' Installed before filling; the loop below writes through hd.EVATH_WP4, which
                ' returns this same array.
                hd.EVATH_WP4 = dblResUGES2

                intCount = -1
                For i As Integer = 0 To dblResUGES.GetUpperBound(0)
                    If Double.IsNaN(dblResUGES(i, 0)) AndAlso Double.IsNaN(dblResUGES(i, 1)) AndAlso Double.IsNaN(dblResUGES(i, 2)) AndAlso Double.IsNaN(dblResUGES(i, 3)) AndAlso dblResUGES(i, 4) = 1 AndAlso Double.IsNaN(dblResUGES(i, 5)) AndAlso Double.IsNaN(dblResUGES(i, 6)) Then Continue For

                    intCount += 1
                    hd.EVATH_WP4(intCount, 0) = dblResUGES(i, 0)
                    hd.EVATH_WP4(intCount, 1) = dblResUGES(i, 1)
                    hd.EVATH_WP4(intCount, 2) = dblResUGES(i, 2)
                    hd.EVATH_WP4(intCount, 3) = dblResUGES(i, 3)
                    hd.EVATH_WP4(intCount, 4) = dblResUGES(i, 4)
                    hd.EVATH_WP4(intCount, 5) = dblResUGES(i, 5)
                    hd.EVATH_WP4(intCount, 6) = dblResUGES(i, 6)
                Next

                ' After the WP4 array changes, charts, fitting status and evaluation are refreshed
                ' in this order; the other two branches only call Evaluation_Refresh.
                Evaluation_RefreshCharts(hd)
                Fitting_OutOfDate(hd)
                Evaluation_Refresh(hd)
        End Select
    End Sub

#End Region

    Private Sub gridViewAddWP4_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAddWP4.CellContentClick

    End Sub

    Public Delegate Sub NewerSoftwareVersion_AddCallback(Version As Version, UpdateUri As String, UrgentUpdate As Boolean, Description As String)

    Private Sub rbFromDrySoilWeight_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFromDrySoilWeight.CheckedChanged

    End Sub

    Private Sub txtSoilDryWeight_Edit_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSoilDryWeight_Edit.TextChanged

    End Sub

#Region "Paste from Clipboard"

    ''' <summary>
    ''' Pastes tab-separated clipboard text into dgv from its current cell, one line per row, and
    ''' returns the line count, or 0 when there is no data or no text. Splitting on both CR and LF
    ''' with empty entries removed treats CRLF as one break and skips blank lines. dgv must have a
    ''' current cell.
    ''' </summary>
    Private Function PasteClipboardToDGV(dgv As DataGridView) As Integer
        Dim delimiters(1) As Char
        delimiters(0) = ControlChars.Cr
        delimiters(1) = ControlChars.Lf

        Dim tabDelimiter(0) As Char
        tabDelimiter(0) = Chr(9)

        Dim clipboardData As IDataObject

        clipboardData = Clipboard.GetDataObject()

        If clipboardData Is Nothing Then Return 0

        Dim stringData As String = DirectCast(clipboardData.GetData(DataFormats.Text), String)

        If stringData Is Nothing Then Return 0

        Dim lines() As String = stringData.Split(delimiters, StringSplitOptions.RemoveEmptyEntries)

        Dim miCurRow As Integer
        Dim miCurCol As Integer
        miCurRow = dgv.CurrentCell.RowIndex
        miCurCol = dgv.CurrentCell.ColumnIndex

        ' Keeps at least one row beyond the pasted block: current row 2 with 3 lines in a 4-row
        ' grid needs 6 rows, so 2 are added.
        If dgv.Rows.Count < miCurRow + lines.Length + 1 Then
            dgv.Rows.Add(miCurRow + lines.Length - dgv.Rows.Count + 1)
        End If

        For j As Integer = 0 To lines.Length - 1
            Dim cells() As String = lines(j).Split(tabDelimiter)
            For i As Integer = 0 To cells.Length - 1
                ' Cells past the last column, or not numeric, are skipped and the grid cell keeps
                ' its value. Both '.' and ',' are replaced by the culture's decimal separator
                ' before conversion, so "1.5" and "1,5" give the same number.
                If dgv.ColumnCount - 1 >= miCurCol + i AndAlso IsNumeric(cells(i)) Then
                    dgv.Rows(miCurRow + j).Cells(miCurCol + i).Value = CDbl(Replace(Replace(cells(i), ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                End If
            Next

            ' Each pasted row is left selected.
            dgv.Rows(miCurRow + j).Selected = True
        Next

        Return lines.Length
    End Function

#End Region

#Region "Add Points Manually (WP4/Retention/Conductivity)"

    ''' <summary>
    ''' Pastes clipboard rows into the WP4 grid. Pasted rows with numeric columns 1 to 3 get columns
    ''' 5 and 6 computed and a default 1 in column 4. hd.EVATH_WP4 is then rebuilt from the whole
    ''' grid, so earlier edits are carried over as well.
    ''' </summary>
    Private Sub AddWP4Man()
        Dim miCurRow As Integer = 0
        If gridViewAddWP4.SelectedCells.Count > 0 Then miCurRow = gridViewAddWP4.SelectedCells(0).RowIndex

        Dim lines As Integer
        lines = PasteClipboardToDGV(gridViewAddWP4)

        For i As Integer = miCurRow To miCurRow + lines - 1
            Dim row As DataGridViewRow = gridViewAddWP4.Rows(i)
            If IsNumeric(row.Cells(1).Value) AndAlso IsNumeric(row.Cells(2).Value) AndAlso IsNumeric(row.Cells(3).Value) Then

                Dim Luftspannung As Single
                ' Same formula as the file import; the cells hold Objects, so the arithmetic
                ' relies on late-bound conversion of the pasted values.
                Luftspannung = ((row.Cells(1).Value - row.Cells(2).Value) / (row.Cells(2).Value - row.Cells(3).Value)) * 100

                row.Cells(5).Value = Math.Round(Luftspannung, 2)
                row.Cells(6).Value = Math.Round(Luftspannung * Format(Density(hd.SoilDryWeight, hd.A * hd.Zcol + hd.VolumeCorrection - 1), "#0.00"), 2)

                If Not IsNumeric(row.Cells(4).Value) Then row.Cells(4).Value = 1
            End If
        Next

        ' With no grid rows, hd.EVATH_WP4 is left as it was and the record is not marked unsaved;
        ' the retention and conductivity versions clear their array instead.
        If gridViewAddWP4.Rows.Count >= 1 Then

            ' Upper bound RowCount - 2 leaves out the grid's last row, so a single-row grid yields
            ' no rows. Non-numeric cells become NaN and column 4 falls back to 1. IIf evaluates
            ' both branches and returns an Object that converts on assignment.
            Dim EVATH_WP4(gridViewAddWP4.RowCount - 2, 6) As Double
            hd.EVATH_WP4 = EVATH_WP4

            For i As Integer = 0 To gridViewAddWP4.Rows.Count - 2
                hd.EVATH_WP4(i, 0) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(0).Value), gridViewAddWP4.Rows(i).Cells(0).Value, Double.NaN)
                hd.EVATH_WP4(i, 1) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(1).Value), gridViewAddWP4.Rows(i).Cells(1).Value, Double.NaN)
                hd.EVATH_WP4(i, 2) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(2).Value), gridViewAddWP4.Rows(i).Cells(2).Value, Double.NaN)
                hd.EVATH_WP4(i, 3) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(3).Value), gridViewAddWP4.Rows(i).Cells(3).Value, Double.NaN)
                hd.EVATH_WP4(i, 4) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(4).Value), gridViewAddWP4.Rows(i).Cells(4).Value, 1)
                hd.EVATH_WP4(i, 5) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(5).Value), gridViewAddWP4.Rows(i).Cells(5).Value, Double.NaN)
                hd.EVATH_WP4(i, 6) = IIf(IsNumeric(gridViewAddWP4.Rows(i).Cells(6).Value), gridViewAddWP4.Rows(i).Cells(6).Value, Double.NaN)
            Next

            Evaluation_RefreshCharts(hd)

            Fitting_OutOfDate(hd)

            hd.IsSaved = False

            SaveStatusChanged(hd)
        End If

        blnIsCopyPaste = True
    End Sub

    ''' <summary>
    ''' After pasting, rebuilds hd.EVATH_MAN as a three-column array from every grid row except the
    ''' last, so it replaces the stored rows rather than appending as the file import does. An empty
    ''' grid sets EVATH_MAN to Nothing. The record is marked unsaved in every case.
    ''' </summary>
    Private Sub AddRetentionMan()
        Dim miCurRow As Integer = 0
        If gridViewAddRetention.SelectedCells.Count > 0 Then miCurRow = gridViewAddRetention.SelectedCells(0).RowIndex

        Dim lines As Integer
        lines = PasteClipboardToDGV(gridViewAddRetention)

        ' Only pasted rows get the default here; other rows receive it through the IIf fallback
        ' below.
        For i As Integer = miCurRow To miCurRow + lines - 1
            Dim row As DataGridViewRow = gridViewAddRetention.Rows(i)
            If Not IsNumeric(row.Cells(2).Value) Then row.Cells(2).Value = 1
        Next

        If gridViewAddRetention.Rows.Count >= 1 Then

            Dim EVATH_MAN(gridViewAddRetention.RowCount - 2, 2) As Double
            hd.EVATH_MAN = EVATH_MAN

            For i As Integer = 0 To gridViewAddRetention.Rows.Count - 2
                hd.EVATH_MAN(i, 0) = IIf(IsNumeric(gridViewAddRetention.Rows(i).Cells(0).Value), gridViewAddRetention.Rows(i).Cells(0).Value, Double.NaN)
                hd.EVATH_MAN(i, 1) = IIf(IsNumeric(gridViewAddRetention.Rows(i).Cells(1).Value), gridViewAddRetention.Rows(i).Cells(1).Value, Double.NaN)
                hd.EVATH_MAN(i, 2) = IIf(IsNumeric(gridViewAddRetention.Rows(i).Cells(2).Value), gridViewAddRetention.Rows(i).Cells(2).Value, 1)
            Next
        ElseIf Not hd.EVATH_MAN Is Nothing Then
            hd.EVATH_MAN = Nothing
        End If

        Evaluation_RefreshCharts(hd)

        Fitting_OutOfDate(hd)

        hd.IsSaved = False

        SaveStatusChanged(hd)

        blnIsCopyPaste = True
    End Sub

    ''' <summary>
    ''' Same steps as AddRetentionMan, applied to the conductivity grid and EVAK_MAN.
    ''' </summary>
    Private Sub AddConductivityMan()
        Dim miCurRow As Integer = 0
        If gridViewAddConductivity.SelectedCells.Count > 0 Then miCurRow = gridViewAddConductivity.SelectedCells(0).RowIndex

        Dim lines As Integer
        lines = PasteClipboardToDGV(gridViewAddConductivity)

        For i As Integer = miCurRow To miCurRow + lines - 1
            Dim row As DataGridViewRow = gridViewAddConductivity.Rows(i)
            If Not IsNumeric(row.Cells(2).Value) Then row.Cells(2).Value = 1
        Next

        If gridViewAddConductivity.Rows.Count >= 1 Then

            Dim EVAK_MAN(gridViewAddConductivity.RowCount - 2, 2) As Double
            hd.EVAK_MAN = EVAK_MAN

            For i As Integer = 0 To gridViewAddConductivity.Rows.Count - 2
                hd.EVAK_MAN(i, 0) = IIf(IsNumeric(gridViewAddConductivity.Rows(i).Cells(0).Value), gridViewAddConductivity.Rows(i).Cells(0).Value, Double.NaN)
                hd.EVAK_MAN(i, 1) = IIf(IsNumeric(gridViewAddConductivity.Rows(i).Cells(1).Value), gridViewAddConductivity.Rows(i).Cells(1).Value, Double.NaN)
                hd.EVAK_MAN(i, 2) = IIf(IsNumeric(gridViewAddConductivity.Rows(i).Cells(2).Value), gridViewAddConductivity.Rows(i).Cells(2).Value, 1)
            Next
        ElseIf Not hd.EVAK_MAN Is Nothing Then
            hd.EVAK_MAN = Nothing
        End If

        Evaluation_RefreshCharts(hd)

        Fitting_OutOfDate(hd)

        hd.IsSaved = False

        SaveStatusChanged(hd)

        blnIsCopyPaste = True
    End Sub

    Private Sub mnuAddPointsFromClipboardConductivity_Click(sender As System.Object, e As System.EventArgs) Handles mnuAddPointsFromClipboardConductivity.Click
        AddConductivityMan()
    End Sub

    Private Sub mnuAddPointsFromClipboardRetention_Click(sender As System.Object, e As System.EventArgs) Handles mnuAddPointsFromClipboardRetention.Click
        AddRetentionMan()
    End Sub

    Private Sub mnuAddPointsFromClipboardWP4_Click(sender As System.Object, e As System.EventArgs) Handles mnuAddPointsFromClipboardWP4.Click
        AddWP4Man()
    End Sub

#End Region

#Region "Progresses"

    ''' <summary>
    ''' When checked, turns fitting evaluation on and refreshes evaluation, then fitting, for the
    ''' first record present in the order hd, hdi, fit. With none loaded, only the flag changes.
    ''' Unchecking just clears the flag.
    ''' </summary>
    Private Sub mnuDoSpline_Click(sender As System.Object, e As System.EventArgs) Handles mnuDoSpline.Click
        If mnuDoSpline.Checked Then
            blnDoFittingEva = True

            Dim hyData As HypropDataBase
            If Not hd Is Nothing Then
                hyData = hd
            ElseIf Not hdi Is Nothing Then
                hyData = hdi
            ElseIf Not fit Is Nothing Then
                hyData = fit
            Else
                Exit Sub
            End If

            Evaluation_Refresh(hyData)

            Fitting_Refresh(hyData)
        Else
            blnDoFittingEva = False
        End If
    End Sub

#End Region

End Class

''' <summary>
''' Serialized export settings whose fields are named after form controls; the file name is taken
''' from Name.
''' </summary>
<Serializable()> _
Public Class ExportTemplate
    Public Name As String

    Public txtFolderExport As String
    Public txtExportFilenameFormat As String

    Public ckbMeasuredValues As Boolean
    Public ckbResults As Boolean

    Public ckbRetention As Boolean
    Public ckbConductivity As Boolean
    Public ckbTension As Boolean
    Public ckbWeight As Boolean

    Public cbocboPostProcessingSelectedIndex As Byte

    Public gridViewExportAddRetention As Rows()
    Public gridViewExportAddConductivity As Rows()
    Public gridViewExportAddThetaK As Rows()

    ''' <summary>
    ''' There is no Catch: open, read and cast failures reach the caller, while Finally closes the
    ''' stream in every case. DirectCast throws when the file holds another root type.
    ''' </summary>
    Public Shared Function Load(File As String) As ExportTemplate
        Dim fs As New FileStream(File, FileMode.Open)
        Dim hr As ExportTemplate
        Try
            Dim f As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New HypropSerializationBinder}
            hr = DirectCast(f.Deserialize(fs), ExportTemplate)
        Finally
            fs.Close()
        End Try

        Return hr
    End Function

    ''' <summary>
    ''' Writes Me to Name plus ".config" in an ExportTemplate folder under the user's Documents,
    ''' creating the folder when needed. An existing file is replaced only after the user answers
    ''' OK; any other answer returns False without writing.
    ''' </summary>
    Public Function Save() As Boolean
        Dim root As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\HYPROP\ExportTemplate\"
        Dim File As String = root & Name & ".config"

        Dim DirInfo As New DirectoryInfo(root)

        If Not DirInfo.Exists Then DirInfo.Create()

        Dim fInfo As New FileInfo(File)

        If fInfo.Exists AndAlso MsgBox(Replace(My.Resources.NAMEAlreadyExits_ShouldTheTemplateBeReplaced, "<NAME>", Name), MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Return False

        ' FileMode.Create truncates an existing file. If Serialize fails, the partial file is
        ' closed and deleted and the exception is rethrown, so the caller gets either True with a
        ' complete file or an exception.
        Dim fs As New FileStream(File, FileMode.Create)
        Try
            Dim f As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            f.Serialize(fs, Me)
            fs.Close()
        Catch
            fs.Close()
            System.IO.File.Delete(File)
            Throw
        End Try

        Return True
    End Function

End Class
