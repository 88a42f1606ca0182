' Handlers of the main HYPROP form for the base-point export grids, chart layout, tension chart
' menu, file merging and a few small menu commands. The base-point update chooses the loaded data
' set (hd, then hdi, then fit). It reads each row of the three export grids as a tension or
' water-content key and fills the second cell from the HYDF table, either by an exact match or by
' linear interpolation between neighbouring rows. The merge handler orders the selected binary
' measurement files by their first tension timestamp and appends their tension, weight and
' additional series onto the earliest one, then saves and reopens it. The other handlers lay out
' the three charts, switch tension units or print, open folders and the manual, enable groups of
' controls, and swap tension with top tension on the current data set.
Imports VM.xPort.Ds2xl
Imports Gigasoft.ProEssentials.Enums
Imports Gigasoft.ProEssentials
Imports Gigasoft.ProEssentials.EventArg
Imports System.ComponentModel
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Basepoints"

    ''' <summary>
    ''' Fills the value column of the retention, conductivity and K-theta export grids from
    ''' aktobj.HYDF. Column 0 of HYDF is compared as log10 tension, column 1 is a water content
    ''' fraction shown in percent, and column 2 is conductivity. Rows are read in their stored
    ''' order. A grid row whose key matches no HYDF row and lies in no interval keeps its old value,
    ''' because no branch clears it.
    ''' </summary>
    Private Sub cmdUpdateBasePoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateBasePoints.Click

        '# objecte checken und für die weitere .net unabhägngige berechnung zuordnen

        Dim aktobj As HypropDataBase = Nothing

        ' Priority order: a single data set hd wins over the iteration hdi, which wins over fit.
        ' With none of them loaded there is nothing to update.
        If hd IsNot Nothing Then
            aktobj = hd
        ElseIf hdi IsNot Nothing Then
            aktobj = hdi
        ElseIf fit IsNot Nothing Then
            aktobj = fit
        Else
            Exit Sub
        End If

        '# checken ob überhaupt die passenden daten vorhanden sind
        If aktobj.HYDF Is Nothing Then
            ' Only a click on the button shows the message. A call with any other sender type
            ' returns silently, so the handler can be run from code without a popup.
            If sender.GetType Is GetType(Windows.Forms.Button) Then
                MsgBox(My.Resources.NoDataForUpdate)
            End If
            Exit Sub
        End If


        ' Holds the parsed key of the current row. It is only read inside IsNumeric branches, so a
        ' non-numeric row never uses a value left over from an earlier row.
        Dim cvtmp As Single

        For Each cv As DataGridViewRow In gridViewExportAddRetention.Rows


            '# behandlung der logarithmischen ab hier lokale variable mit .net (lokale unabhängig) vergleichswert erzeugen
            If IsNumeric((cv.Cells(0).Value)) Then
                ' Both '.' and ',' are replaced by the current culture's decimal separator before
                ' CSng. As a result "2.5" and "2,5" both give 2.5 under either a comma or a point
                ' culture.
                cvtmp = CSng(Replace(Replace(cv.Cells(0).Value, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            End If

            ' The literal label row "7,0 [Dry BD]" is handled apart from the numeric keys and
            ' receives the dry bulk density. Every other row goes to the HYDF lookup.
            Select Case cv.Cells(0).Value
                ' Density is (SoilDryWeight / (A * Zcol) + VolumeCorrection - 1) * 1000 with two
                ' decimals. When only fit is loaded, neither branch below applies and the cell
                ' keeps its value.
                Case "7,0 [Dry BD]"

                    '# 7,0 [Dry BD]
                    '# Density = ((SoilDryWeight / Zkol )+ VolumeCorrection - 1 )*1000
                    If hd IsNot Nothing Then
                        '# directly from object
                        cv.Cells(1).Value = Format(((hd.SoilDryWeight / (hd.A * hd.Zcol) + hd.VolumeCorrection - 1) * 1000), "#0.00")

                    ElseIf hdi IsNot Nothing Then
                        '# calculation depend on datatypes
                        Dim tmpav As Single = 0
                        ' i is declared outside the loop so that its final value can serve as the
                        ' divisor afterwards.
                        Dim i As Integer = 0
                        For i = 0 To hdi.HypropData.Length - 1
                            tmpav += ((hdi.HypropData(i).SoilDryWeight / ((hdi.HypropData(i).A * hdi.HypropData(i).Zcol)) + hdi.HypropData(i).VolumeCorrection - 1) * 1000)
                        Next
                        ' After the For loop, i equals the number of data sets, so tmpav becomes
                        ' their mean. With an empty array, i stays 0 and the division is skipped.
                        If i > 0 Then tmpav /= i
                        cv.Cells(1).Value = Format(tmpav, "#0.00")

                    End If
                Case Else

                    ' Length / 4 is the row count of HYDF, taken as four columns wide. Each pass
                    ' tests row n and its neighbour n+1, and the first match or interval found
                    ' ends the search for that grid row.
                    For n As Integer = 0 To aktobj.HYDF.Length / 4 - 1

                        If IsNumeric((cv.Cells(0).Value)) Then
                            '# check if hdf valuen exist and set it into relevant gird field
                            If Math.Log10(aktobj.HYDF(n, 0)) = cvtmp Then

                                ' An exact match writes the raw number, while the interpolated
                                ' case below writes a string formatted with two decimals.
                                cv.Cells(1).Value = aktobj.HYDF(n, 1) * 100
                                Exit For
                                '# schreibt den wert aus einer spalte in die tabelle über

                                '# HINWEIS Math.Log10(HYDF(n + 1, 0)) wird rücklaufend für die darstellen, hierduch darf nach den vorigen Dichten gesucht werden

                                '# wenn wert vorhanden ist, n + 1 keiner vorliegen darf und der wert mit der vorherigen zahl übereinstimmt dann wird dieser eingetragen
                            ElseIf n + 1 <= aktobj.HYDF.Length / 4 - 1 AndAlso Math.Log10(aktobj.HYDF(n + 1, 0)) = cvtmp Then
                                ' The n + 1 bound test before AndAlso keeps the last row from
                                ' reading past the table. A key equal to the next row is found one
                                ' pass earlier here.
                                cv.Cells(1).Value = aktobj.HYDF(n + 1, 1) * 100
                                Exit For
                            ElseIf n + 1 <= aktobj.HYDF.Length / 4 - 1 AndAlso Math.Log10(aktobj.HYDF(n, 0)) < cvtmp AndAlso Math.Log10(aktobj.HYDF(n + 1, 0)) > cvtmp Then
                                ' Interpolates water content linearly against log10 tension
                                ' between rows n and n+1, which requires tension to rise from n to
                                ' n+1. Example: tensions 100 and 1000 (log 2 and 3), contents 0.40
                                ' and 0.30, key 2.5. The slope tmpvalm = (30 - 40) / (3 - 2) =
                                ' -10, the intercept tmpvala = 40 - (-10 * 2) = 60, and the result
                                ' is -10 * 2.5 + 60 = "35.00".
                                Dim tmpvalm, tmpvala As Single

                                '# berechnung logarithmische lage = (y1-y2)/(x1-x2)/(log(x1)-log(x2))*log(wert)+b
                                tmpvalm = aktobj.HYDF(n + 1, 1) * 100 - aktobj.HYDF(n, 1) * 100
                                tmpvalm = tmpvalm / (Math.Log10(aktobj.HYDF(n + 1, 0)) - Math.Log10(aktobj.HYDF(n, 0)))
                                tmpvala = aktobj.HYDF(n, 1) * 100 - tmpvalm * Math.Log10(aktobj.HYDF(n, 0))

                                cv.Cells(1).Value = Format(tmpvalm * cvtmp + tmpvala, "#0.00")


                                Exit For
                            End If
                        End If
                    Next

            End Select


        Next


        ' Conductivity rows also hold log10 tension. The result is log10 K (column 2),
        ' interpolated linearly in log10 tension and shown with "#0.000". The cell value takes the
        ' same separator replacement as retention.
        For Each cv As DataGridViewRow In gridViewExportAddConductivity.Rows
            If IsNumeric((cv.Cells(0).Value)) Then
                cvtmp = CSng(Replace(Replace(cv.Cells(0).Value, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            End If
            For n As Integer = 0 To aktobj.HYDF.Length / 4 - 1

                If IsNumeric((cv.Cells(0).Value)) Then
                    If Math.Log10(aktobj.HYDF(n, 0)) = cvtmp Then
                        ' Exact matches store the Math.Log10 result as an unformatted Double. Only
                        ' interpolated values get the three-decimal string.
                        cv.Cells(1).Value = Math.Log10(aktobj.HYDF(n, 2))
                        Exit For
                    ElseIf n + 1 <= aktobj.HYDF.Length / 4 - 1 AndAlso Math.Log10(aktobj.HYDF(n + 1, 0)) = cvtmp Then
                        cv.Cells(1).Value = Math.Log10(aktobj.HYDF(n + 1, 2))
                        Exit For
                    ElseIf n + 1 <= aktobj.HYDF.Length / 4 - 1 AndAlso Math.Log10(aktobj.HYDF(n, 0)) < cvtmp AndAlso Math.Log10(aktobj.HYDF(n + 1, 0)) > cvtmp Then
                        Dim tmpvalm, tmpvala As Single

                        ' Here tmpvala ends up as the slope and tmpvalm as the intercept, the
                        ' reverse of the retention block. Example: tensions 100 and 1000, K 1E-2
                        ' and 1E-4, key 2.5. The slope is (-2 - -4) / (2 - 3) = -2, the intercept
                        ' is -2 - (-2 * 2) = 2, and the result is -2 * 2.5 + 2 = "-3.000".
                        tmpvala = Math.Log10(aktobj.HYDF(n, 2)) - Math.Log10(aktobj.HYDF(n + 1, 2))

                        tmpvala = tmpvala / (Math.Log10(aktobj.HYDF(n, 0)) - Math.Log10(aktobj.HYDF(n + 1, 0)))

                        tmpvalm = Math.Log10(aktobj.HYDF(n, 2)) - tmpvala * Math.Log10(aktobj.HYDF(n, 0))

                        cv.Cells(1).Value = Format(tmpvala * cvtmp + tmpvalm, "#0.000")
                        Exit For
                    End If
                End If

            Next
        Next

        ' K-theta rows are keyed by water content in percent, matched against HYDF column 1 times
        ' 100, and give log10 of column 2. The interval test expects water content to fall from
        ' row n to n+1, the opposite direction of the tension tests above.
        For Each cv As DataGridViewRow In gridViewExportAddThetaK.Rows
            If IsNumeric((cv.Cells(0).Value)) Then
                cvtmp = CSng(Replace(Replace(cv.Cells(0).Value, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            End If
            For n As Integer = 0 To aktobj.HYDF.Length / 4 - 1
                If IsNumeric((cv.Cells(0).Value)) Then
                    If aktobj.HYDF(n, 1) * 100 = cvtmp Then

                        cv.Cells(1).Value = Math.Log10(aktobj.HYDF(n, 2))
                        Exit For
                    ElseIf n + 1 <= aktobj.HYDF.Length / 4 - 1 AndAlso aktobj.HYDF(n + 1, 1) * 100 = cvtmp Then
                        cv.Cells(1).Value = Math.Log10(aktobj.HYDF(n + 1, 2))
                        Exit For
                    ElseIf n + 1 <= aktobj.HYDF.Length / 4 - 1 AndAlso aktobj.HYDF(n, 1) * 100 > cvtmp AndAlso aktobj.HYDF(n + 1, 1) * 100 < cvtmp Then
                        Dim tmpvalm, tmpvala As Single

                        ' Example: contents 40 and 30 percent, K 1E-2 and 1E-4, key 35. The slope
                        ' is (-2 - -4) / (40 - 30) = 0.2, the intercept is -2 - 0.2 * 40 = -10,
                        ' and the result is 0.2 * 35 - 10 = "-3.000".
                        tmpvala = Math.Log10(aktobj.HYDF(n, 2)) - Math.Log10(aktobj.HYDF(n + 1, 2))
                        tmpvala = tmpvala / (aktobj.HYDF(n, 1) * 100 - aktobj.HYDF(n + 1, 1) * 100)
                        tmpvalm = Math.Log10(aktobj.HYDF(n, 2)) - tmpvala * aktobj.HYDF(n, 1) * 100

                        cv.Cells(1).Value = Format(tmpvala * cvtmp + tmpvalm, "#0.000")
                        Exit For
                    End If
                End If

            Next
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Index 3 acts as a command rather than a choice: it opens the export folder and then puts the
    ''' previous selection back. Tag remembers the last selected index across events.
    ''' </summary>
    Private Sub cboPostProcessing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPostProcessing.SelectedIndexChanged
        Select Case CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
            Case 3 'XML Öffnen

                ' The folder text must be non-empty and name an existing directory; otherwise a
                ' critical message shows the path as typed.
                If txtFolderExport.Text <> "" AndAlso New IO.DirectoryInfo(txtFolderExport.Text).Exists Then
                    ' The quotes keep paths with spaces together as one argument; Mono reads a backslash
                    ' in them as an escape, so the folder is given with the system's separator.
                    Process.Start("explorer", """" & txtFolderExport.Text.Replace("\"c, IO.Path.DirectorySeparatorChar) & """")
                Else
                    MsgBox("Pfad '" & txtFolderExport.Text & "' nicht vorhanden!", MsgBoxStyle.Critical)
                End If
                ' Restoring the previous index raises this event again with that index, which
                ' stores it in Tag. If Tag was never set, it converts to 0.
                CType(sender, System.Windows.Forms.ComboBox).SelectedIndex = CType(sender, System.Windows.Forms.ComboBox).Tag

        End Select
        ' Runs for every index, so after an ordinary choice Tag holds that choice as the fallback
        ' for the next command selection.
        CType(sender, System.Windows.Forms.ComboBox).Tag = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
    End Sub

    Private Sub mnuResetExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetExport.Click
        Export_Reset()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached elsewhere. It saves the current
    ''' data set if needed, then loads every selected binary file into a new HypropDataIteration,
    ''' which becomes hdi, with its first member as hd.
    ''' </summary>
    Private Sub SeitenansichtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '# objecte checken und für die weitere .net unabhägngige berechnung zuordnen
        Dim aktobj As HypropDataBase = Nothing

        If hd IsNot Nothing Then
            aktobj = hd
        ElseIf hdi IsNot Nothing Then
            aktobj = hdi
        End If

        '###########################
        'ACHTUNG nicht datenverlustfrei
        '#### Serialize Object after change
        '#### Serialize Object after change
        '#### Serialize Object after change
        '#### Serialize Object after change
        If Not aktobj.IsSaved Then
            ' A return value above 0 from Save stops the load and leaves the current data
            ' untouched.
            If Save(aktobj) > 0 Then
                Exit Sub
            End If
        End If

        Dim typFilter As String
        typFilter = "HYPROP binary project files (*.bhd)|*.bhd|csv files (*_config.csv)|*_config.csv|All files (*.*)|*.*"

        Dim FilenameCollection() As String
        '###########################

        Dim hypdite As HypropDataIteration
        Dim hypd As HypropData
        FilenameCollection = OpenDialog(typFilter, True, "")
        If Not FilenameCollection Is Nothing Then
            hypdite = New HypropDataIteration

            For i As Integer = 0 To FilenameCollection.Length - 1


                ' Only .bhd and .bhdx names are loaded; csv or other files picked through the
                ' filter are skipped without notice.
                If FilenameCollection(i) Like "*.bhd" Or FilenameCollection(i) Like "*.bhdx" Then
                    hypd = HypropData.LoadBinary(FilenameCollection(i))

                    ' Files that load as Nothing are skipped, so the iteration can hold fewer
                    ' members than files were chosen.
                    If Not hypd Is Nothing Then
                        If hypdite.HypropData Is Nothing Then
                            ReDim hypdite.HypropData(0)
                        Else
                            ' Each loaded file grows the array by one: ReDim Preserve with the old
                            ' Length as the new upper bound adds one slot at the end.
                            ReDim Preserve hypdite.HypropData(hypdite.HypropData.Length)
                        End If

                        hypdite.HypropData(hypdite.HypropData.Length - 1) = hypd
                    End If
                End If
            Next

            ' When no file loaded, the current hd and hdi stay as they were.
            If Not hypdite.HypropData Is Nothing Then
                hdi = hypdite

                hd = hdi.HypropData(0)

                ' The new iteration is written to a fixed file path before the form is rebuilt
                ' from it.
                hdi.SaveBinary("C:\Output\HYPROP\Test2" & ".bhdi", hdi)

                Main_New()
                Main_Refresh(hd)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the retention, conductivity and K-theta charts from three toggle buttons.
    ''' Retention is controlled by Panel1 of the first container, and conductivity and K-theta by
    ''' Panel1 and Panel2 of the second. Panel2 of the first container is collapsed only when those
    ''' two are both off.
    ''' </summary>
    Sub ShowGraphs(ByRef sender As ToolStripButton, ByRef FirstSplitContainer As SplitContainer, ByRef SecondSplitContainer As SplitContainer, ByVal DisplayRetention As ToolStripButton, ByVal DisplayConductivityFitting As ToolStripButton, ByVal DisplayKThetaFitting As ToolStripButton)
        If DisplayRetention.Checked = True And DisplayConductivityFitting.Checked = True And DisplayKThetaFitting.Checked = True Then
            FirstSplitContainer.Panel1Collapsed = False
            FirstSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.Panel1Collapsed = False

            SecondSplitContainer.Panel2Collapsed = False
            ' With all three charts shown, the first splitter gives retention a third and the
            ' second splits the rest in half. For example, a first container 916 wide gets (916 -
            ' 16) / 3 = 300 pixels on the left.
            SecondSplitContainer.SplitterDistance = (SecondSplitContainer.Width - 8) / 2
            FirstSplitContainer.SplitterDistance = (FirstSplitContainer.Width - 16) / 3

        ElseIf DisplayRetention.Checked = True And DisplayConductivityFitting.Checked = True And DisplayKThetaFitting.Checked = False Then
            FirstSplitContainer.Panel1Collapsed = False
            FirstSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.Panel1Collapsed = False
            SecondSplitContainer.Panel2Collapsed = True
            FirstSplitContainer.SplitterDistance = (FirstSplitContainer.Width - 8) / 2

        ElseIf DisplayRetention.Checked = True And DisplayConductivityFitting.Checked = False And DisplayKThetaFitting.Checked = True Then
            FirstSplitContainer.Panel1Collapsed = False
            FirstSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.Panel1Collapsed = True
            SecondSplitContainer.Panel2Collapsed = False
            FirstSplitContainer.SplitterDistance = (FirstSplitContainer.Width - 8) / 2

        ElseIf DisplayRetention.Checked = True And DisplayConductivityFitting.Checked = False And DisplayKThetaFitting.Checked = False Then
            ' Retention alone: only the first container's Panel2 is collapsed, the second
            ' container's panels are reset to expanded, and no splitter distance is changed.
            FirstSplitContainer.Panel1Collapsed = False
            FirstSplitContainer.Panel2Collapsed = True
            SecondSplitContainer.Panel1Collapsed = False
            SecondSplitContainer.Panel2Collapsed = False


        ElseIf DisplayRetention.Checked = False And DisplayConductivityFitting.Checked = True And DisplayKThetaFitting.Checked = True Then
            FirstSplitContainer.Panel1Collapsed = True
            FirstSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.Panel1Collapsed = False
            SecondSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.SplitterDistance = (SecondSplitContainer.Width - 8) / 2

        ElseIf DisplayRetention.Checked = False And DisplayConductivityFitting.Checked = True And DisplayKThetaFitting.Checked = False Then
            FirstSplitContainer.Panel1Collapsed = True
            FirstSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.Panel1Collapsed = False
            SecondSplitContainer.Panel2Collapsed = True
            FirstSplitContainer.SplitterDistance = (FirstSplitContainer.Width - 16) / 2

        ElseIf DisplayRetention.Checked = False And DisplayConductivityFitting.Checked = False And DisplayKThetaFitting.Checked = True Then
            FirstSplitContainer.Panel1Collapsed = True
            FirstSplitContainer.Panel2Collapsed = False
            SecondSplitContainer.Panel1Collapsed = True
            SecondSplitContainer.Panel2Collapsed = False
            FirstSplitContainer.SplitterDistance = (FirstSplitContainer.Width - 16) / 2

        Else
            ' All three unchecked: sender is checked again, so the last visible chart cannot be
            ' turned off, and no panel changes.
            sender.Checked = True

        End If


    End Sub

    ''' <summary>
    ''' The three evaluation-tab buttons share this handler; whichever was clicked is passed on as
    ''' sender so it can be re-checked.
    ''' </summary>
    Private Sub mnuDisplayRetentionEvaluation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayRetentionEvaluation.Click, mnuDisplayConductivityEvaluation.Click, mnuDisplayKThetaEvaluation.Click
        ShowGraphs(sender, spChartFirstEvaluation, spChartSecondeEvaluation, mnuDisplayRetentionEvaluation, mnuDisplayConductivityEvaluation, mnuDisplayKThetaEvaluation)
    End Sub

    ''' <summary>
    ''' Works the same way for the fitting tab, with its own split containers and buttons.
    ''' </summary>
    Private Sub mnuDisplayRetentionFitting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayRetentionFitting.Click, mnuDisplayConductivityFitting.Click, mnuDisplayKThetaFitting.Click
        ShowGraphs(sender, spChartFirstFitting, spChartSecondeFitting, mnuDisplayRetentionFitting, mnuDisplayConductivityFitting, mnuDisplayKThetaFitting)
    End Sub

    ''' <summary>
    ''' Clicking a custom menu entry that is already checked does nothing. Menu 0 prints; other
    ''' menus pick a tension unit by submenu index and redraw the tension chart.
    ''' </summary>
    Private Sub FormatTensionGraph_PeCustomMenu(ByVal sender As Object, ByVal e As CustomMenuEventArgs) Handles FormatTensionGraph.PeCustomMenu
        If (CType(sender, Pesgo).PeUserInterface.Menu.CustomMenuState(e.MenuIndex, e.SubmenuIndex) = CustomMenuState.Checked) Then
            Exit Sub

        Else
            If e.MenuIndex = 0 Then
                Dim tmpWidth, tmpHeight As String

                ' ExportSizeChart holds "width:height", and the two parts are handed to the print
                ' dialog as strings.
                tmpWidth = Split(My.Settings.ExportSizeChart, ":")(0)
                tmpHeight = Split(My.Settings.ExportSizeChart, ":")(1)

                ' The bottom title carries the current time and sample name only for the print and
                ' is cleared right after, so the on-screen chart keeps an empty title.
                CType(sender, Pesgo).PeString.MultiBottomTitles(0) = Now() & "||" & hd.SampleName


                CType(sender, Pesgo).PeFunction.Dialog.Print(True, tmpWidth, tmpHeight)


                CType(sender, Pesgo).PeString.MultiBottomTitles(0) = ""

            Else
                ' Submenu indices 1 to 3 choose hPa, kPa or cm. Any other index keeps the unit,
                ' but the chart is still refreshed.
                Select Case e.SubmenuIndex
                    Case 1
                        tuTensionUnit = TensionUnits.hPa
                    Case 2
                        tuTensionUnit = TensionUnits.kPa

                    Case 3
                        tuTensionUnit = TensionUnits.cm


                End Select

                TensionChart_Refresh(hd)

            End If


        End If
    End Sub

    ''' <summary>
    ''' Merges several binary measurement files into one. The files are ordered by their first
    ''' tension timestamp, the earliest becomes the base, and each later file's series are appended
    ''' behind it. The result is saved once, after the last file, and then opened.
    ''' </summary>
    Private Sub MessdateienZusammenfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMessdateienZusammenfügenToolStripMenuItem.Click
        Try

            Dim FilenameCollection() As String

            Dim filetype As String
            filetype = "HYPROP binary project files (*.bhdx)|*.bhdx|(*.bhd)|*.bhd|All files (*.*)|*.*"
            FilenameCollection = OpenDialog(filetype, True, "Bitte wählen Sie die zusammenzufügenden Dateien aus(.bhd) Datei(en) aus...")
            Dim mainfile As String
            ' The proposed save name is the first selected file with every "-1" removed.
            mainfile = SaveDialog(filetype, Replace(FilenameCollection(0), "-1", ""), "Speichern")

            Dim tmpdates As New ArrayList, temphypd, maindateitmp As HypropData

            For i As Integer = 0 To FilenameCollection.Length - 1
                ' Each file is loaded here only to read its first tension timestamp; it is loaded
                ' again below for matching and merging.
                tmpdates.Add(HypropData.LoadBinary(FilenameCollection(i)).Tension.DateTime(0))
            Next

            tmpdates.Sort()

            Dim FilenameOrdered(FilenameCollection.Length - 1) As String

            For i As Integer = 0 To tmpdates.Count - 1

                For k As Integer = 0 To FilenameCollection.Length - 1
                    ' Maps each sorted timestamp back to a file by loading files until one
                    ' matches. Files that share a first timestamp both map to the first such file
                    ' in the selection.
                    If HypropData.LoadBinary(FilenameCollection(k)).Tension.DateTime(0) = tmpdates(i) Then
                        FilenameOrdered(i) = FilenameCollection(k)
                        Exit For
                    End If
                Next
            Next


            ' The earliest file is the base that the others are appended to; the changes stay in
            ' memory until the save below.
            maindateitmp = HypropData.LoadBinary(FilenameOrdered(0))
            Dim tension As Integer


            For i As Integer = 1 To FilenameOrdered.Length - 1


                temphypd = HypropData.LoadBinary(FilenameOrdered(i))

                ' A later file that loads as Nothing is skipped, and its data is not merged.
                If Not (maindateitmp Is Nothing) And Not (temphypd Is Nothing) Then


                    Dim tftLength, wtLength As Integer

                    ' Tension.Length and Weight.Length are used as the last index, not the count:
                    ' copy loops run 0 To Length and new items start at Length + 1. Example: a
                    ' base with Length 9 (10 points) plus a file with Length 4 (5 points) gives 9
                    ' + 4 + 1 = 14, and the file's points land at indexes 10 to 14.
                    tftLength = maindateitmp.Tension.Length
                    wtLength = maindateitmp.Weight.Length

                    tension = maindateitmp.Tension.Length + 1


                    maindateitmp.Tension.Length = maindateitmp.Tension.Length + (temphypd.Tension.Length + 1)
                    maindateitmp.Weight.Length = maindateitmp.Weight.Length + (temphypd.Weight.Length + 1)

                    Dim add(,) As Double

                    ' Additional data is merged only when the base has it. The two-row array is
                    ' rebuilt with Tension.Length + 1 columns: the base columns go to 0..tftLength
                    ' and the file's columns follow them.
                    If maindateitmp.AdditionalDatas IsNot Nothing AndAlso maindateitmp.AdditionalDatas.Value IsNot Nothing Then

                        ReDim add(1, maindateitmp.Tension.Length)

                        For k As Integer = 0 To tftLength
                            add(0, k) = maindateitmp.AdditionalDatas.Value(0, k)
                            add(1, k) = maindateitmp.AdditionalDatas.Value(1, k)

                        Next

                        For k As Integer = 0 To temphypd.Tension.Length
                            add(0, k + tftLength + 1) = temphypd.AdditionalDatas.Value(0, k)
                            add(1, k + tftLength + 1) = temphypd.AdditionalDatas.Value(1, k)

                        Next

                        maindateitmp.AdditionalDatas.Value = add

                    End If


                    For k As Integer = 0 To temphypd.Tension.Length
                        With maindateitmp
                            .Tension.DateTime(k + tftLength + 1) = temphypd.Tension.DateTime(k)

                            .Tension(k + tftLength + 1) = temphypd.Tension(k)
                            .Tension.TensionTop(k + tftLength + 1) = temphypd.Tension.TensionTop(k)
                            .Tension.Temperature(k + tftLength + 1) = temphypd.Tension.Temperature(k)
                        End With

                    Next

                    For k As Integer = 0 To temphypd.Weight.Length
                        With maindateitmp
                            .Weight.DateTime(k + wtLength + 1) = temphypd.Weight.DateTime(k)
                            .Weight(k + wtLength + 1) = temphypd.Weight(k)
                        End With

                    Next


                    maindateitmp.Readonly = False
                    maindateitmp.StopCalculation = maindateitmp.StopMeasurement


                    ' Saving happens only in the last pass, and only a successful save is
                    ' reopened. With a single selected file the loop never runs, so nothing is
                    ' saved.
                    If (i = FilenameOrdered.Length - 1) AndAlso (HypropData.SaveBinary(mainfile, maindateitmp, False) = True) Then
                        OpenFile(mainfile)
                    End If

                End If

            Next


        Catch ex As Exception
            ' Any exception in the steps above, from an empty selection to a failed load, ends in
            ' this one generic message.
            MsgBox("Error")
        End Try
    End Sub

    Private Sub tsmiOpenFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOpenFilePath.Click

    End Sub

    Private Sub mnuUserManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserManual.Click, tooHelp.Click
        ' The manual is looked up in a Help folder under the program's start path. A missing file
        ' and a failure to open it get separate messages.
        Dim strPDFName As String = "Manual_HYPROP-FIT.pdf"
        Dim strPDFPath As String = Windows.Forms.Application.StartupPath & "\Help"

        Try
            If System.IO.File.Exists(strPDFPath & System.IO.Path.DirectorySeparatorChar & strPDFName) Then
                OpenWithSystem(strPDFPath & System.IO.Path.DirectorySeparatorChar & strPDFName)
            Else
                MsgBox("The user manual is not available!", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Can not open the user manual!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Each child of gbChartsItems follows the check state; gbData below works the same way with
    ''' gbDataItems.
    ''' </summary>
    Private Sub gbCharts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbCharts.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            For Each hypropitems As Windows.Forms.Control In gbChartsItems.Controls
                hypropitems.Enabled = True
            Next
        Else
            For Each hypropitems As Windows.Forms.Control In gbChartsItems.Controls
                hypropitems.Enabled = False
            Next
        End If
    End Sub

    Private Sub gbData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbData.CheckedChanged
        If CType(sender, System.Windows.Forms.CheckBox).Checked Then
            For Each hypropitems As Windows.Forms.Control In gbDataItems.Controls
                hypropitems.Enabled = True
            Next
        Else
            For Each hypropitems As Windows.Forms.Control In gbDataItems.Controls
                hypropitems.Enabled = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads gbBasepoints directly instead of sender and switches all three base-point grids
    ''' together.
    ''' </summary>
    Private Sub cgbBasepoints_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbBasepoints.CheckedChanged
        If gbBasepoints.Checked Then
            gridViewExportAddRetention.Enabled = True
            gridViewExportAddConductivity.Enabled = True
            gridViewExportAddThetaK.Enabled = True
        Else
            gridViewExportAddRetention.Enabled = False
            gridViewExportAddConductivity.Enabled = False
            gridViewExportAddThetaK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose tensioVIEW project files and reads each one through Import.OpenTVP into
    ''' tvpdatacollection.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim tvp() As String
        Dim tvpdatacollection() As HypropData

        tvp = OpenDialog("tensioVIEW Project (*.tvp)|*.tvp|All files (*.*)|*.*", True, My.Resources.PleaseSelectTheTensioVIEWfilesToExport)
        If Not tvp Is Nothing Then


            ' The form is disabled with a wait cursor while files are read; DoEvents lets that
            ' state paint before the import blocks the UI thread.
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Windows.Forms.Application.DoEvents()
            For Each f As String In tvp
                Import.OpenTVP(f, tvpdatacollection)
                For i As Integer = 0 To tvpdatacollection.Length - 1

                Next

            Next
            ' Input and the default cursor are restored once the last file has been read.
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            Windows.Forms.Application.DoEvents()

        End If
    End Sub

    Private Sub mnuSwap_Click(sender As Object, e As EventArgs) Handles mnuSwap.Click
        Dim hypdat As HypropData = hd

        ' This swaps the tension of each point with its top tension in place, including index
        ' Length. hypdat and hd are the same object.
        For i As Integer = 0 To hypdat.Tension.Length
            Dim temptension, tempvalue As Single

            temptension = hd.Tension.TensionTop(i)
            tempvalue = hd.Tension(i)

            hd.Tension.TensionTop(i) = tempvalue
            hd.Tension(i) = temptension

        Next
        ' Measurement_OutOfDate is called once after all points are swapped, not once per point.
        Measurement_OutOfDate(hd)
    End Sub

End Class
