' Handles the extra and recent-file menus of the main form: reopening a recent file after offering
' to save the open one, converting project files into separate .bhd files, joining measurements
' into one iteration file, and batch jobs that export summary tables, export every file, list or
' group measurements from fixed folders, and import ring and dry-soil weights from a
' semicolon-separated table. Most handlers follow one path: pick files with OpenDialog, pick a
' target with FolderDialog or SaveDialog, disable the form or menu item and show a wait cursor,
' loop over HypropData.LoadBinary and SaveBinary, then open the result with OpenFile and report in
' a message box. The recent-file handler finds the open data set through the form's hd, hdi and
' fit fields and passes it to Save.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Save procedure, if value changed
    Private Function Save(ByRef Data As Object) As MsgBoxResult
        ' Returns Cancel when the user cancels or the save fails, otherwise 0 (saved, or No).
        ' Callers abort on any nonzero result.
        Dim Answer As MsgBoxResult

        'Save changes
        Answer = MsgBox(Replace(My.Resources.DoYouLikeToSaveChangsIn, "<NAME>", Data.FileName), MsgBoxStyle.Exclamation Or vbYesNoCancel)
        ' Only Yes writes anything; No falls through and returns 0, so the caller goes on without
        ' saving, while Cancel is passed through unchanged.
        If Answer = MsgBoxResult.Yes Then
            ' The data object saves itself under its own FileName, so the existing file is
            ' overwritten in place; a False result counts as a failed save.
            If Data.SaveBinary(Data.FileName, Data) Then
                ' Called only after a successful write.
                SaveStatusChanged(Data)
            Else
                MsgBox(My.Resources.ErrorWhileSaving)
                ' A failed write is turned into Cancel so the caller stops, e.g. the recent-file
                ' handler then opens nothing and the unsaved changes stay in memory.
                Answer = MsgBoxResult.Cancel
            End If
        End If

        'Return answer
        If Answer = MsgBoxResult.Cancel Then
            Return MsgBoxResult.Cancel
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' One handler serves all twelve recent-file entries; the path to open is read from the clicked
    ''' item's Tag.
    ''' </summary>
    Private Sub mnuFile_Click(sender As System.Object, e As System.EventArgs) Handles mnuFile1.Click, mnuFile2.Click, mnuFile3.Click, mnuFile4.Click, mnuFile12.Click, mnuFile5.Click, _
        mnuFile6.Click, mnuFile7.Click, mnuFile8.Click, mnuFile9.Click, mnuFile10.Click, mnuFile11.Click
        Dim Data As HypropDataBase
        Dim FileName As String

        'First save changes
        If hd IsNot Nothing Then
            ' Checked in the order hd, hdi, fit; only the first one that is set is offered for
            ' saving.
            Data = hd
        ElseIf hdi IsNot Nothing Then
            Data = hdi
        ElseIf fit IsNot Nothing Then
            Data = fit
        End If
        If Data IsNot Nothing AndAlso Not Data.IsSaved Then
            ' Any nonzero result from Save, whether the user cancelled or the write failed, keeps
            ' the current data open and loads nothing.
            If Save(Data) <> 0 Then Exit Sub
        End If

        'Load file
        FileName = CType(sender, ToolStripMenuItem).Tag
        ' An empty Tag or a path that no longer exists on disk goes to the Else branch.
        If Not FileName Is Nothing AndAlso New FileInfo(FileName).Exists Then
            Filebrowser_New(FileName)
            ' The path is recorded in the recent list only after the file was found and opened.
            AddLastOpenFile(FileName)
        Else
            ' The stale entry is dropped from the recent list before the error is shown, so the
            ' menu no longer offers it.
            RemoveLastOpenFile(FileName)
            MsgBox(Replace(My.Resources.FileIsNonexistent, "<NAME>", FileName), MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub mnuPreferences_Click(sender As System.Object, e As System.EventArgs) Handles mnuPreferences.Click
        Dim frm As New frmPreferences
        frm.ShowDialog()
        frm.Dispose()
        ' Access rights and the recent-file menu are reapplied after the modal dialog closes, so
        ' changes made in it take effect at once.
        SetUserAccess(My.Settings.AccessRights)
        DisplayLastOpenFiles()
    End Sub

    ''' <summary>
    ''' Wraps the form's shared FolderBrowserDialog and returns the chosen folder, or Nothing on
    ''' cancel. An empty Description keeps whatever text the dialog had before; a Path that does not
    ''' exist falls back to My.Settings.LastPath.
    ''' </summary>
    Private Function FolderDialog(Optional ByVal Description As String = "", Optional ByVal Path As String = "") As String
        If Description <> "" Then FolderBrowserDialog.Description = Description
        If Path <> "" AndAlso New IO.DirectoryInfo(Path).Exists Then
            FolderBrowserDialog.SelectedPath = Path
        Else
            FolderBrowserDialog.SelectedPath = My.Settings.LastPath
        End If

        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return FolderBrowserDialog.SelectedPath
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Each selected project file is read by Import.OpenTVP into an array of samples, and each
    ''' sample is written as its own .bhd file, named after the sample, into a chosen folder; the
    ''' first file written is then opened.
    ''' </summary>
    Private Sub mnuConvertTVPfiles_Click(sender As System.Object, e As System.EventArgs) Handles mnuConvertTVPfiles.Click
        Dim Filter As String
        Dim Files() As String
        Dim FileName As String
        Dim ExportFileName As String
        Dim ExistingFilesAppendix As String
        Dim Data As HypropData()
        Dim d As HypropData
        Dim FirstFileName As String = ""

        'Open Tensioview project file
        Filter = "tensioVIEW Project (*.tvp)|*.tvp|All files (*.*)|*.*"
        Files = OpenDialog(Filter, True, My.Resources.PleaseSelectTheTensioVIEWfilesToExport)

        'Define target folder
        If Files IsNot Nothing Then
            ' The folder dialog starts in the folder of the first selected file.
            FileName = FolderDialog(My.Resources.Pleaseselecttargetdirectory, New IO.FileInfo(Files(0)).Directory.FullName)
            If Not FileName Is Nothing And Not FileName Is Nothing Then

                'Save disc as bhd files and open the first measuring in HYPROP
                Me.Enabled = False
                ' The form is disabled with a wait cursor for the whole export, and DoEvents
                ' repaints it before the loop starts.
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Try

                'Export files
                For Each f As String In Files

                    'Export Data
                    ' A file that cannot be read is skipped, so the samples of the previous file
                    ' are not written again.
                    If Not Import.OpenTVP(f, Data) Then Continue For

                    'Export samples
                    For Each d In Data

                        'Define filename and if exist an Appendix
                        ExistingFilesAppendix = ""
                        ' Base name is the target folder plus the sample name; the appendix below
                        ' is added only when that name is taken.
                        ExportFileName = FileName & "\" & d.SampleName
                        ' Worked example: if "A.bhd" exists the appendix becomes 1, giving
                        ' "A1.bhd"; if that exists too it becomes 2, giving "A2.bhd". The appendix
                        ' is kept as a string, so CInt turns it back into a number to add one.
                        Do While File.Exists(ExportFileName & ExistingFilesAppendix & ".bhd")
                            If ExistingFilesAppendix = "" Then
                                ExistingFilesAppendix = 1
                            Else
                                ExistingFilesAppendix = CInt(ExistingFilesAppendix) + 1
                            End If
                        Loop

                        'Save bhd files
                        HypropData.SaveBinary(ExportFileName & ExistingFilesAppendix & ".bhd", d, False)

                        'Sets the filename of the first file
                        If FirstFileName = "" Then FirstFileName = (ExportFileName & ExistingFilesAppendix & ".bhd")
                    Next
                Next

                'Open HYPROP file
                OpenFile(FirstFileName)

                'Info for success
                MsgBox(Replace(My.Resources.ExportWasSuccessful_YouFindTheFilesIn, "<FOLDER>", vbNewLine & FileName), MsgBoxStyle.Information)

                Finally
                    ' Runs even when the export throws, so the form is never left disabled; the
                    ' exception itself still propagates.
                    Me.Enabled = True
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every selected .bhd or .bhdx measurement into one HypropDataIteration, saves it under
    ''' a name chosen in the save dialog, then opens it.
    ''' </summary>
    Private Sub mnuJointoIterationFile_Click(sender As System.Object, e As System.EventArgs) Handles mnuJointoIterationFile.Click
        Dim Filter As String
        Dim Files() As String
        Dim FileName As Object
        Dim hd As HypropData
        Dim hdi As New HypropDataIteration
        Dim i As Integer
        Dim fi As FileInfo

        'Open HYPROP project files
        Filter = "HYPROP binary project files (*.bhdx)|*.bhdx|HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
        Files = OpenDialog(Filter, True, "Bitte wählen Sie die zu verbindende Dateien aus...")

        'Define target file
        If Files IsNot Nothing Then
            Filter = "HYPROP binary project files (*.bhdix)|*.bhdix|All files (*.*)|*.*"
            ' If the save dialog returns Nothing, the handler ends without loading anything.
            FileName = SaveDialog(Filter, "", "")
            If FileName IsNot Nothing Then

                'Join files and open the iteration file in HYPROP
                CType(sender, ToolStripMenuItem).Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                'Load files
                For i = 0 To Files.Length - 1
                    ' Files are selected by name pattern, so anything else picked through "All
                    ' files" is skipped.
                    If Files(i) Like "*.bhd" OrElse Files(i) Like "*.bhdx" Then
                        hd = HypropData.LoadBinary(Files(i))
                        ' A file that cannot be loaded returns Nothing and is left out without a
                        ' message.
                        If hd IsNot Nothing Then
                            If hdi.HypropData Is Nothing Then
                                ' The array grows by one per loaded file: the first file creates
                                ' one slot, each later file extends by one via ReDim Preserve and
                                ' goes in the last slot, e.g. with two files loaded Length is 2,
                                ' ReDim Preserve(2) makes it 3 and the third goes at index 2.
                                ReDim hdi.HypropData(0)
                            Else
                                ReDim Preserve hdi.HypropData(hdi.HypropData.Length)
                            End If
                            ' Each joined measurement has NotUseHYPROPData cleared, whatever value
                            ' its file held.
                            hd.NotUseHYPROPData = False
                            hdi.HypropData(hdi.HypropData.Length - 1) = hd
                        End If
                    End If
                Next

                'Save file
                If hdi.HypropData IsNot Nothing Then
                    fi = New FileInfo(FileName)
                    ' The sample name is the file name without extension, e.g. "Run.bhdix" becomes
                    ' "Run".
                    hdi.SampleName = Replace(fi.Name, fi.Extension, "")
                    hdi.SaveBinary(FileName, hdi)
                    OpenFile(FileName)

                    'Success info
                    MsgBox(Replace(My.Resources.ExportWasSuccessful_YouFindTheFilesIn, "<FOLDER>", vbNewLine & FileName), MsgBoxStyle.Information)
                Else
                    ' Reached when none of the selected files could be loaded.
                    MsgBox(My.Resources.ExportWasNotSuccessful, MsgBoxStyle.Critical)
                End If

                ' The menu item and cursor are restored here only, outside any Try.
                CType(sender, ToolStripMenuItem).Enabled = True
                Me.Cursor = Cursors.Default
                Application.DoEvents()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one tab-separated row per selected .bhd file into Export.csv in the folder of the
    ''' first selected file, after a fixed header line.
    ''' </summary>
    Private Sub mnuExportMainInfos_Click(sender As System.Object, e As System.EventArgs) Handles mnuExportMainInfos.Click
        Dim Files As String()
        Dim File As String
        Dim Data As HypropData
        Dim OutputData As String = ""
        Dim fi As FileInfo
        Dim sw As IO.StreamWriter
        Dim i As Integer
        Dim k As Integer

        'Open HYPROP project files
        Files = OpenDialog("tensioVIEW Project (*.bhd)|*.bhd|All files (*.*)|*.*", True, My.Resources.PleaseSelectTheTensioVIEWfilesToExport)

        ' Cancelling the file dialog skips the export but still shows the final message.
        If Files IsNot Nothing Then

            'Get Path
            fi = New FileInfo(Files(0))

            'Write headers
            OutputData = "FileName" & vbTab & "SampleName" & vbTab & _
                "VolumeCorrection" & vbTab & "Weight.WeightCorrection" & vbTab & _
                "Tension.OffsetBottomCorrection" & vbTab & "Tension.OffsetTopCorrection" & vbTab & "Soilsamplering_Weight" & vbTab & _
                "TensionBottomBubblePoint" & vbTab & "TensionTopBubblePoint" & vbTab & "SoilDryWeight" & vbTab & "Probenbezeichnung Kunde" & vbTab & _
                "Entnahmetiefe [cm]" & vbTab & "Horizont" & vbTab & "Bodenart" & vbTab & "Humusgehalt [Masse-%]" & vbTab & "pF [-]log 10 (K) [cm/d]" & vbNewLine

            'Write data
            For Each File In Files
                ' Files that fail to load are skipped and produce no row.
                Data = HypropData.LoadBinary(File)
                If Data Is Nothing Then Continue For
                ' Fixed columns follow the header order, from file name up to the dry soil weight.
                OutputData &= Data.FileName _
                                & vbTab & Data.SampleName _
                                & vbTab & Data.VolumeCorrection _
                                & vbTab & Data.Weight.WeightCorrection _
                                & vbTab & Data.Tension.OffsetBottomCorrection _
                                & vbTab & Data.Tension.OffsetTopCorrection _
                                & vbTab & Data.Soilsamplering_Weight _
                                & vbTab & Data.BubbelPointBottom _
                                & vbTab & Data.BubbelPointTop _
                                & vbTab & Data.SoilDryWeight _
                                & vbTab

                'Write notes
                For i = 0 To Data.Notes.Length / 2 - 1
                    ' Notes is a two-column array, so Length / 2 is its row count and column 1
                    ' holds each value, e.g. 12 elements give rows 0 to 5.
                    OutputData &= Data.Notes(i, 1) & vbTab
                Next

                'Write EVAK
                If Not Data.EVAK_MAN Is Nothing Then
                    ' EVAK_MAN has three columns (pF, log10 K, weight); pF and log10 K are written.
                    For k = 0 To Data.EVAK_MAN.GetLength(0) - 1
                        ' Each point adds two columns at the end of the row, so the row length
                        ' depends on how many points the file holds.
                        OutputData &= Data.EVAK_MAN(k, 0) & vbTab & Data.EVAK_MAN(k, 1) & vbTab
                    Next
                End If

                OutputData &= vbNewLine
            Next

            'Save Data
            sw = New StreamWriter(fi.Directory.ToString & "\Export.csv")
            ' StreamWriter on a path replaces any existing Export.csv; the whole table built in
            ' memory is written in one call.
            sw.Write(OutputData)
            sw.Close()

        End If

        'Message Box end
        MsgBox("OK")

    End Sub

    ''' <summary>
    ''' Exports every selected file through the form's own export button, using format index 2,
    ''' charts off, into an Export subfolder next to the first selected file.
    ''' </summary>
    Private Sub mnuExportAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuExportAll.Click
        Dim Files As String()
        Dim File As String
        Dim OutputPath As String = ""
        Dim fi As FileInfo

        'Open HYPROP project files
        Files = OpenDialog("tensioVIEW Project (*.bhd)|*.bhd|All files (*.*)|*.*", True, My.Resources.PleaseSelectTheTensioVIEWfilesToExport)

        If Files IsNot Nothing Then

            'Get Path
            fi = New FileInfo(Files(0))
            ' All files go to one folder, taken from the first selected file.
            OutputPath = fi.Directory.ToString & "\Export\"

            'export every file
            For Each File In Files
                ' Each file is opened first so the export click acts on it; the export settings
                ' are set again after every OpenFile.
                OpenFile(File)
                cboSelectExportFormat.SelectedIndex = 2
                txtFolderExport.Text = OutputPath
                gbCharts.Checked = False
                ' The button's click handler is called directly with cmdExport as sender and no
                ' event arguments.
                Call cmdExport_Click(cmdExport, Nothing)
            Next
        End If

        'End Export
        MsgBox("OK")
    End Sub

    ''' <summary>
    ''' Scans a fixed folder and builds one semicolon line per measurement: running number, sample
    ''' name, first note value or "-", the iteration's sample name or "-", and the row count of
    ''' EVATH_MAN. The text is held only in the local Log.
    ''' </summary>
    Private Sub MessdateienToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles mnuMessdateien.Click
        Dim directory As New DirectoryInfo("U:\Temp\HYPROP\Messdaten") 'Hypropdirectory
        Dim Log As String
        Dim counter As Integer = 1
        Dim messung As Integer
        Dim hd As HypropData
        Dim hdi As HypropDataIteration
        Dim Filename As String
        Dim FileInfo As FileInfo

        Log = ""
        ' A missing share folder or an unreadable file ends the run with a message.
        Try
        For Each FileInfo In directory.GetFiles
            ' Filename holds the file's extension, which picks the branch below.
            Filename = FileInfo.Extension

            If Filename = ".bhd" Then
                hd = HypropData.LoadBinary(FileInfo.FullName)

                'Logtext for .bhd - Files
                If hd.Notes IsNot Nothing Then
                    ' GetValue(0, 1) is the value in the first row, second column of Notes.
                    Log &= counter & ";" & hd.SampleName & ";" & hd.Notes.GetValue(0, 1) & ";-"
                Else
                    Log &= counter & ";" & hd.SampleName & ";-;-"
                End If

                If hd.EVATH_MAN IsNot Nothing Then
                    ' Half the element count of the two-column array is its row count, e.g. 40
                    ' elements give 20.
                    Log &= ";" & hd.EVATH_MAN.Length / 2
                Else
                    Log &= ";0"
                End If

                Log &= vbNewLine
                ' The counter is shared by both file types, so numbering runs on across .bhd and
                ' .bhdi files.
                counter = counter + 1
            ElseIf Filename = ".bhdi" Then
                ' An iteration file yields one line per contained measurement, each with the
                ' iteration's sample name as fourth field.
                hdi = HypropDataIteration.LoadBinary(FileInfo.FullName)

                'Logtext for .bhdi - Files
                For messung = 0 To hdi.HypropData.Length - 1

                    hd = hdi.HypropData(messung)

                    If hd.Notes IsNot Nothing Then
                        Log &= counter & ";" & hd.SampleName & ";" & hd.Notes.GetValue(0, 1) & ";" & hdi.SampleName
                    Else
                        Log &= counter & ";" & hd.SampleName & ";-;" & hdi.SampleName
                    End If
                    If hd.EVATH_MAN IsNot Nothing Then
                        Log &= ";" & hd.EVATH_MAN.Length / 2
                    Else
                        Log &= ";0"
                    End If

                    Log &= vbNewLine
                    counter = counter + 1
                Next
            End If
        Next
        Catch ex As Exception
            MsgBox("Fehler: " & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Groups single measurements into iteration files from a semicolon list: field 2 names the
    ''' group and field 1 the measurement. For each new group name it loads every listed measurement
    ''' of that group and saves them as "&lt;group&gt;.bhdi" in the iteration folder.
    ''' </summary>
    Private Sub mnuSoillabIteration_Click(sender As System.Object, e As System.EventArgs) Handles mnuSoillabIteration.Click
        Dim path As String = "U:\Produkte\ELDANOR Soil Lab Services\Messdaten\HYPROP\Auswertungen\Einzelmessungen"
        Dim NotLoaded As String = ""
        Dim iteration As String = "U:\Produkte\ELDANOR Soil Lab Services\Messdaten\HYPROP\Auswertungen\Iteration"

        ' A missing share file ends the run with a message.
        Try
        If path IsNot Nothing Then
            Dim reader1 As New IO.StreamReader("U:\Produkte\ELDANOR Soil Lab Services\Dokumente\AA-091214-Eingangsprotokoll.csv", System.Text.Encoding.Default)
            ' Lines are split on vbNewLine; lines with fewer than three fields are ignored below.
            Dim log() As String = Split(reader1.ReadToEnd, vbNewLine)
            reader1.Close()

            ' Keeps each group from being built twice, e.g. for lines "1;A;G1" and "2;B;G1" the
            ' first line builds G1 from A and B, and the second finds G1 already checked, leaves
            ' data empty and saves nothing.
            Dim checked As New ArrayList
            For Each logline As String In log
                Dim data As New HypropDataIteration
                data.HypropData = Nothing

                ' A "-" in the group field means the measurement belongs to no group.
                If Split(logline, ";").Length >= 3 AndAlso Split(logline, ";")(2) <> "-" AndAlso Not checked.Contains(Split(logline, ";")(2)) Then
                    checked.Add(Split(logline, ";")(2))
                    For Each count As String In log
                        If Split(count, ";").Length >= 3 AndAlso Split(count, ";")(2) = Split(logline, ";")(2) Then
                            Dim hd As HypropData = HypropData.LoadBinary(path & "\" & Split(count, ";")(1) & ".bhd")
                            If hd IsNot Nothing Then
                                If data.HypropData Is Nothing Then
                                    ReDim data.HypropData(0)
                                Else
                                    ReDim Preserve data.HypropData(data.HypropData.Length)
                                End If
                                data.HypropData(data.HypropData.Length - 1) = hd
                            Else
                                ' Names whose file could not be loaded are collected in NotLoaded.
                                NotLoaded &= Split(count, ";")(1) & vbNewLine
                            End If
                        End If
                    Next
                End If

                ' A group is saved only when at least one of its measurements loaded.
                If data.HypropData IsNot Nothing Then
                    Dim dir As New IO.FileInfo(iteration)
                    data.SampleName = Split(logline, ";")(2)
                    data.SaveBinary(iteration & "\" & Split(logline, ";")(2) & ".bhdi", data)
                End If

            Next
        End If
        Catch ex As Exception
            MsgBox("Fehler: " & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies ring weight (column 3) and dry soil weight (column 4) from a semicolon table into the
    ''' chosen .bhd files, matching rows by the file name in column 0, and lists files that got no
    ''' values.
    ''' </summary>
    Private Sub mnuImportSampleRingSoilWeight_Click(sender As System.Object, e As System.EventArgs) Handles mnuImportSampleRingSoilWeight.Click

        ' The form stays disabled through the whole import; it is re-enabled after the outer Try,
        ' so also after a caught error.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try

            Dim NotImported As String = ""
            Dim Filter As String
            Dim FileName As String()
            Dim bhdFile As String()
            Dim reader1 As IO.StreamReader
            Dim log() As String
            Dim subLog As String
            Dim nameoption As Boolean
            Dim Imported As Boolean
            Dim fi As FileInfo
            Dim hd As HypropData

            'Get record
            Filter = "csv (*.csv)|*.csv|All files (*.*)|*.*"
            ' Only one table file may be picked, read below as FileName(0).
            FileName = OpenDialog(Filter, False, "Bitte wählen Sie die zu importierende .csv Datei mit dem Stechzylinderleergewicht und Bodentrockengewicht aus!")

            If FileName IsNot Nothing Then

                'Select target files
                Filter = "HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
                bhdFile = OpenDialog(Filter, True, "Bitte wählen Sie die Zieldatei(en) aus!")

                'Ask for name option
                nameoption = (MsgBox("Soll bhd Dateiname als Probenbezeichnung übernommen werden?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes)

                ' The name question is asked before this check, so it appears even when no target
                ' file was picked.
                If bhdFile IsNot Nothing Then

                    'Read labeldata logfile
                    reader1 = New IO.StreamReader(FileName(0))
                    log = Split(reader1.ReadToEnd, vbNewLine)
                    reader1.Close()

                    'Import weights for each bhd-file
                    For Each bhd As String In bhdFile
                        ' Stays False unless some row matched and the file was saved.
                        Imported = False

                        'Search matching row in the record
                        For Each subLog In log
                            ' Any error for a row (too few fields, a value that will not convert,
                            ' a failed load or save) is swallowed, so the row just does not count
                            ' as a match.
                            Try
                                'Write informations to bhd-file
                                fi = New FileInfo(bhd)
                                ' A row matches when column 0 plus the file's own extension equals
                                ' the file name, e.g. row "S12;..." matches "S12.bhd"; if several
                                ' rows match, each rewrites the file and the last one wins.
                                If fi.Name = Split(subLog, ";")(0) & fi.Extension Then
                                    hd = HypropData.LoadBinary(bhd)
                                    hd.FromSoilDryWeight = Split(subLog, ";")(4)
                                    hd.Soilsamplering_Weight = Split(subLog, ";")(3)
                                    ' After the new weights are set, the initial water content is
                                    ' switched to the DetermineInitialWatercontent method.
                                    hd.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                                    If nameoption Then hd.SampleName = Split(subLog, ";")(0)
                                    HypropData.SaveBinary(bhd, hd, False)

                                    'Specifies row as imported
                                    Imported = True
                                End If

                            Catch ex As Exception

                            End Try
                        Next

                        'Adds not imported files to string
                        If Not Imported Then
                            NotImported &= bhd & vbNewLine
                        End If
                    Next
                End If
            End If

            'Output for imported status
            If NotImported = "" Then
                MsgBox("Import war erfolgreich!", MsgBoxStyle.Information)
            Else
                ' The failed file list is also put on the clipboard; True keeps it there after the
                ' program exits.
                Windows.Forms.Clipboard.SetDataObject(NotImported, True)
                MsgBox("Import war bei folgenden Dateien nicht erfolgreich (siehe auch Zwischenablage)!" & vbNewLine & NotImported, MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Fehler! Import wurde abgebrochen!" & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()

    End Sub

End Class
