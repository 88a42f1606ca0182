' Keeps the weight and tension measurement grids in step with the shared HypropData object hd, and
' turns the evaluation inputs into values on hd. Each edit, insert, delete or paste in dgvWeight
' or dgvTension is written to hd.Weight or hd.Tension. The matching table or chart is then
' refreshed, hd is marked unsaved and the save status is updated. The context menu cmsDatagridview
' carries the grid that opened it in its Tag, and every menu handler reads that Tag, so a
' right-click must come before any menu action. On the evaluation side, the radio buttons pick how
' water content is found, and the text boxes feed a water content (entered in percent) or a dry
' weight into hd before Evaluation_OutOfDate recomputes.
Imports Gigasoft.ProEssentials
Imports Gigasoft.ProEssentials.Enums
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VM.xPort.Ds2xl
Imports VM.Core.Common
Imports ClosedXML.Excel
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Private Member Variables"
    '*** Here we store the instance of data of this form ***
#End Region

#Region "frmMain Designer Variables"
#End Region

#Region "frmMain Designer Variables - TabPage Measurement"

#End Region

#Region "frmMain Designer Variables - TabPage Evaluation"

#End Region

#Region "frmMain - TabPage Measurement"
    ''' <summary>
    ''' Writes the edited cell back to hd.Weight by column. Column 1 is stored as typed. Column 2
    ''' adds ring, MK and correction weights: 100 + 50 + 20 + 1 stores 171. Column 3 also adds
    ''' NetWeight(0). Any conversion error lands in the empty Catch, so the refresh and unsaved flag
    ''' below are skipped.
    ''' </summary>
    Private Sub dgvWeight_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvWeight.CellEndEdit
        Try
            Select Case e.ColumnIndex
                Case 0 'Datum
                    hd.Weight.DateTime(e.RowIndex) = CType(CType(sender, System.Windows.Forms.DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value, DateTime)
                Case 1 'Absolutgewicht
                    hd.Weight(e.RowIndex) = CType(CType(sender, System.Windows.Forms.DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value, Double)
                Case 2 'Absolutgewicht (inkl. Gewicht Probenahme und Messkammer und Korrekturwert laut Bedienungsbuch)
                    hd.Weight(e.RowIndex) = CType(CType(sender, System.Windows.Forms.DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value + hd.Soilsamplering_Weight + hd.MK_Weight + hd.Weight.WeightCorrection, Double)
                Case 3
                    hd.Weight(e.RowIndex) = CType(CType(sender, System.Windows.Forms.DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value + hd.Soilsamplering_Weight + hd.MK_Weight + hd.Weight.WeightCorrection + hd.Weight.NetWeight(0), Double)
            End Select

            ' Only the chart is redrawn here, because the grid already shows the edited value.
            WeightChart_Refresh(hd)
            hd.IsSaved = False
            SaveStatusChanged(hd)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A right-click on a data cell (header indices are -1) opens the row menu, but only for access
    ''' rights of at least 2. e.X and e.Y are relative to the cell, so the cell rectangle's corner
    ''' is added to get grid coordinates.
    ''' </summary>
    Private Sub dgvWeight_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvWeight.CellMouseClick
        Dim Location As New System.Drawing.Point

        If Not e.RowIndex < 0 And Not e.ColumnIndex < 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If Not My.Settings.AccessRights < 2 Then
                    Dim r As System.Drawing.Rectangle = CType(sender, System.Windows.Forms.DataGridView).GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    Location.X = r.Left + e.X
                    Location.Y = r.Top + e.Y

                    ' The grid is stored in Tag so the menu handlers know which grid and model
                    ' list to change.
                    cmsDatagridview.Tag = sender
                    cmsDatagridview.Show(sender, Location)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same as the weight grid handler; the shared menu's Tag tells the two grids apart.
    ''' </summary>
    Private Sub dgvTension_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTension.CellMouseClick
        Dim Location As New System.Drawing.Point

        If Not e.RowIndex < 0 And Not e.ColumnIndex < 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If Not My.Settings.AccessRights < 2 Then
                    Dim r As System.Drawing.Rectangle = CType(sender, System.Windows.Forms.DataGridView).GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    Location.X = r.Left + e.X
                    Location.Y = r.Top + e.Y

                    cmsDatagridview.Tag = sender
                    cmsDatagridview.Show(sender, Location)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts a row between the selected row and the next one, timed halfway between them. A row
    ''' must exist after the selected one. DateDiff gives seconds, so 10:00:00 and 10:10:00 give 600
    ''' / 2 = 300 and a new time of 10:05:00. An odd gap such as 601 / 2 = 300.5 is rounded to even
    ''' when stored as Integer.
    ''' </summary>
    Private Sub ZeileHinzufügenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZeileHinzufügenToolStripMenuItem.Click
        Dim minutes As Integer
        Dim InsertRow As Object()

        ' *** Find out, how many minutes to add to the last date of the table
        minutes = DateDiff("s", cmsDatagridview.Tag.Rows(cmsDatagridview.Tag.SelectedRows(0).Index).Cells(0).Value, cmsDatagridview.Tag.Rows(cmsDatagridview.Tag.SelectedRows(0).Index + 1).Cells(0).Value) / 2

        ' *** Generate empty Row for the TABLE
        InsertRow = {DateAdd(DateInterval.Second, minutes, cmsDatagridview.Tag.Rows(cmsDatagridview.Tag.SelectedRows(0).Index).Cells(0).Value), "", "", ""}

        ' *** Add it to the DataGridview
        cmsDatagridview.Tag.Rows.Insert(cmsDatagridview.Tag.SelectedRows(0).Index + 1, InsertRow)

        ' The model index is the selected grid index plus 2, one past the grid insert position.
        ' Value fields start as NaN while the grid shows empty strings.
        Select Case cmsDatagridview.Tag.name
            Case "dgvTension"
                hd.Tension.Add_element(cmsDatagridview.Tag.SelectedRows(0).Index + 2, {InsertRow(0), Single.NaN, Single.NaN, Single.NaN})
                TensionChart_Refresh(hd)
                hd.IsSaved = False
                SaveStatusChanged(hd)
            Case "dgvWeight"
                hd.Weight.Add_element(cmsDatagridview.Tag.SelectedRows(0).Index + 2, {InsertRow(0), Double.NaN})
                WeightChart_Refresh(hd)
                hd.IsSaved = False
                SaveStatusChanged(hd)
        End Select
    End Sub

    ''' <summary>
    ''' The Delete key handler is shared by both grids. Each selected row is removed from the model
    ''' by its grid index, and the grid is then rebuilt from the model by the Table_Refresh call.
    ''' Deleting tension rows also redraws the weight chart.
    ''' </summary>
    Private Sub dgvTension_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTension.KeyDown, dgvWeight.KeyDown
        Dim LastIndex As Integer
        Dim LastIndex_Weight As Integer
        If e.KeyCode = Keys.Delete Then
            If My.Settings.AccessRights > 1 Then
                Select Case sender.name
                    Case "dgvTension"
                        For Each row As DataGridViewRow In dgvTension.SelectedRows
                            If Not row.Index = -1 Then
                                hd.Tension.Delete_element(row.Index)
                                LastIndex = row.Index
                            End If
                        Next
                        TensionTable_Refresh(hd)
                        TensionChart_Refresh(hd)
                        WeightChart_Refresh(hd)
                        hd.IsSaved = False
                        ' The current cell moves to the last processed index, clamped to the new
                        ' last row. Deleting index 9 of 10 rows leaves 9 rows, so Min(9, 8)
                        ' selects row 8.
                        dgvTension.CurrentCell = dgvTension.Rows(Math.Min(LastIndex, dgvTension.RowCount - 1)).Cells(0)
                        SaveStatusChanged(hd)
                    Case "dgvWeight"
                        For Each row As DataGridViewRow In dgvWeight.SelectedRows
                            If Not row.Index = -1 Then
                                hd.Weight.Delete_element(row.Index)
                                LastIndex_Weight = row.Index
                            End If
                        Next
                        WeightTable_Refresh(hd)
                        WeightChart_Refresh(hd)
                        hd.IsSaved = False
                        dgvWeight.CurrentCell = dgvWeight.Rows(Math.Min(LastIndex_Weight, dgvWeight.RowCount - 1)).Cells(0)
                        SaveStatusChanged(hd)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Menu version of the delete. The right-click handlers here only open the menu for rights of
    ''' at least 2. Unlike the Delete key handler, it also calls Measurement_OutOfDate. For tension
    ''' it selects the row above the last deleted one, with a floor of 0. For weight it keeps the
    ''' same index only if that row still exists.
    ''' </summary>
    Private Sub ZeileLöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ZeileLöschenToolStripMenuItem.Click
        Dim LastIndex As Integer
        Dim LastIndex_Weight As Integer
        Select Case cmsDatagridview.Tag.name
            Case "dgvTension"
                For Each row As DataGridViewRow In dgvTension.SelectedRows
                    If Not row.Index = -1 Then
                        hd.Tension.Delete_element(row.Index)
                        LastIndex = row.Index
                    End If
                Next
                TensionTable_Refresh(hd)
                TensionChart_Refresh(hd)
                WeightChart_Refresh(hd)
                hd.IsSaved = False
                dgvTension.CurrentCell = dgvTension.Rows(Math.Max(LastIndex - 1, 0)).Cells(0)
                Measurement_OutOfDate(hd)
                SaveStatusChanged(hd)
            Case "dgvWeight"
                For Each row As DataGridViewRow In dgvWeight.SelectedRows
                    If Not row.Index = -1 Then
                        hd.Weight.Delete_element(row.Index)
                        LastIndex_Weight = row.Index
                    End If
                Next
                WeightTable_Refresh(hd)
                WeightChart_Refresh(hd)
                hd.IsSaved = False
                If LastIndex_Weight < dgvWeight.RowCount Then
                    dgvWeight.CurrentCell = dgvWeight.Rows(LastIndex_Weight).Cells(0)
                End If
                Measurement_OutOfDate(hd)
                SaveStatusChanged(hd)
        End Select
    End Sub

    ''' <summary>
    ''' Copies the selected cells of the grid in Tag; True keeps the data on the clipboard after the
    ''' application exits.
    ''' </summary>
    Private Sub tsmiDataGridViewCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDataGridViewCopy.Click
        Clipboard.SetDataObject(cmsDatagridview.Tag.GetClipboardContent, True)
    End Sub

    ''' <summary>
    ''' True inserts the pasted rows at the selected row instead of after it.
    ''' </summary>
    Private Sub tsmiDataGridViewPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDataGridViewPaste.Click
        PasteClipboard(cmsDatagridview.Tag, True)
    End Sub

    ''' <summary>
    ''' False places the pasted rows after the selected row.
    ''' </summary>
    Private Sub NachherEinfügenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NachherEinfügenToolStripMenuItem.Click
        PasteClipboard(cmsDatagridview.Tag, False)
    End Sub

    ''' <summary>
    ''' Parses with the current culture. A null value gives False. Only FormatException is turned
    ''' into False; other exceptions reach the caller.
    ''' </summary>
    Private Shared Function IsDateTime(ByVal value As Object) As Boolean
        Try
            If value Is Nothing Then
                Return False
            End If

            Date.Parse(value.ToString())
            Return True
        Catch e As FormatException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pastes tab-separated clipboard lines as rows. A line is taken only if it has at least four
    ''' fields, the first parses as a date and the next three are numeric; all other lines, blank
    ''' ones included, are skipped without a message. Each accepted row goes into both the grid and
    ''' the model list named by the menu Tag.
    ''' </summary>
    Private Sub PasteClipboard(ByRef dgv As DataGridView, Optional ByVal Before As Boolean = False)
        Try
            Dim s() As Object
            Dim clipboardText As String = Clipboard.GetText
            Dim lines() As String = clipboardText.Split(ChrW(10))    ' Split into an array by line
            Dim modifyhasoccured As Boolean

            modifyhasoccured = False

            Dim row As Integer = dgv.CurrentCell.RowIndex

            Dim col As Integer = dgv.CurrentCell.ColumnIndex

            dgv.SuspendLayout()

            Dim actualrow As Integer
            ' With Before the index never advances, so each later line is inserted above the one
            ' pasted before it. After mode moves down one per line.
            actualrow = IIf(Before, dgv.SelectedRows(0).Index, dgv.SelectedRows(0).Index + 1)

            For i As Integer = 0 To lines.Length - 1
                If Not lines(i) = "" Then
                    Dim values() As String = lines(i).Split(ChrW(9))

                    If values.Length >= 4 AndAlso
                            (IsDateTime(values(0)) And
                            IsNumeric(values(1)) And
                            IsNumeric(values(2)) And
                            IsNumeric(values(3))) Then

                        s = New Object() {values(0), values(1), values(2), values(3)}

                        'Insert row after it.
                        dgv.Rows.Insert(actualrow, s)

                        Select Case cmsDatagridview.Tag.name
                            Case "dgvTension"
                                ' The model index is one past the grid position, matching the
                                ' offset used by row insertion. A pasted tension time earlier than
                                ' StartCalcualtion moves the calculation start back to it.
                                hd.Tension.Add_element(actualrow + 1, s)
                                If CDate(s(0)) < hd.StartCalcualtion Then
                                    hd.StartCalcualtion = CDate(s(0))
                                End If
                            Case "dgvWeight"
                                hd.Weight.Add_element(actualrow + 1, s)

                        End Select
                        actualrow = IIf(Before, actualrow, actualrow + 1)

                        hd.IsSaved = False
                        ' The save menu is enabled directly here instead of through
                        ' SaveStatusChanged.
                        mnuSave.Enabled = True
                    End If
                End If
            Next

            ' Tension rows were already inserted into the grid, so only its chart is redrawn. The
            ' weight table is rebuilt from the model before its chart is redrawn.
            Select Case cmsDatagridview.Tag.name
                Case "dgvTension"
                    TensionChart_Refresh(hd)
                Case "dgvWeight"
                    WeightTable_Refresh(hd)
                    WeightChart_Refresh(hd)
            End Select

            dgv.ResumeLayout()

        Catch e As FormatException
            ' Only format errors are reported to the user; other exceptions leave this method.
            MessageBox.Show("The data you pasted is in the wrong format for the cell")
        End Try
    End Sub
#End Region

#Region "frmMain - TabPage Evaluation"
    ''' <summary>
    ''' Redraws the evaluation first, then marks the fitting out of date, and finally flags the data
    ''' unsaved so the save status matches.
    ''' </summary>
    Public Sub Evaluation_OutOfDate(ByVal Data As HypropData)
        Evaluation_Refresh(Data)
        Fitting_OutOfDate(Data)

        Data.IsSaved = False
        SaveStatusChanged(Data)
    End Sub

    ''' <summary>
    ''' Resets the evaluation tab for a new data set. It clears the entry boxes and the three
    ''' extra-point grids. Zoom is undone on the three result charts before they are re-formatted
    ''' with False.
    ''' </summary>
    Public Sub Evaluation_New()
        'Clear all data in this form
        tabMain.TabPages.Item(0).ImageIndex = 0
        cmdFitting2.Enabled = True

        txtInitialWatercontent_Edit.Text = ""

        txtSoilDryWeight_Edit.Text = ""

        txtInitialWatercontent.Text = ""

        txtSoilDryWeight.Text = ""

        txtDensity.Text = ""

        txtPorosity.Text = ""

        gridViewAddRetention.Rows.Clear()

        gridViewAddConductivity.Rows.Clear()

        gridViewAddWP4.Rows.Clear()

        RetentionResultCurve1.PeFunction.UndoZoom()
        ConductivityResultCurve1.PeFunction.UndoZoom()
        KThetaResultCurve1.PeFunction.UndoZoom()

        Charts.FormatRetentionResultChart(RetentionResultCurve1, False)
        Charts.FormatConductivityResultChart(ConductivityResultCurve1, False)
        Charts.FormatKThetaResultChart(KThetaResultCurve1, False)
    End Sub

    ''' <summary>
    ''' Select Case True takes the first checked radio button as the water content mode. If that
    ''' mode needs a user value that is still NaN, the matching edit box is shown and focused and
    ''' the tab icon is set to index 6. Otherwise the evaluation is recomputed and the icon is set
    ''' to 2, with errors swallowed.
    ''' </summary>
    Private Sub CalculateWaterContent(ByVal sender As Object, ByVal e As EventArgs) Handles rbAutomatically.Click, rbFromDrySoilWeight.Click, rbFromGivenInitialWaterContent.Click

        If hd IsNot Nothing Then
            Select Case True
                Case rbAutomatically.Checked = True
                    hd.Watercontent = HypropData.WaterContentCalcualtion.Automatically
                Case rbFromDrySoilWeight.Checked = True
                    hd.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                Case rbFromGivenInitialWaterContent.Checked = True
                    hd.Watercontent = HypropData.WaterContentCalcualtion.WatercontentFixed
            End Select
        End If

        If hd IsNot Nothing AndAlso
                rbFromDrySoilWeight.Checked = True AndAlso
                Double.IsNaN(hd.FromSoilDryWeight) Then
            '*** Needed to prevent ERROR if NO initial watercontent has been determined and TAB 2 is selected
            txtInitialWatercontent_Edit.Visible = False
            txtSoilDryWeight_Edit.Text = ""
            txtSoilDryWeight_Edit.Visible = True
            txtSoilDryWeight_Edit.Focus()
            tabMain.TabPages.Item(2).ImageIndex = 6
        ElseIf hd IsNot Nothing AndAlso
                rbFromGivenInitialWaterContent.Checked = True AndAlso
                Double.IsNaN(hd.FromGivenInitialWaterContent) Then
            '*** Needed to prevent ERROR if NO initial watercontent has been determined and TAB 2 is selected
            txtSoilDryWeight_Edit.Visible = False
            txtInitialWatercontent_Edit.Text = ""
            txtInitialWatercontent_Edit.Visible = True
            txtInitialWatercontent_Edit.Focus()
            tabMain.TabPages.Item(2).ImageIndex = 6
        Else
            Try
                Evaluation_OutOfDate(hd)
                tabMain.TabPages.Item(2).ImageIndex = 2
            Catch ex As Exception

            End Try
        End If
        ' Only a click on the focused control counts as a user change that marks the data unsaved.
        If sender.Focused Then
            hd.IsSaved = False
            SaveStatusChanged(hd)
        End If
    End Sub

    ''' <summary>
    ''' Selecting the placeholder text lets typing replace it at once.
    ''' </summary>
    Private Sub txtInitialWatercontent_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtInitialWatercontent_Edit.Click
        If txtInitialWatercontent_Edit.Text = "n. def." Then
            txtInitialWatercontent_Edit.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Runs only if the text changed. The input is in percent, so 25 is stored as 0.25 in both
    ''' InitialWatercontent and FromGivenInitialWaterContent.
    ''' </summary>
    Private Sub txtInitialWatercontent_Edit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInitialWatercontent_Edit.Validating
        Dim c As TextBox
        c = CType(sender, TextBox)
        If c.Modified Then
            hd.IsSaved = False
            mnuSave.Enabled = True
            hd.InitialWatercontent = CDbl(txtInitialWatercontent_Edit.Text) / 100
            hd.FromGivenInitialWaterContent = CDbl(txtInitialWatercontent_Edit.Text) / 100
            Evaluation_OutOfDate(hd)
        End If
    End Sub

    ''' <summary>
    ''' WinForms raises Leave before Validating, so this runs on every exit, changed or not. An
    ''' empty box stores NaN and sets the icon to 6. FromGivenInitialWaterContent is copied
    ''' afterwards, so both values become NaN together.
    ''' </summary>
    Private Sub txtInitialWatercontent_Edit_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtInitialWatercontent_Edit.Leave
        hd.IsSaved = False
        mnuSave.Enabled = True
        If txtInitialWatercontent_Edit.Text = "" Then
            hd.InitialWatercontent = Double.NaN
            tabMain.TabPages.Item(2).ImageIndex = 6
        Else
            hd.InitialWatercontent = CDbl(txtInitialWatercontent_Edit.Text) / 100
            tabMain.TabPages.Item(2).ImageIndex = 2
        End If
        hd.FromGivenInitialWaterContent = hd.InitialWatercontent
        Evaluation_OutOfDate(hd)
    End Sub

    Private Sub txtSoilDryWeight_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtSoilDryWeight_Edit.Click
        If txtSoilDryWeight_Edit.Text = "n. def." Then
            txtSoilDryWeight_Edit.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Runs only if the text changed. The same text is stored as Single in SoilDryWeight and as
    ''' Double in FromSoilDryWeight.
    ''' </summary>
    Private Sub txtSoilDryWeight_Edit_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtSoilDryWeight_Edit.Validated
        Dim c As TextBox
        c = CType(sender, TextBox)
        If c.Modified Then
            hd.IsSaved = False
            mnuSave.Enabled = True
            hd.SoilDryWeight = CSng(txtSoilDryWeight_Edit.Text)
            hd.FromSoilDryWeight = CDbl(txtSoilDryWeight_Edit.Text)
            Evaluation_OutOfDate(hd)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every exit before validation. An empty box stores NaN and sets the icon to 6.
    ''' FromSoilDryWeight then takes the Single value widened to Double.
    ''' </summary>
    Private Sub txtSoilDryWeight_Edit_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtSoilDryWeight_Edit.Leave
        hd.IsSaved = False
        mnuSave.Enabled = True
        If txtSoilDryWeight_Edit.Text = "" Then
            hd.SoilDryWeight = Single.NaN
            tabMain.TabPages.Item(2).ImageIndex = 6
        Else
            hd.SoilDryWeight = CSng(txtSoilDryWeight_Edit.Text)
            tabMain.TabPages.Item(2).ImageIndex = 2
        End If
        hd.FromSoilDryWeight = hd.SoilDryWeight
        Evaluation_OutOfDate(hd)
    End Sub

    ''' <summary>
    ''' Single division, rounded to two places using round-half-to-even. 245.3 / 250 = 0.9812 gives
    ''' 0.98. A zero volume yields Infinity or NaN rather than an exception.
    ''' </summary>
    Private Function Density(ByVal DrySoilWeight As Single, ByVal SoilVolume As Single) As Single
        Return CSng(Math.Round(CDbl(DrySoilWeight / SoilVolume), 2))
    End Function

    ''' <summary>
    ''' One minus the ratio of bulk density to solid density, rounded to two places. 1 - 1.35 / 2.65
    ''' = 0.4906 gives 0.49.
    ''' </summary>
    Private Function Porosity(ByVal Density As Single, ByVal DensitySoildSubstance As Single) As Single
        Return CSng(Math.Round(CDbl(1 - (Density / DensitySoildSubstance)), 2))
    End Function

#End Region

End Class
