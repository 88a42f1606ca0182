' Drives the main form's file explorer panel. Selecting a folder-view node loads a HYPROP
' measurement (.bhd/.bhdx), an iteration (.bhdi/.bhdix) shown with its samples as checkable
' children, a .tvp import shown with one child per sample, or a fitting (.fit/.fitx). BeforeSelect
' runs first: it offers to save the data being left, may cancel the move, and clears node UserData
' so that node is reloaded from disk next time. AfterSelect then loads the data, or reuses
' UserData, and makes it the one loaded object among hd, hdi and fit. The flag
' blnOpenedHypropDataIteration passes a decision from BeforeSelect to AfterSelect, and My.Settings
' keeps the panel state and a twelve-slot recent-file list.
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks
Imports HYPROP.Dialogs
Imports System.Math
Imports ClosedXML.Excel
Imports tensioVIEW.ExportControl
Imports LogicNP.FolderViewControl

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Panel Explorer"

    'Für aktuellen Child-Knoten eine numerische IconIndex auf  das ColorIndextable

    ' Make hypropdataiteration  doubleclick open

    Private Sub FolderView_BeforeSelect(ByVal sender As Object, ByVal e As LogicNP.FolderViewControl.FolderViewCancelEventArgs) Handles FolderViewer.BeforeSelect

        ' Errors, such as reading Parent of a target node that has none, do not abort the handler;
        ' execution resumes with the following statement.
        On Error Resume Next

        ' hdb is whichever of hd, hdi and fit is set, checked in that order; with none loaded
        ' there is nothing to save, so the selection proceeds unchecked.
        Dim hdb As HypropDataBase

        If hd IsNot Nothing Then
            hdb = hd
        ElseIf hdi IsNot Nothing Then
            hdb = hdi
        ElseIf fit IsNot Nothing Then
            hdb = fit
        Else
            Exit Sub
        End If

        ' Leaving a measurement file node for a node with a different display name.
        If FolderViewer.SelectedNode.Path Like "*.bhd" OrElse _
           FolderViewer.SelectedNode.Path Like "*.bhdx" Then

            If e.Node.DisplayName <> FolderViewer.SelectedNode.DisplayName Then

                If hdb.IsSaved = False Then

                    ' A Cancel answer sets e.Cancel, which keeps the current node selected and
                    ' stops all later checks.
                    If Save(hdb) = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If

                End If

                ' Without UserData, AfterSelect reloads this file from disk on the next visit, so
                ' unsaved in-memory edits are discarded.
                FolderViewer.SelectedNode.UserData = Nothing

            End If

        End If

        ' Leaving an iteration node for a node that is neither the node itself nor one of its
        ' children, judged by the target parent's display name.
        If FolderViewer.SelectedNode.Path Like "*.bhdi" OrElse _
          FolderViewer.SelectedNode.Path Like "*.bhdix" Then

            If e.Node.Parent.DisplayName <> FolderViewer.SelectedNode.DisplayName _
               AndAlso e.Node.DisplayName <> FolderViewer.SelectedNode.DisplayName Then

                If hdb.IsSaved = False Then

                    If Save(hdb) = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If

                End If

                FolderViewer.SelectedNode.Expanded = False
                FolderViewer.SelectedNode.UserData = Nothing

            End If

        End If

        ' A sample child of an iteration is selected and the target lies outside that iteration,
        ' so the parent's iteration object in UserData is saved and dropped.
        If FolderViewer.SelectedNode.Parent IsNot Nothing Then
            If FolderViewer.SelectedNode.Parent.Path Like "*.bhdi" OrElse _
           FolderViewer.SelectedNode.Parent.Path Like "*.bhdix" Then
                If FolderViewer.SelectedNode.Parent.DisplayName <> e.Node.Parent.DisplayName _
                   AndAlso FolderViewer.SelectedNode.Parent.DisplayName <> e.Node.DisplayName Then

                    If hdb.IsSaved = False OrElse FolderViewer.SelectedNode.Parent.UserData.IsSaved = False Then

                        If Save(FolderViewer.SelectedNode.Parent.UserData) = MsgBoxResult.Cancel Then
                            e.Cancel = True
                            Exit Sub
                        End If

                    End If

                    FolderViewer.SelectedNode.Parent.Expanded = False
                    FolderViewer.SelectedNode.Parent.UserData = Nothing

                End If
            End If

        End If

        ' Moving from a sample child up to its own iteration node; the flag makes AfterSelect
        ' reuse the parent's in-memory iteration instead of reloading it, so check-box changes
        ' survive.
        If FolderViewer.SelectedNode.Parent IsNot Nothing Then
            If FolderViewer.SelectedNode.Parent.Path Like "*.bhdi" OrElse _
               FolderViewer.SelectedNode.Parent.Path Like "*.bhdix" Then
                If FolderViewer.SelectedNode.Parent.DisplayName <> e.Node.Parent.DisplayName _
                   AndAlso FolderViewer.SelectedNode.Parent.DisplayName = e.Node.DisplayName Then

                    blnOpenedHypropDataIteration = True
                    Exit Sub

                End If
            End If
        End If

        ' Leaving a .tvp node for a node outside it prompts nothing and skips every check below.
        If FolderViewer.SelectedNode.Path Like "*.tvp" AndAlso _
           e.Node.Parent.DisplayName <> FolderViewer.SelectedNode.DisplayName AndAlso _
           e.Node.DisplayName <> FolderViewer.SelectedNode.DisplayName Then
            Exit Sub
        End If

        ' Leaving a sample of a .tvp import for a node outside that import: unsaved changes go
        ' through SaveAs, the import is collapsed and the sample's cached data is dropped.
        If Not FolderViewer.SelectedNode.Parent Is Nothing Then
            If FolderViewer.SelectedNode.Parent.Path Like "*.tvp" AndAlso _
                FolderViewer.SelectedNode.Parent.DisplayName <> e.Node.Parent.DisplayName AndAlso _
                FolderViewer.SelectedNode.Parent.DisplayName <> e.Node.DisplayName Then

                If hdb.IsSaved = False Then
                    If SaveAs(hdb) = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                FolderViewer.SelectedNode.Parent.Expanded = False
                FolderViewer.SelectedNode.UserData = Nothing

                Exit Sub
            End If
        End If

        ' Switching between two samples of the same .tvp import (same parent display name).
        If Not FolderViewer.SelectedNode.Parent Is Nothing Then
            If FolderViewer.SelectedNode.Parent.Path Like "*.tvp" AndAlso _
                FolderViewer.SelectedNode.Parent.DisplayName = e.Node.Parent.DisplayName AndAlso _
                FolderViewer.SelectedNode.DisplayName <> e.Node.DisplayName Then

                If hdb.IsSaved = False Then
                    If SaveAs(hdb) = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' After a successful SaveAs, the .tvp is imported again and the sample being
                    ' left gets the first fresh sample whose SampleName equals its node text, so
                    ' revisiting it shows the file's values.
                    If FolderViewer.SelectedNode.Parent.Path Like "*.tvp" Then
                        For Each newHd As HypropData In Import.OpenTVP(FolderViewer.SelectedNode.Parent.Path)
                            If newHd.SampleName = FolderViewer.SelectedNode.Text Then
                                FolderViewer.SelectedNode.UserData = newHd
                                Exit Sub
                            End If
                        Next
                    Else
                        e.Cancel = True
                    End If

                End If

                Exit Sub
            End If
        End If

        If Not FolderViewer.SelectedNode.Parent Is Nothing Then
            ' Leaving a fitting node always asks about unsaved data, whatever the target, then
            ' drops the cached fitting.
            If FolderViewer.SelectedNode.Path Like "*.fit" OrElse _
              FolderViewer.SelectedNode.Path Like "*.fitx" Then

                ' wieder speichern Fragen
                If hdb.IsSaved = False Then
                    If Save(hdb) = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                FolderViewer.SelectedNode.UserData = Nothing

            End If
        End If

    End Sub

    Private Sub FolderView_AfterSelect(ByVal sender As Object, ByVal e As LogicNP.FolderViewControl.FolderViewEventArgs) Handles FolderViewer.AfterSelect

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before a possibly slow load.
        Application.DoEvents()

        Dim blnNotFileNode As Boolean = False
        ' The FileInfo constructor throws for paths it cannot accept; such nodes are flagged and
        ' can only match through their UserData.
        Try
            Dim fi As FileInfo = New FileInfo(e.Node.Path)
        Catch exp As Exception
            blnNotFileNode = True
        End Try

        Try

            ' Matches either a node carrying a HypropData object, as the children of iteration and
            ' .tvp nodes do, or a .bhd/.bhdx file. The type is tested by comparing its full name
            ' as a string.
            If (e.Node.UserData IsNot Nothing AndAlso e.Node.UserData.GetType.ToString = "HYPROP.HypropData") OrElse _
               (blnNotFileNode = False AndAlso (New FileInfo(e.Node.Path).Extension = ".bhd" Or _
               New FileInfo(e.Node.Path).Extension = ".bhdx")) Then

                Dim hd As HypropData

                ' Has the node userdata
                If e.Node.UserData Is Nothing Then
                    ' LoadBinary may return Nothing; that case falls through to the argument-less
                    ' Main_New at the end.
                    hd = HypropData.LoadBinary(e.Node.Path)
                Else
                    hd = e.Node.UserData
                    ' Data taken from UserData is marked as coming from an iteration. This also
                    ' applies to samples of a .tvp import.
                    hd.blnFromHDIteration = True
                End If

                If hd IsNot Nothing Then
                    ' Afterwards exactly one of hd, hdi and fit is set; BeforeSelect and the
                    ' refresh button pick the loaded object in that same order.
                    Me.hd = hd
                    Me.hdi = Nothing
                    Me.fit = Nothing

                    Main_New(Me.hd)
                    ' The model is chosen from IN_FUNKTYP after Main_New and before Main_Refresh.
                    mModel.SelectedModel = mModel.SelectModel(Me.hd.IN_FUNKTYP)
                    Main_Refresh(Me.hd)

                    ' Only disk loads are added to the recent list and cached in UserData.
                    ' BeforeSelect clears the cache when the node is left.
                    If e.Node.UserData Is Nothing Then
                        AddLastOpenFile(e.Node.Path)
                        e.Node.UserData = hd
                    End If
                    Exit Sub
                End If

            ElseIf blnNotFileNode = False AndAlso (New FileInfo(e.Node.Path).Extension = ".bhdi" Or _
              New FileInfo(e.Node.Path).Extension = ".bhdix") Then

                Dim hdi As HypropDataIteration

                ' The flag is set only by BeforeSelect when returning from a child sample. It is
                ' reset here so later selections load from disk.
                If blnOpenedHypropDataIteration = True Then
                    hdi = e.Node.UserData
                    blnOpenedHypropDataIteration = False
                Else
                    hdi = HypropDataIteration.LoadBinary(e.Node.Path)
                End If

                If hdi IsNot Nothing Then
                    Me.hdi = hdi
                    Me.hd = Nothing
                    Me.fit = Nothing

                    e.Node.UserData = Me.hdi
                    ' Children are rebuilt on every selection, one per sample in array order.
                    ' Sample i gets icon hdiChildIconIndex + Charts.ColorTableIndex(i); for
                    ' example, the third sample uses ColorTableIndex(2).
                    DeleteAllChildNodes(e.Node)
                    For i = 0 To hdi.HypropData.Length - 1
                        Dim fovNode As FOVTreeNode = FolderViewer.AddCustomNode(e.Node, NodeAddRelationTypes.Child, hdi.HypropData(i).SampleName, hdiChildIconIndex + Charts.ColorTableIndex(i), hdiChildIconIndex + Charts.ColorTableIndex(i))
                        fovNode.ShowCheckBox = True
                        ' Checked means the sample is used: NotUseHYPROPData = True gives an
                        ' unchecked box. AfterCheck writes the inverse back.
                        fovNode.Checked = IIf(hdi.HypropData(i).NotUseHYPROPData, False, True)
                        fovNode.UserData = hdi.HypropData(i)
                    Next

                    e.Node.Expanded = True

                    Main_New(Me.hdi)
                    Main_Refresh(Me.hdi)
                    Me.tabMain.SelectedTab = tabFitting
                    AddLastOpenFile(e.Node.Path)
                    Exit Sub
                End If

            ElseIf blnNotFileNode = False AndAlso New FileInfo(e.Node.Path).Extension = ".tvp" Then

                ' One child per imported sample, each with the closed-folder system icon and the
                ' sample as UserData.
                DeleteAllChildNodes(e.Node)

                Dim fovNode As FOVTreeNode = Nothing

                For Each importhd As HypropData In Import.OpenTVP(e.Node.Path)

                    Dim hdPicID As Integer = FolderViewer.Utilities.GetStandardSystemIconIndex(StandardSystemIcon.ClosedFolderDefault)
                    fovNode = FolderViewer.AddCustomNode(e.Node, NodeAddRelationTypes.Child, importhd.SampleName, hdPicID, hdPicID)
                    fovNode.UserData = importhd

                Next

                ' Selecting the last child raises AfterSelect again for that child, which takes
                ' the HypropData UserData branch. If the import yields no samples, fovNode stays
                ' Nothing and the exception reaches Catch.
                fovNode.Selected = True

                AddLastOpenFile(e.Node.Path)
                Exit Sub

            ElseIf blnNotFileNode = False Then
                If New FileInfo(e.Node.Path).Extension = ".fit" OrElse _
                   New FileInfo(e.Node.Path).Extension = ".fitx" Then

                    Dim fit As FittingData = FittingData.LoadBinary(e.Node.Path)

                    If fit IsNot Nothing Then
                        Me.fit = fit
                        Me.hd = Nothing
                        Me.hdi = Nothing

                        Main_New(Me.fit)
                        Main_Refresh(Me.fit)
                        AddLastOpenFile(e.Node.Path)
                        Exit Sub
                    End If

                End If

            End If

            ' Reached when no branch matched or a load returned Nothing.
            Main_New()

        Catch exp As Exception

            Me.Cursor = Cursors.Default
            Main_New()
            MsgBox(exp.Message, MsgBoxStyle.Exclamation)

        Finally

            'reset cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub FolderView_AfterCheck(ByVal sender As Object, ByVal e As LogicNP.FolderViewControl.FolderViewEventArgs) Handles FolderViewer.AfterCheck

        ' The check box is the inverse of NotUseHYPROPData. UserData is used late-bound and must
        ' expose that property.
        e.Node.UserData.NotUseHYPROPData = IIf(e.Node.Checked, False, True)

        ' The change is only refreshed when the iteration node itself is selected. The fitting is
        ' then reset for the current model's code and the iteration is marked unsaved.
        If FolderViewer.SelectedNode.Path Like "*.bhdi" OrElse _
           FolderViewer.SelectedNode.Path Like "*.bhdix" Then

            Main_Refresh(FolderViewer.SelectedNode.UserData)

            FolderViewer.SelectedNode.UserData.Reset_Fitting(mModel.SelectedModel.Code)
            Fitting_Refresh(FolderViewer.SelectedNode.UserData)

            FolderViewer.SelectedNode.UserData.IsSaved = False
            SaveStatusChanged(FolderViewer.SelectedNode.UserData)

        End If

    End Sub

    ''' <summary>
    ''' Deletes the children, then calls itself until GetChildren(True) reports zero. It only ever
    ''' returns True.
    ''' </summary>
    Function DeleteAllChildNodes(ByVal Node As FOVTreeNode) As Boolean

        If Node.GetChildren(True) > 0 Then
            For Each n As FOVTreeNode In Node.GetChildNodes(True)
                n.Delete()
            Next
        Else
            Return True
        End If

        Return DeleteAllChildNodes(Node)

    End Function

    ''' <summary>
    ''' The same button is also handled by tooFileExplorer_Click, which does the closing.
    ''' </summary>
    Private Sub tooCloseFileExplorer_Click_(sender As Object, e As EventArgs) Handles tooCloseFileExplorer.Click

    End Sub

    ''' <summary>
    ''' Reselects the node of the loaded file, looking at hd, then hdi, then fit. With nothing
    ''' loaded it does nothing.
    ''' </summary>
    Private Sub tooRefreshFileBrowser_Click(sender As Object, e As EventArgs) Handles tooRefreshFileBrowser.Click

        Dim FileName As String

        If hd IsNot Nothing Then
            FileName = hd.FileName
        ElseIf hdi IsNot Nothing Then
            FileName = hdi.FileName
        ElseIf fit IsNot Nothing Then
            FileName = fit.FileName
        Else
            Exit Sub
        End If

        FolderViewer.SelectNode(FileName, True)

        ' A node left without children gets a child named "displayName1" with icon index 0.
        If FolderViewer.SelectedNode.GetChildren(True) = 0 Then
            FolderViewer.AddCustomNode(FolderViewer.SelectedNode, NodeAddRelationTypes.Child, "displayName1", 0, 0)
        End If

    End Sub

    Private Sub tooFileExplorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tooFileExplorer.Click, tooCloseFileExplorer.Click

        If Me.scFileExplorer.Panel1Collapsed = True Then

            Me.scFileExplorer.Panel1Collapsed = False

            ' When the window is not maximized, the form grows by the panel width plus 4 px. For
            ' example, a 200 px panel widens the form by 204, and closing the panel narrows it by
            ' 204.
            If Me.WindowState <> FormWindowState.Maximized Then
                Me.Width = Me.Width + Me.scFileExplorer.Panel1.Width + 4
            End If

            Me.tooFileExplorer.Image = My.Resources.FileExplorerClose
            ' Restores the stored splitter position. SplitterMoved ignores this move because the
            ' splitter has no focus.
            Me.scFileExplorer.SplitterDistance = My.Settings.FileBrowserWidth
            Me.Refresh()

        Else

            If Me.WindowState <> FormWindowState.Maximized Then
                Me.Width = Me.Width - (Me.scFileExplorer.Panel1.Width + 4)
            End If

            Me.scFileExplorer.Panel1Collapsed = True
            Me.tooFileExplorer.Image = My.Resources.FileExplorerOpen
            Me.Refresh()

        End If

        ' The open or closed state is saved and reused by the rest of the form.
        My.Settings.FileBrowserCollapsed = Me.scFileExplorer.Panel1Collapsed
        My.Settings.Save()

    End Sub

    Private Sub scFileExplorer_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles scFileExplorer.SplitterMoved

        ' Focus is present when the user drags the splitter. This keeps moves made by code from
        ' overwriting the stored width.
        If sender.Focused Then
            My.Settings.FileBrowserWidth = Me.scFileExplorer.SplitterDistance
            My.Settings.Save()
        End If

    End Sub

    Private Sub RemoveLastOpenFile(ByVal FullName As String)

        ' The twelve recent-file settings are copied into an array, slot 0 being LastFile1.
        Dim LastFile(11) As String
        Dim LastFile_Temp(11) As String

        LastFile(0) = My.Settings.LastFile1
        LastFile(1) = My.Settings.LastFile2
        LastFile(2) = My.Settings.LastFile3
        LastFile(3) = My.Settings.LastFile4
        LastFile(4) = My.Settings.LastFile5
        LastFile(5) = My.Settings.LastFile6
        LastFile(6) = My.Settings.LastFile7
        LastFile(7) = My.Settings.LastFile8
        LastFile(8) = My.Settings.LastFile9
        LastFile(9) = My.Settings.LastFile10
        LastFile(10) = My.Settings.LastFile11
        LastFile(11) = My.Settings.LastFile12

        Dim j As Integer = 0

        ' Keeps every entry that differs exactly from FullName, in order, compacting them forward;
        ' freed tail slots stay Nothing. For example, removing LastFile4 moves LastFile5–12 up one
        ' and leaves LastFile12 empty. Unlike AddLastOpenFile, no slash normalization is done.
        For i = 0 To 11

            If FullName <> LastFile(i) Then

                LastFile_Temp(j) = LastFile(i)
                j += 1

            End If

        Next

        My.Settings.LastFile1 = LastFile_Temp(0)
        My.Settings.LastFile2 = LastFile_Temp(1)
        My.Settings.LastFile3 = LastFile_Temp(2)
        My.Settings.LastFile4 = LastFile_Temp(3)
        My.Settings.LastFile5 = LastFile_Temp(4)
        My.Settings.LastFile6 = LastFile_Temp(5)
        My.Settings.LastFile7 = LastFile_Temp(6)
        My.Settings.LastFile8 = LastFile_Temp(7)
        My.Settings.LastFile9 = LastFile_Temp(8)
        My.Settings.LastFile10 = LastFile_Temp(9)
        My.Settings.LastFile11 = LastFile_Temp(10)
        My.Settings.LastFile12 = LastFile_Temp(11)

        DisplayLastOpenFiles()

    End Sub

    Public Sub AddLastOpenFile(ByVal FullName As String)

        ' .tvp imports are never listed, so .tvp callers have no effect.
        If FullName Like "*.tvp" Then
            Exit Sub
        End If

        Dim LastFile(11) As String
        Dim LastFile_Temp(11) As String

        LastFile(0) = My.Settings.LastFile1
        LastFile(1) = My.Settings.LastFile2
        LastFile(2) = My.Settings.LastFile3
        LastFile(3) = My.Settings.LastFile4
        LastFile(4) = My.Settings.LastFile5
        LastFile(5) = My.Settings.LastFile6
        LastFile(6) = My.Settings.LastFile7
        LastFile(7) = My.Settings.LastFile8
        LastFile(8) = My.Settings.LastFile9
        LastFile(9) = My.Settings.LastFile10
        LastFile(10) = My.Settings.LastFile11
        LastFile(11) = My.Settings.LastFile12

        Dim j As Integer = 0

        For i = 0 To 11
            ' Backslashes and forward slashes are treated alike, so one file under both spellings
            ' counts as one entry, and any existing entry is removed.
            If Replace(FullName, "\", "/") <> Replace(LastFile(i), "\", "/") Then
                LastFile_Temp(j) = LastFile(i)
                j += 1
            End If
        Next

        ' FullName goes to the first slot and the first 11 remaining entries follow. For example,
        ' an existing entry in LastFile5 moves to LastFile1, LastFile1–4 move to LastFile2–5, and
        ' LastFile6–12 stay put. A new file pushes the twelfth entry out.
        My.Settings.LastFile1 = FullName
        My.Settings.LastFile2 = LastFile_Temp(0)
        My.Settings.LastFile3 = LastFile_Temp(1)
        My.Settings.LastFile4 = LastFile_Temp(2)
        My.Settings.LastFile5 = LastFile_Temp(3)
        My.Settings.LastFile6 = LastFile_Temp(4)
        My.Settings.LastFile7 = LastFile_Temp(5)
        My.Settings.LastFile8 = LastFile_Temp(6)
        My.Settings.LastFile9 = LastFile_Temp(7)
        My.Settings.LastFile10 = LastFile_Temp(8)
        My.Settings.LastFile11 = LastFile_Temp(9)
        My.Settings.LastFile12 = LastFile_Temp(10)

        DisplayLastOpenFiles()

    End Sub
#End Region

End Class
