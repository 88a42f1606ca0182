Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports VB = Microsoft.VisualBasic
Imports VM.xPort.Ds2xl
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends one row to EVATH_MAN for every CSV row whose third field names the file: column 0
    ''' takes field 13 and column 1 takes a rounded water value computed from fields 9 and 12 and
    ''' the sample geometry. Each selected file is loaded once, gets all its matching rows in CSV
    ''' order, and is saved even when no row matched.
    ''' </summary>
    Private Sub mnuImportWP4Datapoints_Click(sender As System.Object, e As System.EventArgs) Handles mnuImportWP4Datapoints.Click
        ' DoEvents runs after the form is disabled so the wait cursor is painted before the long
        ' loop blocks the UI thread.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try
            Dim strng As String
            Dim results() As String
            Dim strProtocol As String = ""

            strng = "csv (*.csv)|*.csv|All files (*.*)|*.*"
            results = OpenDialog(strng, False, "Bitte wählen Sie die zu importierende .csv Datei mit dem WP4 Messdaten aus!")
            If results IsNot Nothing Then
                strng = "HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
                Dim resultsProject() As String = OpenDialog(strng, True, "Bitte wählen Sie die Zieldatei(en) aus!")
                If resultsProject IsNot Nothing Then
                    Dim oReader As New IO.StreamReader(results(0))
                    ' Split on vbNewLine breaks only at CR LF pairs, so a file with bare LF
                    ' endings becomes a single element and no row matches.
                    Dim strLines() As String = Split(oReader.ReadToEnd(), vbNewLine)
                    oReader.Close()

                    For Each itm As String In resultsProject
                        ' Counts the CSV rows applied to this file; two are expected per file.
                        Dim intCount As Byte = 0
                        Dim binData As HypropData = HypropData.LoadBinary(itm)
                        For Each strLine As String In strLines
                            Try
                                Dim info As New IO.FileInfo(itm)
                                ' The test is exact and case-sensitive: a file "S12.bhd" matches
                                ' only a row whose third field is exactly "S12".
                                If info.Name = (Split(strLine, ";")(2) & info.Extension) Then
                                    ' The string fields are converted to numbers by late binding
                                    ' using the current culture. With field 9 = "120" and field 12
                                    ' = "100", percent = (120 - 100) / 100 = 0.2.
                                    Dim percent As Single = (Split(strLine, ";")(9) - Split(strLine, ";")(12)) / Split(strLine, ";")(12)
                                    ' The second argument to Density is A * Zcol +
                                    ' VolumeCorrection - 1. The result times 100 gives the stored
                                    ' value, so percent 0.2 and a density of 1.5 give 30.
                                    Dim water As Single = percent * Density(binData.FromSoilDryWeight, (binData.A * binData.Zcol + binData.VolumeCorrection - 1)) * 100

                                    ' With no earlier points, the first match creates a one-row,
                                    ' two-column table.
                                    If binData.EVATH_MAN Is Nothing Then
                                        ReDim binData.EVATH_MAN(0, 1)
                                        binData.EVATH_MAN(0, 0) = Split(strLine, ";")(13)   'Time
                                        binData.EVATH_MAN(0, 1) = Math.Round(water, 2)      'Weight

                                    Else
                                        ' The upper bound equals the current row count, so the new
                                        ' array has exactly one more row. For example, 3 rows give
                                        ' nwData(3, 1), which is 4 rows; rows 0 to 2 are copied and
                                        ' the new point goes into row 3. A loaded file holds a third
                                        ' (weight) column, which is not copied.
                                        Dim nwData(binData.EVATH_MAN.GetLength(0), 1) As Double
                                        For i As Integer = 0 To binData.EVATH_MAN.GetLength(0) - 1
                                            nwData(i, 0) = binData.EVATH_MAN(i, 0)
                                            nwData(i, 1) = binData.EVATH_MAN(i, 1)
                                        Next
                                        ' Length counts every cell, two per row, so half of it
                                        ' minus one is the index of the last row, which is still
                                        ' empty.
                                        nwData(nwData.Length / 2 - 1, 0) = Split(strLine, ";")(13)
                                        nwData(nwData.Length / 2 - 1, 1) = Math.Round(water, 2)

                                        binData.EVATH_MAN = nwData
                                    End If

                                    intCount += 1
                                End If
                            Catch ex As Exception
                            End Try
                        Next

                        ' The file is written even when no row matched, which resaves it
                        ' unchanged.
                        HypropData.SaveBinary(itm, binData, False)

                        ' The report shows how many of the two expected rows were found, for
                        ' example "(2/1)" when only one row matched.
                        If intCount < 2 Then
                            '-- Umbenennung definitiv nicht gewünscht. Nur falls doch: mnuChangeMessurementname_Click aus Modul KalndValue heranziehen und dynmaisch gestalten.
                            strProtocol &= "Messung fehlt (2/" & intCount & "): " & itm & vbNewLine
                        End If

                    Next

                End If
            End If

            If strProtocol = "" Then
                MsgBox("Import war erfolgreich!", MsgBoxStyle.Information)
            Else
                MsgBox("Import war bei folgenden Dateien nicht erfolgreich (siehe auch Zwischenablage)!" & vbNewLine & strProtocol, MsgBoxStyle.Exclamation)
                ' The True argument keeps the report on the clipboard after the program exits.
                Clipboard.SetDataObject(strProtocol, True)
            End If

        Catch ex As Exception
            MsgBox("Fehler! Import wurde abgebrochen!" & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' For each chosen file, switches the water-content method to DetermineInitialWatercontent,
    ''' moves the ring weight into SoilDryWeight and sets the ring weight to 201. strProtocol is
    ''' never filled, so the success message appears unless an exception reaches the Catch.
    ''' </summary>
    Private Sub DummyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DummyToolStripMenuItem.Click
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try
            Dim results() As String
            Dim strng As String
            Dim strProtocol As String = ""

            strng = "HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
            results = OpenDialog(strng, True, "Bitte wählen Sie die Zieldatei(en) aus!")
            If results IsNot Nothing Then

                For Each itm As String In results

                    Dim intCount As Byte = 0
                    Dim binData As HypropData = HypropData.LoadBinary(itm)

                    binData.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                    ' This copy has to come before the next line; in the other order SoilDryWeight
                    ' would receive 201.
                    binData.SoilDryWeight = binData.Soilsamplering_Weight
                    binData.Soilsamplering_Weight = 201.0F
                    HypropData.SaveBinary(itm, binData, False)

                Next

            End If

            If strProtocol = "" Then
                MsgBox("Import war erfolgreich!", MsgBoxStyle.Information)
            Else
                Clipboard.SetDataObject(strProtocol, True)
                MsgBox("Import war bei folgenden Dateien nicht erfolgreich (siehe auch Zwischenablage)!" & vbNewLine & strProtocol, MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Fehler! Import wurde abgebrochen!" & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sets the bottom and top bubble points of each file from CSV rows whose fifth field names the
    ''' file. Field 1 picks the side by its first letter, B or T, and field 2 gives the value.
    ''' </summary>
    Private Sub mnuImportAirEbtryPoint_Click(sender As Object, e As System.EventArgs) Handles mnuImportAirEbtryPoint.Click
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try
            Dim strng As String
            Dim results() As String
            Dim strProtocol As String = ""

            strng = "csv (*.csv)|*.csv|All files (*.*)|*.*"
            results = OpenDialog(strng, False, "Bitte wählen Sie die zu importierende .csv Datei mit dem Lufteintrittspunkten aus!")
            If results IsNot Nothing Then
                strng = "HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
                Dim resultsProject() As String = OpenDialog(strng, True, "Bitte wählen Sie die Zieldatei(en) aus!")
                If resultsProject IsNot Nothing Then
                    Dim oReader As New IO.StreamReader(results(0))
                    Dim strLines() As String = Split(oReader.ReadToEnd(), vbNewLine)
                    oReader.Close()

                    For Each itm As String In resultsProject
                        Dim intCount As Byte = 0
                        Dim binData As HypropData = HypropData.LoadBinary(itm)
                        For Each strLine As String In strLines
                            Try
                                Dim info As New IO.FileInfo(itm)
                                ' The name is compared against field 4, which is a different
                                ' column than in the other imports.
                                If info.Name = (Split(strLine, ";")(4) & info.Extension) Then
                                    If Split(strLine, ";")(1) Like "B*" Then
                                        ' The value is lowered by 0.08 and rounded to one decimal,
                                        ' so "1.50" becomes 1.42 and is stored as 1.4. CSng parses
                                        ' with the current culture.
                                        binData.BubbelPointBottom = Math.Round(CSng(Split(strLine, ";")(2)) - 0.08, 1)
                                        intCount += 1
                                    ElseIf Split(strLine, ";")(1) Like "T*" Then
                                        binData.BubbelPointTop = Math.Round(CSng(Split(strLine, ";")(2)) - 0.08, 1)
                                        intCount += 1
                                    End If

                                    ' The file is saved only after the second hit, and the scan
                                    ' stops there. A file that found only one row stays unsaved
                                    ' and is reported as "(2/1)".
                                    If intCount >= 2 Then
                                        HypropData.SaveBinary(itm, binData, False)
                                        Exit For
                                    End If

                                End If
                            Catch ex As Exception
                            End Try
                        Next

                        If intCount < 2 Then
                            '-- Umbenennung definitiv nicht gewünscht. Nur falls doch: mnuChangeMessurementname_Click aus Modul KalndValue heranziehen und dynmaisch gestalten.
                            strProtocol &= "Messung fehlt (2/" & intCount & "): " & itm & vbNewLine
                        End If

                    Next

                End If
            End If

            If strProtocol = "" Then
                MsgBox("Import war erfolgreich!", MsgBoxStyle.Information)
            Else
                Clipboard.SetDataObject(strProtocol, True)
                MsgBox("Import war bei folgenden Dateien nicht erfolgreich (siehe auch Zwischenablage)!" & vbNewLine & strProtocol, MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Fehler! Import wurde abgebrochen!" & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Writes notes and a volume correction into each file from the entry-protocol row whose second
    ''' field names it. The file is saved once for every matching row, so when several rows match,
    ''' the last one decides the result. Files with no successful save are listed in the report.
    ''' </summary>
    Private Sub mnuImportEntryProtocol_Click(sender As System.Object, e As System.EventArgs) Handles mnuImportEntryProtocol.Click
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try
            Dim strng As String
            Dim results() As String
            Dim strProtocol As String = ""

            strng = "csv (*.csv)|*.csv|All files (*.*)|*.*"
            results = OpenDialog(strng, False, "Bitte wählen Sie die zu importierende Eingangsprotokoll Datei (.csv) aus!")
            If results IsNot Nothing Then
                strng = "HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
                Dim resultsProject() As String = OpenDialog(strng, True, "Bitte wählen Sie die Zieldatei(en) aus!")
                If resultsProject IsNot Nothing Then
                    Dim oReader As New IO.StreamReader(results(0))
                    Dim strLines() As String = Split(oReader.ReadToEnd(), vbNewLine)
                    oReader.Close()

                    For Each itm As String In resultsProject
                        Dim blnAddRow As Boolean = False

                        Dim binData As HypropData = HypropData.LoadBinary(itm)
                        For Each strLine As String In strLines
                            Dim info As New IO.FileInfo(itm)
                            ' A row with fewer than two fields, such as the empty line after the
                            ' final line break, names no sample and is skipped.
                            If Split(strLine, ";").Length > 1 AndAlso info.Name = (Split(strLine, ";")(1) & info.Extension) Then

                                Try
                                    ' Replaces any existing notes with a 3 x 2 table of label and
                                    ' value pairs taken from fields 0, 16 and 17. A row with fewer
                                    ' than 18 fields throws here and is caught below, so that row
                                    ' saves nothing.
                                    binData.Notes = New Object(2, 1) {}
                                    binData.Notes(0, 0) = "Probenbezeichnung Kunde"
                                    binData.Notes(0, 1) = Split(strLine, ";")(0)
                                    binData.Notes(1, 0) = "Feuchtegrad"
                                    binData.Notes(1, 1) = Split(strLine, ";")(16)
                                    binData.Notes(2, 0) = "Kommentar Probeneingang"
                                    binData.Notes(2, 1) = Split(strLine, ";")(17)

                                    Dim SoilringHightTotal As Single = 0.0F, CapilarHight As Single = 0.0F
                                    ' Each height has its own Try, so a blank or non-numeric cell
                                    ' counts as zero instead of failing the whole row.
                                    Try
                                        SoilringHightTotal = CSng(Split(strLine, ";")(6))
                                    Catch ex As Exception
                                        SoilringHightTotal = 0.0F
                                    End Try

                                    Try
                                        CapilarHight = CSng(Split(strLine, ";")(12))
                                    Catch ex As Exception
                                        CapilarHight = 0.0F
                                    End Try

                                    ' The two heights are added, so fields "5" and "1" give a
                                    ' VolumeCorrection of 6.
                                    binData.VolumeCorrection = SoilringHightTotal + CapilarHight
                                    HypropData.SaveBinary(itm, binData, False)

                                    blnAddRow = True

                                Catch ex As Exception
                                    ' The error is shown and the loop goes on with the next CSV
                                    ' row and the next files.
                                    MsgBox("Fehler! Es geht weiter!" & vbNewLine & itm & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
                                End Try

                            End If

                        Next

                        If blnAddRow = False Then
                            strProtocol &= itm & vbNewLine
                        End If
                    Next

                End If
            End If

            If strProtocol = "" Then
                MsgBox("Import war erfolgreich!", MsgBoxStyle.Information)
            Else
                Clipboard.SetDataObject(strProtocol, True)
                MsgBox("Import war bei folgenden Dateien nicht erfolgreich (siehe auch Zwischenablage)!" & vbNewLine & strProtocol, MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Fehler! Import wurde abgebrochen!" & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Copies each chosen file into the target folder, named after the customer sample name held in
    ''' note row 0. The report lists "old name : new name" for copied files and just the old name
    ''' for files without that note.
    ''' </summary>
    Private Sub mnuCopyandRename_Click(sender As System.Object, e As System.EventArgs) Handles mnuCopyandRename.Click

        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Dim strng As String
        Dim strTargetPath As String
        Dim strProtocol As String = ""

        ' The folder is asked for before the files, outside the Try.
        strTargetPath = FolderDialog("Bitte wählen Sie das Zielverzeichnis aus!", "")

        Try

            strng = "HYPROP binary project files (*.bhd)|*.bhd|All files (*.*)|*.*"
            Dim files As String() = OpenDialog(strng, True, "Bitte wählen Sie die umzubenennenen Dateien(en) aus!")
            If files IsNot Nothing Then

                For Each itm As String In files
                    If System.IO.File.Exists(itm) Then
                        Dim binData As HypropData = HypropData.LoadBinary(itm)

                        If binData.Notes(0, 0) = "Probenbezeichnung Kunde" Then
                            ' File.Copy does not overwrite, so an existing target name throws. The
                            ' outer Catch then ends the whole loop; files copied before that stay
                            ' in place, and no clipboard report is written.
                            File.Copy(itm, strTargetPath & "\" & binData.Notes(0, 1) & ".bhd")
                            strProtocol &= Path.GetFileNameWithoutExtension(itm) & " : " & binData.Notes(0, 1) & vbNewLine
                        Else
                            strProtocol &= Path.GetFileNameWithoutExtension(itm) & vbNewLine
                        End If

                    End If
                Next

            End If

            Clipboard.SetDataObject(strProtocol)
            MsgBox("Fertig! Nähere Infos in der Zwischenablage.")

        Catch ex As Exception
            MsgBox("Fehler: " & vbNewLine & ex.ToString)
        End Try

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Opens the chosen .tvp projects and saves every sample as a .bhd file in a fixed folder,
    ''' filling dry weight and ring weight from a weight list. It then reprocesses every eligible
    ''' file in that folder to set stop and air-entry points. Only the menu item, not the whole
    ''' form, is disabled during the run.
    ''' </summary>
    Private Sub mnuSoillab_Click(sender As Object, e As EventArgs) Handles mnuSoillab2.Click
        Dim data() As HypropData

        Dim results() As String = OpenDialog("tensioVIEW Project (*.tvp)|*.tvp|All files (*.*)|*.*", True, "")
        If results Is Nothing Then
            Exit Sub
        End If

        Dim strPathSoil As String = "U:\Produkte\ELDANOR Soil Lab Services\Messdaten\Processed\BB - Beispielinstitut Muster\gefunden"
        If strPathSoil Is Nothing Or strPathSoil Is Nothing Then
            Exit Sub
        End If

        CType(sender, ToolStripMenuItem).Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Dim oD As IO.DirectoryInfo
        Dim oReader As StreamReader

        ' A missing share file or a project that fails ends the run with a message, and the lines
        ' after the Try give back the menu item and the cursor.
        Try
        ' All lists are read up front, so a missing share file aborts the run before any project
        ' is opened.
        oReader = New StreamReader("U:\Produkte\ELDANOR Soil Lab Services\Messdaten\Trockengewichte Bodenproben.csv")
        Dim strCSVWeight() As String = Split(oReader.ReadToEnd(), vbNewLine)
        oReader.Close()
        '-
        oReader = New StreamReader("U:\Produkte\ELDANOR Soil Lab Services\Dokumente\AA-091214-Eingangsprotokoll.csv", System.Text.Encoding.Default)
        Dim strLinesCSVEntryName() As String = Split(oReader.ReadToEnd(), vbNewLine)
        oReader.Close()
        '-
        oReader = New StreamReader("U:\Produkte\ELDANOR Soil Lab Services\Lufteintrittspunkt\Lufteintrittspunkte.csv")
        Dim strCSV_LE_Name() As String = Split(oReader.ReadToEnd(), vbNewLine)
        oReader.Close()
        '-
        oReader = New StreamReader("U:\Produkte\ELDANOR Soil Lab Services\WP4 Messungen\WP4 Messungen.csv")
        Dim WP4_Data() As String = Split(oReader.ReadToEnd(), vbNewLine)
        oReader.Close()
        '-
        oReader = New StreamReader("U:\Produkte\ELDANOR Soil Lab Services\Messdaten\KeineScheibe.csv")
        Dim strNoWeight() As String = Split(oReader.ReadToEnd(), vbNewLine)
        oReader.Close()


        Dim strResult As String = ""
        For Each Project As String In results
            Dim blnFound As Boolean
            Dim sampleName As String
            Dim strAddEnd As String
            Dim targetPath As String

            ' OpenTVP fills data with the samples of one project, and the inner loop treats each
            ' of them in turn.
            Import.OpenTVP(Project, data)
            For Each binD As HypropData In data
                sampleName = binD.SampleName

                blnFound = False
                For Each strLine As String In strCSVWeight
                    Try
                        ' Samples are matched on the third dash-separated part with "_T1" and
                        ' "_T2" removed. For example, "AB-12-0345_T1" gives "0345", which matches
                        ' a row whose first field is "XY-7-0345".
                        If Split(strLine, ";").Length >= 4 AndAlso Split(strLine, ";")(0) <> "" AndAlso Replace(Replace(Split(binD.SampleName, "-")(2), "_T1", ""), "_T2", "") = Split(Split(strLine, ";")(0), "-")(2) Then
                            Try
                                binD.SoilDryWeight = CSng(Split(strLine, ";")(4))
                                binD.Soilsamplering_Weight = CSng(Split(strLine, ";")(3))
                                binD.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                            Catch ex As Exception
                                ' If either weight fails to convert, the search stops and the
                                ' sample is handled as not found.
                                Exit For
                            End Try
                            blnFound = True
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next

                '--
                If blnFound = False Then
                    ' The marker is added only to the report line, not to the saved file name.
                    sampleName &= ";strLinesSoilDryWeight"
                End If

                blnFound = False
                strAddEnd = ""
                targetPath = strPathSoil & "\" & binD.SampleName & ".bhd"
                ' The counter goes after ".bhd": when "S1.bhd" exists the next tries are
                ' "S1.bhd1", then "S1.bhd2", and so on until a free name is found.
                Do
                    If File.Exists(targetPath & strAddEnd) Then
                        If strAddEnd = "" Then
                            strAddEnd = 1
                        Else
                            strAddEnd = CInt(strAddEnd) + 1
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                HypropData.SaveBinary(targetPath & strAddEnd, binD, False)

                strResult &= sampleName & vbNewLine
            Next
        Next

        ' The second pass covers every file in the folder, including those left by earlier runs,
        ' not only the files just written.
        oD = New System.IO.DirectoryInfo(strPathSoil)

        Dim ie As IO.FileInfo() = oD.GetFiles()
        Dim te As IO.FileInfo
        For Each te In ie

            ' Like checks the full path, so "_T" anywhere in the folder or file name excludes the
            ' file.
            If Not te.FullName Like "*_T*" Then
                Dim bd As HypropData = HypropData.LoadBinary(te.FullName)
                ' The flag is on only while the two calculations run, and the file is saved with
                ' it switched off again.
                bd.UseAirEntryPoint = True
                Calculation.FindStopPoint(bd, False)
                Calculation.FindAirEntry(bd, False)
                bd.UseAirEntryPoint = False
                HypropData.SaveBinary(te.FullName, bd, False)
            End If

        Next

        Catch ex As Exception
            ' Closes the reader that was open when the error happened, so the share file is not
            ' left locked.
            If oReader IsNot Nothing Then oReader.Close()
            MsgBox("Fehler: " & vbNewLine & ex.ToString)
        End Try

        ' sender is the menu item that was disabled before the Try, so it is turned back on here.
        CType(sender, ToolStripMenuItem).Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub


    Private Sub BeendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub mnuHomepage_Click(sender As System.Object, e As System.EventArgs) Handles mnuAutoUpdate.Click
        ' The same OpenWithSystem(HomURL) call is also reached by double-clicking the background
        ' picture below.
        OpenWithSystem(HomURL)
    End Sub

    Private Sub picBackground_DoubleClick(sender As System.Object, e As System.EventArgs) Handles picBackground.DoubleClick
        OpenWithSystem(HomURL)
    End Sub


    ''' <summary>
    ''' Resets the information panel for a new project: all group boxes and labels are made visible,
    ''' and every text field and the notes grid are emptied. blnIsChangedbyUser is False while the
    ''' fields are cleared and True again afterwards, which marks these edits as not made by the
    ''' user.
    ''' </summary>
    Public Sub Information_New()
        blnIsChangedbyUser = False

        gbGeometricParameter.Visible = True
        gbHYPROPParameter.Visible = True
        gbStatisticalParameter.Visible = True
        gbSensorUnitInformations.Visible = True
        gbScaleInformations.Visible = True
        gbConfiguration.Visible = True
        gbZeroOffsetCorrection.Visible = True
        lblStartMeasurement.Visible = True
        lblStopMeasurement.Visible = True
        lblDurationMeasurement.Visible = True

        txtSampleName.Text = ""
        txtStartMeasurement.Text = ""
        txtStopMeasurement.Text = ""
        txtDurationMeasurement.Text = ""
        lblVeffective.Text = ""
        txtA.Text = ""
        txtZcol.Text = ""
        txtZ1.Text = ""
        txtZ2.Text = ""
        txtVolumeCorrection.Text = ""
        txtWeightCorrection.Text = ""
        txtBottomTensiometerCorrection.Text = ""
        txtTopTensiometerCorrection.Text = ""
        txtMK_Weight.Text = ""
        txtSoilsamplering_Weight.Text = ""
        txtBubbelPointTop.Text = ""
        txtBubbelPointBottom.Text = ""
        txtDensitySoildSubstance.Text = ""
        txtsigma_h.Text = ""
        txtsigma_w.Text = ""
        txtBusnumber.Text = ""
        txtSubaddress.Text = ""
        txtMKSerialNumber.Text = ""
        txtMKName.Text = ""
        txtTensiometerVersion.Text = ""
        txtScaleSerialnumber.Text = ""
        txtScaleName.Text = ""

        rtxtNote.Text = ""
        ' Only the rows of the notes grid are removed; its columns stay.
        dgvNotes.Rows.Clear()

        blnIsChangedbyUser = True
    End Sub


End Class
