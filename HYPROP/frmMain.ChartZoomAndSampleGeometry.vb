' Handles main-form events for chart display, zoom syncing, sample geometry edits, notes and Save
' As. The target of each edit is whichever of hd, hdi or fit is loaded, picked in that order; the
' change marks it unsaved and enables mnuSave. The blnIsChangedbyUser flag makes the text and
' option handlers ignore changes that the code itself makes. The two format graphs copy each
' other's X zoom, and FlagZoom keeps that copying from bouncing back and forth.
Imports HYPROP.ColorFader
Imports Gigasoft.ProEssentials
Imports Gigasoft.ProEssentials.Enums
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Members"

#End Region


#Region "Einstellen der Graphen"
    Private Sub mnuShowLargeSplinePoints_Click(sender As Object, e As EventArgs) Handles mnuShowLargeSplinePoints1.Click, mnuShowLargeSplinePoints2.Click

        ' Inverts the stored preference; the new value then chooses which branch below runs.
        My.Settings.DotFormatLarge = CBool(IIf(Not My.Settings.DotFormatLarge, True, False))

        ' When the preference is now False, charts show small solid dots (minimum size 1) and the
        ' menu offers the other style; True gives plain dots with minimum size 3.
        If My.Settings.DotFormatLarge = False Then
            mnuShowLargeSplinePoints1.Text = "Show data as circles"
            mnuShowLargeSplinePoints2.Text = "Show data as circles"
            ' Only subset index 1 of each chart changes its point type; other subsets keep their
            ' styles.
            RetentionResultCurve1.PeLegend.SubsetPointTypes(1) = Enums.PointType.DotSolid
            RetentionResultCurve1.PePlot.Option.MinimumPointSize = CType(1, Enums.MinimumPointSize)
            RetentionResultCurve2.PeLegend.SubsetPointTypes(1) = Enums.PointType.DotSolid
            RetentionResultCurve2.PePlot.Option.MinimumPointSize = CType(1, Enums.MinimumPointSize)
            ConductivityResultCurve1.PeLegend.SubsetPointTypes(1) = Enums.PointType.DotSolid
            ConductivityResultCurve1.PePlot.Option.MinimumPointSize = CType(1, Enums.MinimumPointSize)
            ConductivityResultCurve2.PeLegend.SubsetPointTypes(1) = Enums.PointType.DotSolid
            ConductivityResultCurve2.PePlot.Option.MinimumPointSize = CType(1, Enums.MinimumPointSize)
            KThetaResultCurve1.PeLegend.SubsetPointTypes(1) = Enums.PointType.DotSolid
            KThetaResultCurve1.PePlot.Option.MinimumPointSize = CType(1, Enums.MinimumPointSize)
            KThetaResultCurve2.PeLegend.SubsetPointTypes(1) = Enums.PointType.DotSolid
            KThetaResultCurve2.PePlot.Option.MinimumPointSize = CType(1, Enums.MinimumPointSize)
        Else
            mnuShowLargeSplinePoints1.Text = "Show data as dots"
            mnuShowLargeSplinePoints2.Text = "Show data as dots"
            RetentionResultCurve1.PeLegend.SubsetPointTypes(1) = Enums.PointType.Dot
            RetentionResultCurve1.PePlot.Option.MinimumPointSize = CType(3, Enums.MinimumPointSize)
            RetentionResultCurve2.PeLegend.SubsetPointTypes(1) = Enums.PointType.Dot
            RetentionResultCurve2.PePlot.Option.MinimumPointSize = CType(3, Enums.MinimumPointSize)
            ConductivityResultCurve1.PeLegend.SubsetPointTypes(1) = Enums.PointType.Dot
            ConductivityResultCurve1.PePlot.Option.MinimumPointSize = CType(3, Enums.MinimumPointSize)
            ConductivityResultCurve2.PeLegend.SubsetPointTypes(1) = Enums.PointType.Dot
            ConductivityResultCurve2.PePlot.Option.MinimumPointSize = CType(3, Enums.MinimumPointSize)
            KThetaResultCurve1.PeLegend.SubsetPointTypes(1) = Enums.PointType.Dot
            KThetaResultCurve1.PePlot.Option.MinimumPointSize = CType(3, Enums.MinimumPointSize)
            KThetaResultCurve2.PeLegend.SubsetPointTypes(1) = Enums.PointType.Dot
            KThetaResultCurve2.PePlot.Option.MinimumPointSize = CType(3, Enums.MinimumPointSize)
        End If
        ' All six charts are redrawn so the new point style shows at once.
        RetentionResultCurve1.Refresh()
        RetentionResultCurve2.Refresh()
        ConductivityResultCurve1.Refresh()
        ConductivityResultCurve2.Refresh()
        KThetaResultCurve1.Refresh()
        KThetaResultCurve2.Refresh()

        ' Saving the settings keeps the choice for the next run.
        My.Settings.Save()

    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        ' Any exception is discarded, and the steps after the one that failed are skipped.
        Try
            ' The graph gets two thirds of the split height and the grid one third, each less 25.
            ' With a height of 600: the graph gets 200 * 2 - 25 = 375 and the grid 200 - 25 = 175.
            ' CInt rounds 601 / 3 = 200.33 down to 200.
            FormatScalesGraph.Height = CInt(SplitContainer1.Height / 3) * 2 - 25
            dgvWeight.Height = CInt(SplitContainer1.Height / 3) * 1 - 25
            FormatTensionGraph.PeFunction.UndoZoom()
            FormatScalesGraph.PeFunction.UndoZoom()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Zoom"
    Private Sub FormatTensionGraph_Click(sender As Object, e As EventArgs) Handles FormatTensionGraph.Click

    End Sub

    ''' <summary>
    ''' Runs for both zoom-in and zoom-out on the tension graph. It copies the sender's X zoom
    ''' window to the scales graph so both show the same X range.
    ''' </summary>
    Private Sub FormatTensionGraph_PeZoomIn(sender As Object, e As EventArgs) Handles FormatTensionGraph.PeZoomOut, FormatTensionGraph.PeZoomIn
        ' If this handler is entered while the sibling handler is running, it finds FlagZoom set,
        ' clears it and returns, so the zoom is not sent back.
        If FlagZoom Then
            FlagZoom = False
            Exit Sub
        End If
        FlagZoom = True
        ' Zoom.Mode True means the sender is now zoomed. Otherwise the zoom was undone, so the
        ' scales graph is un-zoomed as well.
        If CType(sender, Gigasoft.ProEssentials.Pesgo).PeGrid.Zoom.Mode = True Then
            '   Find out Min and Max of the other graph
            Dim decMinY As Double = FormatScalesGraph.PeGrid.Configure.ManualMinY
            ' The partner's Y zoom is set to its configured manual Y range, so only X follows the
            ' sender and the partner's vertical range is not narrowed.
            Dim decMaxY As Double = FormatScalesGraph.PeGrid.Configure.ManualMaxY
            FormatScalesGraph.PeGrid.Zoom.Mode = True
            FormatScalesGraph.PeGrid.Zoom.MinX = CType(sender, Gigasoft.ProEssentials.Pesgo).PeGrid.Zoom.MinX
            FormatScalesGraph.PeGrid.Zoom.MaxX = CType(sender, Gigasoft.ProEssentials.Pesgo).PeGrid.Zoom.MaxX
            FormatScalesGraph.PeGrid.Zoom.MinY = decMinY
            FormatScalesGraph.PeGrid.Zoom.MaxY = decMaxY
            FormatScalesGraph.Refresh()
        Else
            FormatScalesGraph.PeFunction.UndoZoom()
        End If
        ' Cleared at the end so the next zoom by the user is handled again.
        FlagZoom = False
    End Sub
    ''' <summary>
    ''' Mirror of the tension graph handler: the scales graph's X zoom is copied to the tension
    ''' graph, under the same FlagZoom guard.
    ''' </summary>
    Private Sub FormatScalesGraph_PeZoomIn(sender As Object, e As EventArgs) Handles FormatScalesGraph.PeZoomOut, FormatScalesGraph.PeZoomIn
        If FlagZoom Then
            FlagZoom = False
            Exit Sub
        End If
        FlagZoom = True
        If CType(sender, Gigasoft.ProEssentials.Pesgo).PeGrid.Zoom.Mode = True Then
            '   Find out Min and Max of the other graph
            Dim decMinY As Double = FormatTensionGraph.PeGrid.Configure.ManualMinY
            Dim decMaxY As Double = FormatTensionGraph.PeGrid.Configure.ManualMaxY
            FormatTensionGraph.PeGrid.Zoom.Mode = True
            FormatTensionGraph.PeGrid.Zoom.MinX = CType(sender, Gigasoft.ProEssentials.Pesgo).PeGrid.Zoom.MinX
            FormatTensionGraph.PeGrid.Zoom.MaxX = CType(sender, Gigasoft.ProEssentials.Pesgo).PeGrid.Zoom.MaxX
            FormatTensionGraph.PeGrid.Zoom.MinY = decMinY
            FormatTensionGraph.PeGrid.Zoom.MaxY = decMaxY
            FormatTensionGraph.Refresh()
        Else
            FormatTensionGraph.PeFunction.UndoZoom()
        End If
        FlagZoom = False
    End Sub

#End Region

    ''' <summary>
    ''' Sets the geometry for the chosen ring type on hd, or on hdi if hd is not loaded. Index 0
    ''' gives a = 50 and zcol = 5. Index 1 gives zcol = 5.1 and a = 100 / 5.1, which shows as "19.6"
    ''' next to "5.10".
    ''' </summary>
    Private Sub cboTypOfSampleRing_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboTypOfSampleRing.SelectionChangeCommitted
        Dim hdTemp

        If Not hd Is Nothing Then
            hdTemp = hd
        ElseIf Not hdi Is Nothing Then
            hdTemp = hdi
        End If

        ' Lowered so the txtA and txtZcol text changes below do not run their own TextChanged
        ' logic a second time; it is raised again at the end.
        blnIsChangedbyUser = False
        ' Nothing happens unless the selection differs from the stored type; the combo index
        ' itself is stored as the type value.
        If cboTypOfSampleRing.SelectedIndex <> hdTemp.TypeSampleRing Then
            Select Case cboTypOfSampleRing.SelectedIndex
                Case 0
                    hdTemp.a = 50
                    hdTemp.zcol = 5
                    txtA.Text = Format(hdTemp.a, "0.0")
                    txtZcol.Text = Format(hdTemp.zcol, "0.0")
                Case 1
                    hdTemp.zcol = 5.1
                    hdTemp.a = 100 / hdTemp.zcol
                    txtA.Text = Format(hdTemp.a, "0.0")
                    txtZcol.Text = Format(hdTemp.zcol, "0.00")
            End Select

            ' Shows the effective volume, read after a and zcol have been updated and rounded to a
            ' whole number.
            lblVeffective.Text = Math.Round(hdTemp.Veffective, 0)
            ' Stores the new type, marks the data unsaved and enables Save before flagging the
            ' measurement as out of date.
            hdTemp.TypeSampleRing = cboTypOfSampleRing.SelectedIndex
            hdTemp.IsSaved = False
            mnuSave.Enabled = True
            hdTemp.TypeSampleRing = cboTypOfSampleRing.SelectedIndex
            Call Measurement_OutOfDate(hd)
        End If
        blnIsChangedbyUser = True
    End Sub

    ''' <summary>
    ''' Fires when either radio button changes. Method 0 stands for the simplified option and 1 for
    ''' the other; if neither is checked, the stored method stays as it was.
    ''' </summary>
    Private Sub rbSimplifiedEvaporationMethode_CheckedChanged(sender As Object, e As EventArgs) Handles rbSimplifiedEvaporationMethode.CheckedChanged
        Dim hdTemp

        If Not hd Is Nothing Then
            hdTemp = hd
        ElseIf Not hdi Is Nothing Then
            hdTemp = hdi
        Else
            hdTemp = Nothing
        End If

        ' No loaded data means there is nothing to update.
        If hdTemp Is Nothing Then Exit Sub

        If rbSimplifiedEvaporationMethode.Checked Then
            hdTemp.method = 0
        ElseIf rbXEVA.Checked Then
            hdTemp.method = 1
        End If
        ' Only changes made by the user mark the measurement out of date, not changes made by code
        ' while filling the form.
        If blnIsChangedbyUser Then Measurement_OutOfDate(hd)
    End Sub


    ''' <summary>
    ''' Picks a start folder for the loaded hd, hdi or fit, in that order, and shows the save
    ''' dialog. It then saves by the extension of the name returned.
    ''' </summary>
    Private Sub tooSaveAs_Click(sender As Object, e As EventArgs) Handles mnuSaveAs.Click, tooSaveAs.Click
        Dim FileName As String = ""
        If hd IsNot Nothing Then
            Dim fi As FileInfo
            Dim di As DirectoryInfo
            ' An hd without a file name takes its folder from the tree. If the selected node's
            ' parent is a .bhdi or .bhdix file, the folder is that file's directory plus the
            ' sample name. For example, a parent Data\Set.bhdix with sample S1 gives Data\S1.
            ' Otherwise the parent path itself is used.
            If hd.FileName Is Nothing AndAlso FolderViewer.SelectedNode.Parent IsNot Nothing Then
                If New IO.FileInfo(FolderViewer.SelectedNode.Parent.Path).Extension = ".bhdi" Or New IO.FileInfo(FolderViewer.SelectedNode.Parent.Path).Extension = ".bhdix" Then
                    fi = New FileInfo(Path.GetDirectoryName(FolderViewer.SelectedNode.Parent.Path) & "\" & hd.SampleName)
                    di = New DirectoryInfo(Path.GetDirectoryName(FolderViewer.SelectedNode.Parent.Path) & "\" & hd.SampleName)
                Else
                    fi = New FileInfo(FolderViewer.SelectedNode.Parent.Path)
                    di = New DirectoryInfo(FolderViewer.SelectedNode.Parent.Path)
                End If
            Else
                fi = New FileInfo(hd.FileName)
                di = fi.Directory
            End If

            ' A folder that does not exist is replaced by an empty start folder.
            If di.Exists Then
                FileName = SaveDialog("HYPROP binary project files (*.bhdx)|*.bhdx|All files (*.*)|*.*", hd.SampleName, di.FullName)
            Else
                FileName = SaveDialog("HYPROP binary project files (*.bhdx)|*.bhdx|All files (*.*)|*.*", hd.SampleName, "")
            End If
        ElseIf hdi IsNot Nothing Then
            Dim fi As New FileInfo(hdi.FileName)
            ' The DirectoryInfo is built from the file name itself, so di.Exists is True only when
            ' that path is an existing directory.
            Dim di As New DirectoryInfo(hdi.FileName)
            If di.Exists Then
                FileName = SaveDialog("HYPROP binary project files (*.bhdix)|*.bhdix|All files (*.*)|*.*", hdi.FileName, di.FullName)
            Else
                FileName = SaveDialog("HYPROP binary project files (*.bhdix)|*.bhdix|All files (*.*)|*.*", hdi.FileName, "")
            End If
        ElseIf fit IsNot Nothing Then
            Dim fi As New FileInfo(fit.FileName)
            Dim di As New DirectoryInfo(fit.FileName)
            If di.Exists Then
                FileName = SaveDialog("HYPROP binary project files (*.fitx)|*.fitx|All files (*.*)|*.*", fit.FileName, di.FullName)
            Else
                FileName = SaveDialog("HYPROP binary project files (*.fitx)|*.fitx|All files (*.*)|*.*", fit.FileName, "")
            End If
        End If

        ' When the dialog returns Nothing, nothing is saved.
        If FileName Is Nothing Then
            'kein Dateiname
        ElseIf FileName Like "*.bhd" Or FileName Like "*.bhdx" Then
            ' After a save that returns True, the save status, the recent-file list and the file
            ' browser are updated. The browser uses hd.FileName rather than the chosen name.
            If HypropData.SaveBinary(FileName, hd, True) = True Then
                'properties of hd
                SaveStatusChanged(hd)
                AddLastOpenFile(FileName)
                Filebrowser_Refresh(hd.FileName)
            End If
        ElseIf FileName Like "*.bhdi" OrElse FileName Like "*.bhdix" Then
            ' Same steps for hdi, chosen by a .bhdi or .bhdix extension.
            If hdi.SaveBinary(FileName, hdi) = True Then
                'properties of hdi
                SaveStatusChanged(hdi)
                AddLastOpenFile(FileName)
                Filebrowser_Refresh(hdi.FileName)
            End If
        ElseIf FileName Like "*.fit" OrElse FileName Like "*.fitx" Then
            ' Same steps for fit, chosen by a .fit or .fitx extension.
            If fit.SaveBinary(FileName, fit) Then
                SaveStatusChanged(fit)
                AddLastOpenFile(FileName)
                Filebrowser_Refresh(fit.FileName)
            End If
        End If
    End Sub

    Private Sub dgvModelSelection_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvModelSelection.CellContentClick
        ' The flag is raised only while the four model cells are cleared and is lowered right
        ' after.
        blnEditgbModelConductivityCurveStop = True
        dgvModelSelection.Rows(1).Cells(3).Value = ""
        dgvModelSelection.Rows(0).Cells(4).Value = ""
        dgvModelSelection.Rows(0).Cells(3).Value = ""
        dgvModelSelection.Rows(0).Cells(2).Value = ""
        blnEditgbModelConductivityCurveStop = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        dgvRetention.Update()
        dgvRetention.Refresh()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Sets the window to a fixed size of 1280 by 800 pixels.
        Me.Width = 1280
        Me.Height = 800
    End Sub

    ''' <summary>
    ''' Copies the note text into the loaded hd, hdi or fit, picked in that order, and skips changes
    ''' made by code.
    ''' </summary>
    Private Sub rtxtNote_TextChanged(sender As Object, e As EventArgs) Handles rtxtNote.TextChanged

        If blnIsChangedbyUser = False Then Exit Sub

        Dim hdTemp
        If Not hd Is Nothing Then
            hdTemp = hd
        ElseIf Not hdi Is Nothing Then
            hdTemp = hdi
        ElseIf Not fit Is Nothing Then
            hdTemp = fit
        End If

        ' An empty box is ignored, so clearing it keeps the stored note. The same text as stored
        ' does not mark the data unsaved.
        If rtxtNote.Text <> "" AndAlso rtxtNote.Text <> hdTemp.Note Then
            hdTemp.IsSaved = False
            mnuSave.Enabled = True
            hdTemp.Note = rtxtNote.Text
        End If
    End Sub

    Private Sub txtA_TextChanged(sender As Object, e As EventArgs) Handles txtA.TextChanged

        If blnIsChangedbyUser = False Then Exit Sub
        Dim hdTemp
        If Not hd Is Nothing Then
            hdTemp = hd
        ElseIf Not hdi Is Nothing Then
            hdTemp = hdi
        ElseIf Not fit Is Nothing Then
            hdTemp = fit
        End If

        ' The text is compared with A and then assigned to it through late binding. IsNumeric
        ' first rejects text that cannot be converted.
        If txtA.Text <> "" AndAlso IsNumeric(txtA.Text) AndAlso txtA.Text <> hdTemp.A Then
            hdTemp.IsSaved = False
            mnuSave.Enabled = True
            hdTemp.A = txtA.Text
            ' The effective volume is shown again after A changes, rounded to a whole number.
            lblVeffective.Text = Math.Round(hdTemp.Veffective, 0)
            Call Measurement_OutOfDate(hd)
        End If
    End Sub

    Private Sub txtZcol_TextChanged(sender As Object, e As EventArgs) Handles txtZcol.TextChanged
        If blnIsChangedbyUser = False Then Exit Sub
        Dim hdTemp
        If Not hd Is Nothing Then
            hdTemp = hd
        ElseIf Not hdi Is Nothing Then
            hdTemp = hdi
        ElseIf Not fit Is Nothing Then
            hdTemp = fit
        End If

        ' Same steps as for A: only numeric text that differs from Zcol is stored, and then the
        ' volume label is updated.
        If txtZcol.Text <> "" AndAlso IsNumeric(txtZcol.Text) AndAlso txtZcol.Text <> hdTemp.Zcol Then
            hdTemp.IsSaved = False
            mnuSave.Enabled = True
            hdTemp.Zcol = txtZcol.Text
            lblVeffective.Text = Math.Round(hdTemp.Veffective, 0)
            Call Measurement_OutOfDate(hd)
        End If

    End Sub

    Private Sub txtZ1_TextChanged(sender As Object, e As EventArgs) Handles txtZ1.TextChanged

        If blnIsChangedbyUser = False Then Exit Sub
        Dim hdTemp
        If Not hd Is Nothing Then
            hdTemp = hd
        ElseIf Not hdi Is Nothing Then
            hdTemp = hdi
        ElseIf Not fit Is Nothing Then
            hdTemp = fit
        End If

        ' The box shows Zcol minus Z1, so the text is compared with that difference and not with
        ' Z1 itself.
        If txtZ1.Text <> "" AndAlso IsNumeric(txtZ1.Text) AndAlso txtZ1.Text <> hdTemp.Zcol - hdTemp.Z1 Then
            hdTemp.IsSaved = False
            mnuSave.Enabled = True
            ' Converts the entered distance back to Z1. With Zcol = 5.0 and an entry of 1.25, Z1
            ' becomes 3.75.
            hdTemp.Z1 = hdTemp.Zcol - txtZ1.Text

            Call Measurement_OutOfDate(hd)
        End If
    End Sub


End Class
