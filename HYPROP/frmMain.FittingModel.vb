' Refreshes the fitting page of the main form from one fit-result object. It picks and shows the
' model type and ticks the matching cell in the model-selection grid. It then fills the retention
' and conductivity parameter grids, shows the fit statistics and derives water contents at fixed
' suctions. All of it runs through the single method below, which reads the result object
' late-bound and writes to the controls and to the shared model selector mModel. Parameter rows
' are matched to the result arrays by a 1-based index held in each row's value-cell Tag, so the
' grids must carry those tags before a refresh.
#Region "Imports"

Imports VB = Microsoft.VisualBasic

#End Region

''' <summary>
''' HYPROP Controler GUI Hauptprogramm
''' </summary>
''' <remarks></remarks>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "properties"
#Region "Grouping Fitting"

    ''' <summary>
    ''' Data is untyped, so every member such as IN_FUNKTYP, IN_PARVECINI or STATARR is resolved at
    ''' run time, and a missing member fails only when that line is reached. Most blocks skip an
    ''' array that is Nothing; a skipped cell is not cleared and keeps whatever text it held before.
    ''' </summary>
    Sub Fitting_RefreshModel(ByVal Data)

        'refresh model type
        mModel.SelectModel(Data.IN_FUNKTYP)
        ' mModel must be switched before the grid loop, because that loop compares each cell Tag
        ' with mModel.SelectedModel.Code.
        DisplaySelectModel(mModel.SelectedModel)

        'refresh dataGrid of models
        Dim i As Integer
        Dim iunt As Integer
        Dim blnModelSelection As Boolean
        blnModelSelection = False
        ' Columns 1 to 4 of every row each stand for one model, identified by the code in the cell
        ' Tag. Every cell whose tag equals the selected code ends up True and every other cell
        ' False, so the grid mirrors the model chosen above.
        For i = 0 To dgvModelSelection.Rows.Count - 1
            For iunt = 1 To 4
                If dgvModelSelection.Rows(i).Cells(iunt).Tag = mModel.SelectedModel.Code Then
                    ' Written only when it changes: Mono raises CellValueChanged for an unchanged
                    ' value too, and with the grid focused that handler refreshed again, without end.
                    If Not True.Equals(dgvModelSelection.Rows(i).Cells(iunt).Value) Then dgvModelSelection.Rows(i).Cells(iunt).Value = True
                    blnModelSelection = True
                Else
                    ' The flag is raised only while the False value is written and is lowered
                    ' right after, so code that runs during this write sees it set and sees it
                    ' clear at any other time.
                    blnEditgbModelConductivityCurveStop = True '2.3.4 08.03.2019
                    dgvModelSelection.Rows(i).Cells(iunt).Value = False
                    blnEditgbModelConductivityCurveStop = False
                End If
            Next
        Next i

        'refrsh color KT
        If Data.HYDF Is Nothing Then
            ' Without HYDF, columns 3 and 4 (the lower and upper bounds written below) are shown
            ' and columns 5 and 6 (the confidence limits) are hidden; with HYDF it is the other
            ' way round. Both grids always switch together.
            dgvRetention.Columns(3).Visible = True
            dgvRetention.Columns(4).Visible = True
            dgvRetention.Columns(5).Visible = False
            dgvRetention.Columns(6).Visible = False
            dgvConductivity.Columns(3).Visible = True
            dgvConductivity.Columns(4).Visible = True
            dgvConductivity.Columns(5).Visible = False
            dgvConductivity.Columns(6).Visible = False
        Else
            dgvRetention.Columns(3).Visible = False
            dgvRetention.Columns(4).Visible = False
            dgvRetention.Columns(5).Visible = True
            dgvRetention.Columns(6).Visible = True
            dgvConductivity.Columns(3).Visible = False
            dgvConductivity.Columns(4).Visible = False
            dgvConductivity.Columns(5).Visible = True
            dgvConductivity.Columns(6).Visible = True
        End If


        ' IN_PARMAX gives the parameter count. i indexes the 0-based result arrays while the row
        ' tags are 1-based, hence the i + 1 match. Each index is looked for in both grids, so a
        ' parameter shows in whichever grid holds a row tagged with it.
        For i = 0 To Data.IN_PARMAX - 1
            'KT
            For Each dgvr As DataGridViewRow In dgvRetention.Rows
                If dgvr.Cells(2).Tag = i + 1 Then
                    'status 2.3.4 21.05.2019
                    If Data.IFFIT IsNot Nothing Then
                        ' An IFFIT entry of 0 clears the fit check box; any other value ticks it.
                        dgvr.Cells(0).Value = IIf(Data.IFFIT(i) = 0, False, True)
                    End If
                    'name
                    If Data.IN_PARVECINI IsNot Nothing Then
                        ' Like works here as a prefix test on the parameter name in column 1, so
                        ' every name starting with alpha takes this branch.
                        If dgvr.Cells(1).Value Like "alpha*" Then
                            If Not Double.IsNaN(Data.IN_PARVECINI(i)) Then
                                ' The smaller the value, the more decimals it gets: 0.00005 is
                                ' below 0.0001 and shows as 0.0000500, 0.0052 shows as 0.00520 and
                                ' 0.05 as 0.0500. Negative values also land in the first case.
                                Select Case (Data.IN_PARVECINI(i))
                                    Case Is < 0.0001
                                        dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0.0000000"))
                                    Case Is < 0.001
                                        dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0.000000"))
                                    Case Is < 0.01
                                        dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0.00000"))
                                    Case Else
                                        dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0.0000"))
                                End Select
                            End If
                        ElseIf dgvr.Cells(1).Value Like "hm*" Then
                            ' hm rows are shown as whole numbers, e.g. 1234.6 becomes 1235.
                            dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0"))
                        ElseIf dgvr.Cells(1).Value Like "pF_dry" Then
                            ' pF_dry is held as a plain number but shown as its base-10 logarithm,
                            ' e.g. 1000000 becomes 6.00. A NaN input makes the logarithm NaN too,
                            ' and the IIf then writes an empty cell.
                            Dim value As Double = Math.Round(Math.Log10(Data.IN_PARVECINI(i)), 2)
                            dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", value.ToString("0.00"))
                        Else
                            ' All other retention parameters use three decimals.
                            dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0.000"))
                        End If

                    End If

                    ' Defaults are stored as formatted text in the Tag of the check-box cell
                    ' rather than in a visible cell. Alpha defaults always get four decimals,
                    ' unlike the magnitude-dependent display above.
                    If Not Data.DefaultValues Is Nothing Then
                        If dgvr.Cells(1).Value Like "alpha*" Then
                            dgvr.Cells(0).Tag = IIf(Double.IsNaN(Data.DefaultValues(i)) = True, "", Format(Data.DefaultValues(i), "0.0000"))
                        ElseIf dgvr.Cells(1).Value Like "hm*" Then
                            dgvr.Cells(0).Tag = IIf(Double.IsNaN(Data.DefaultValues(i)) = True, "", Format(Data.DefaultValues(i), "0"))
                        ElseIf dgvr.Cells(1).Value Like "pF_dry" Then
                            Dim value As Double = Math.Round(Math.Log10(Data.DefaultValues(i)), 2)
                            dgvr.Cells(0).Tag = IIf(Double.IsNaN(Data.DefaultValues(i)) = True, "", value.ToString("0.00"))
                        Else
                            dgvr.Cells(0).Tag = IIf(Double.IsNaN(Data.DefaultValues(i)) = True, "", Format(Data.DefaultValues(i), "0.000"))
                        End If
                    End If

                    ' Bounds are written only when both bound arrays exist. The format keeps up to
                    ' 17 decimals and drops trailing zeros, so 0.5 shows as 0.5 and 2 as 2. pF_dry
                    ' bounds are again shown as logarithms.
                    If Data.LOWBON IsNot Nothing AndAlso Data.UPBON IsNot Nothing Then
                        If dgvr.Cells(1).Value Like "pF_dry" Then
                            Dim value As Double = Math.Round(Math.Log10(Data.LOWBON(i)), 2)
                            dgvr.Cells(3).Value = value.ToString("0.00")
                            value = Math.Round(Math.Log10(Data.UPBON(i)), 2)
                            dgvr.Cells(4).Value = value.ToString("0.00")
                        Else
                            dgvr.Cells(3).Value = Format(Data.LOWBON(i), "0.#################")
                            dgvr.Cells(4).Value = Format(Data.UPBON(i), "0.#################")
                        End If
                    End If
                    ' Confidence limits are filled only for parameters marked as fitted (IFFIT of
                    ' 1). Entries 0 and 2 of the second PARUNCERT dimension go to columns 5 and 6,
                    ' formatted by the same name rules as the value.
                    If Data.PARUNCERT IsNot Nothing Then
                        '//confidence
                        If Data.IFFIT(i) = 1 Then
                            If dgvr.Cells(1).Value Like "alpha*" Then
                                dgvr.Cells(5).Value = Format(Data.PARUNCERT(i, 0), "0.0000")
                                dgvr.Cells(6).Value = Format(Data.PARUNCERT(i, 2), "0.0000")
                            ElseIf dgvr.Cells(1).Value Like "hm*" Then
                                dgvr.Cells(5).Value = Format(Data.PARUNCERT(i, 0), "0")
                                dgvr.Cells(6).Value = Format(Data.PARUNCERT(i, 2), "0")
                            ElseIf dgvr.Cells(1).Value Like "pF_dry" Then
                                Dim value As Double = Math.Round(Math.Log10(Data.PARUNCERT(i, 0)), 2)
                                dgvr.Cells(5).Value = value.ToString("0.00")
                                value = Math.Round(Math.Log10(Data.PARUNCERT(i, 2)), 2)
                                dgvr.Cells(6).Value = value.ToString("0.00")
                            Else
                                dgvr.Cells(5).Value = Format(Data.PARUNCERT(i, 0), "0.000")
                                dgvr.Cells(6).Value = Format(Data.PARUNCERT(i, 2), "0.000")
                            End If
                            '2.3.4 20.05.2019
                            If Data.IN_PARVECINI(i) <= Data.LOWBON(i) Then
                                ' The check compares the raw numbers. A value at or below the
                                ' lower bound replaces the lower limit with the bound text from
                                ' column 3 plus a star and appends a star to the value text.
                                ' Example: alpha 0.05 with lower bound 0.05 shows as 0.0500* with
                                ' lower limit 0.05*. This reuses the column 3 text written above.
                                dgvr.Cells(5).Value = dgvr.Cells(3).Value & "*"
                                With dgvr.Cells(2)
                                    .Value = .Value & "*"
                                End With
                            End If
                            If Data.IN_PARVECINI(i) >= Data.UPBON(i) Then
                                ' Same marking for the upper bound. If both bounds are equal and
                                ' the value sits on them, both branches run and the value gets two
                                ' stars.
                                dgvr.Cells(6).Value = dgvr.Cells(4).Value & "*"
                                With dgvr.Cells(2)
                                    .Value = .Value & "*"
                                End With
                            End If
                        End If
                    End If
                    ' Only the first row carrying this index is updated; leaving the loop ends the
                    ' scan of the grid.
                    Exit For
                End If
            Next

            'Kf
            For Each dgvr As DataGridViewRow In dgvConductivity.Rows
                ' The conductivity grid uses the same tag-to-index match and the same column
                ' layout as the retention grid.
                If dgvr.Cells(2).Tag = i + 1 Then
                    'status 2.3.4 21.05.2019
                    If Data.IFFIT IsNot Nothing Then
                        dgvr.Cells(0).Value = IIf(Data.IFFIT(i) = 0, False, True)
                    End If

                    If Data.IN_PARVECINI IsNot Nothing Then
                        If dgvr.Cells(1).Value Like "omega*" Then
                            ' Omega values use scientific notation with two decimals in the
                            ' invariant culture, so the decimal separator is always a dot. The
                            ' replacements shorten the three-digit exponent .NET writes: 0.000015
                            ' becomes 1.50E-005 and then 1.50E-5, and 250 becomes 2.50E+2.
                            dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Replace(Replace(CDbl(Data.IN_PARVECINI(i)).ToString("E2", System.Globalization.CultureInfo.InvariantCulture), "-00", "-"), "+00", "+"))
                        ElseIf dgvr.Cells(1).Value Like "Ks*" Then
                            If Not Double.IsNaN(Data.IN_PARVECINI(i)) Then
                                ' Ks bands: from 0.01 up to 0.1 four decimals, up to 1 three, up
                                ' to 10 two. Anything else, including values below 0.01 and from
                                ' 10 up, gets one decimal. E.g. 0.05 gives 0.0500, 3.456 gives
                                ' 3.46, 25.04 gives 25.0 and 0.004 gives 0.0.
                                If Data.IN_PARVECINI(i) >= 0.01 AndAlso Data.IN_PARVECINI(i) < 0.1 Then
                                    dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Math.Round(Data.IN_PARVECINI(i), 4), "0.0000"))
                                ElseIf Data.IN_PARVECINI(i) >= 0.1 AndAlso Data.IN_PARVECINI(i) < 1 Then
                                    dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Math.Round(Data.IN_PARVECINI(i), 3), "0.000"))
                                ElseIf Data.IN_PARVECINI(i) >= 1 AndAlso Data.IN_PARVECINI(i) < 10 Then
                                    dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Math.Round(Data.IN_PARVECINI(i), 2), "0.00"))
                                Else
                                    dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Math.Round(Data.IN_PARVECINI(i), 1), "0.0"))
                                End If
                            End If
                        Else
                            ' All other conductivity parameters use three decimals.
                            dgvr.Cells(2).Value = IIf(Double.IsNaN(Data.IN_PARVECINI(i)) = True, "", Format(Data.IN_PARVECINI(i), "0.000"))
                        End If
                    End If

                    ' The remaining cells of a conductivity row are written only for a non-NaN
                    ' value, so a NaN parameter keeps its earlier default, bounds and limits.
                    If Not Double.IsNaN(Data.IN_PARVECINI(i)) Then
                        If Not Data.DefaultValues Is Nothing Then
                            If dgvr.Cells(1).Value Like "omega*" Then
                                dgvr.Cells(0).Tag = IIf(Double.IsNaN(Data.DefaultValues(i)) = True, "", Replace(Replace(CDbl(Data.DefaultValues(i)).ToString("E2", System.Globalization.CultureInfo.InvariantCulture), "-00", "-"), "+00", "+"))
                            Else
                                ' Ks defaults are not banded like the displayed value; they get
                                ' three decimals like the other parameters, and only omega uses
                                ' the exponent form.
                                dgvr.Cells(0).Tag = IIf(Double.IsNaN(Data.DefaultValues(i)) = True, "", Format(Data.DefaultValues(i), "0.000"))
                            End If
                        End If

                        If Data.LOWBON IsNot Nothing AndAlso Data.UPBON IsNot Nothing Then
                            ' Unlike the retention grid, conductivity bounds are shown as stored,
                            ' with no logarithm.
                            dgvr.Cells(3).Value = Format(Data.LOWBON(i), "0.#################")
                            dgvr.Cells(4).Value = Format(Data.UPBON(i), "0.#################")
                        End If
                        If Data.PARUNCERT IsNot Nothing Then
                            '//confidence
                            If Data.IFFIT(i) = 1 Then
                                If dgvr.Cells(1).Value Like "omega*" Then
                                    dgvr.Cells(5).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 0)) = True, "", Replace(Replace(CDbl(Data.PARUNCERT(i, 0)).ToString("E2", System.Globalization.CultureInfo.InvariantCulture), "-00", "-"), "+00", "+"))
                                    dgvr.Cells(6).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 2)) = True, "", Replace(Replace(CDbl(Data.PARUNCERT(i, 2)).ToString("E2", System.Globalization.CultureInfo.InvariantCulture), "-00", "-"), "+00", "+"))
                                ElseIf dgvr.Cells(1).Value Like "Ks*" Then
                                    ' Ks limits use the same bands as the value, but each number
                                    ' is first rounded to four decimals and then cut by the band
                                    ' format. A NaN limit fails every comparison, falls to the
                                    ' last band and ends up as an empty cell through the IIf.
                                    If Data.PARUNCERT(i, 0) >= 0.01 AndAlso Data.PARUNCERT(i, 0) < 0.1 Then
                                        dgvr.Cells(5).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 0)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 0), 4), "0.0000"))
                                    ElseIf Data.PARUNCERT(i, 0) >= 0.1 AndAlso Data.PARUNCERT(i, 0) < 1 Then
                                        dgvr.Cells(5).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 0)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 0), 4), "0.000"))
                                    ElseIf Data.PARUNCERT(i, 0) >= 1 AndAlso Data.PARUNCERT(i, 0) < 10 Then
                                        dgvr.Cells(5).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 0)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 0), 4), "0.00"))
                                    Else
                                        dgvr.Cells(5).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 0)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 0), 4), "0.0"))
                                    End If
                                    If Data.PARUNCERT(i, 2) >= 0.01 AndAlso Data.PARUNCERT(i, 2) < 0.1 Then
                                        dgvr.Cells(6).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 2)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 2), 4), "0.0000"))
                                    ElseIf Data.PARUNCERT(i, 2) >= 0.1 AndAlso Data.PARUNCERT(i, 2) < 1 Then
                                        dgvr.Cells(6).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 2)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 2), 4), "0.000"))
                                    ElseIf Data.PARUNCERT(i, 2) >= 1 AndAlso Data.PARUNCERT(i, 2) < 10 Then
                                        dgvr.Cells(6).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 2)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 2), 4), "0.00"))
                                    Else
                                        dgvr.Cells(6).Value = IIf(Double.IsNaN(Data.PARUNCERT(i, 2)) = True, "", Format(Math.Round(Data.PARUNCERT(i, 2), 4), "0.0"))
                                    End If
                                Else
                                    ' All other fitted conductivity parameters show their limits
                                    ' with three decimals.
                                    dgvr.Cells(5).Value = Format(Data.PARUNCERT(i, 0), "0.000")
                                    dgvr.Cells(6).Value = Format(Data.PARUNCERT(i, 2), "0.000")
                                End If
                                '2.3.4 20.05.2019
                                If Data.IN_PARVECINI(i) <= Data.LOWBON(i) Then
                                    ' Here the starred limit is built from the raw bound number,
                                    ' so it uses the default number-to-text conversion rather than
                                    ' the column 3 format. For example, a lower bound of 0.00001
                                    ' gives 1E-05*.
                                    dgvr.Cells(5).Value = Data.LOWBON(i) & "*"
                                    With dgvr.Cells(2)
                                        .Value = .Value & "*"
                                    End With
                                End If
                                If Data.IN_PARVECINI(i) >= Data.UPBON(i) Then
                                    dgvr.Cells(6).Value = Data.UPBON(i) & "*"
                                    With dgvr.Cells(2)
                                        .Value = .Value & "*"
                                    End With
                                End If
                            End If
                        End If
                    End If
                    ' As in the retention grid, the scan stops at the first row carrying the
                    ' index.
                    Exit For
                End If
            Next
        Next

        'display Statistical Analysis

        Me.lblStatisticalAnalysis1.Text = "RMSE_TH"
        ' All fifteen captions get their text, but below only captions 1 to 3 and value labels 1,
        ' 2 and 13 are made visible.
        Me.lblStatisticalAnalysis2.Text = "RMSE_K"
        Me.lblStatisticalAnalysis3.Text = "AICc"
        Me.lblStatisticalAnalysis4.Text = "WSSQK"
        Me.lblStatisticalAnalysis5.Text = "WSSQ"
        Me.lblStatisticalAnalysis6.Text = "SSQTH"
        Me.lblStatisticalAnalysis7.Text = "SSQK"
        Me.lblStatisticalAnalysis8.Text = "RSQUARETH"
        Me.lblStatisticalAnalysis9.Text = "RSQUAREK"
        Me.lblStatisticalAnalysis10.Text = "ETH"
        Me.lblStatisticalAnalysis11.Text = "EK"
        Me.lblStatisticalAnalysis12.Text = "AIC"
        Me.lblStatisticalAnalysis13.Text = "AICc"
        Me.lblStatisticalAnalysis14.Text = "BIC"
        Me.lblStatisticalAnalysis15.Text = "KIC"

        Me.lblStatisticalAnalysis1.Visible = True
        Me.lblStatisticalAnalysis2.Visible = True
        Me.lblStatisticalAnalysis3.Visible = True
        Me.lblStatisticalAnalysis4.Visible = False
        Me.lblStatisticalAnalysis5.Visible = False
        Me.lblStatisticalAnalysis6.Visible = False
        Me.lblStatisticalAnalysis7.Visible = False
        Me.lblStatisticalAnalysis8.Visible = False
        Me.lblStatisticalAnalysis9.Visible = False
        Me.lblStatisticalAnalysis10.Visible = False
        Me.lblStatisticalAnalysis11.Visible = False
        Me.lblStatisticalAnalysis12.Visible = False
        Me.lblStatisticalAnalysis13.Visible = False
        Me.lblStatisticalAnalysis14.Visible = False
        Me.lblStatisticalAnalysis15.Visible = False

        Me.lblStatisticalAnalysisValue1.Visible = True
        Me.lblStatisticalAnalysisValue2.Visible = True
        Me.lblStatisticalAnalysisValue13.Visible = False
        Me.lblStatisticalAnalysisValue4.Visible = False
        Me.lblStatisticalAnalysisValue5.Visible = False
        Me.lblStatisticalAnalysisValue6.Visible = False
        Me.lblStatisticalAnalysisValue7.Visible = False
        Me.lblStatisticalAnalysisValue8.Visible = False
        Me.lblStatisticalAnalysisValue9.Visible = False
        Me.lblStatisticalAnalysisValue10.Visible = False
        Me.lblStatisticalAnalysisValue11.Visible = False
        Me.lblStatisticalAnalysisValue12.Visible = False
        Me.lblStatisticalAnalysisValue13.Visible = True
        Me.lblStatisticalAnalysisValue14.Visible = False
        Me.lblStatisticalAnalysisValue15.Visible = False

        Me.gbStatisticalAnalysis.Update()
        ' The group box is set to a fixed 56 pixels (4 × 14) on every refresh.
        Me.gbStatisticalAnalysis.Height = 4 * 14
        ' Without STATARR every value label is emptied, so no figures from an earlier fit remain.
        If Data.STATARR Is Nothing Then
            Me.lblStatisticalAnalysisValue1.Text = ""
            Me.lblStatisticalAnalysisValue2.Text = ""
            Me.lblStatisticalAnalysisValue13.Text = ""
            Me.lblStatisticalAnalysisValue4.Text = ""
            Me.lblStatisticalAnalysisValue5.Text = ""
            Me.lblStatisticalAnalysisValue6.Text = ""
            Me.lblStatisticalAnalysisValue7.Text = ""
            Me.lblStatisticalAnalysisValue8.Text = ""
            Me.lblStatisticalAnalysisValue9.Text = ""
            Me.lblStatisticalAnalysisValue10.Text = ""
            Me.lblStatisticalAnalysisValue11.Text = ""
            Me.lblStatisticalAnalysisValue12.Text = ""
            Me.lblStatisticalAnalysisValue133.Text = ""
            Me.lblStatisticalAnalysisValue14.Text = ""
            Me.lblStatisticalAnalysisValue15.Text = ""
        Else
            ' STATARR is read by position: element k feeds value label k + 1, except that element
            ' 2 goes to lblStatisticalAnalysisValue133 and element 12 to the visible
            ' lblStatisticalAnalysisValue13.
            Me.lblStatisticalAnalysisValue1.Text = Format(Math.Round(Data.STATARR(0), 4), "0.0000")
            Me.lblStatisticalAnalysisValue2.Text = Format(Math.Round(Data.STATARR(1), 4), "0.0000")
            Me.lblStatisticalAnalysisValue133.Text = Format(Math.Round(Data.STATARR(2), 4), "0.0000")
            Me.lblStatisticalAnalysisValue4.Text = Format(Math.Round(Data.STATARR(3), 4), "0.0000")
            Me.lblStatisticalAnalysisValue5.Text = Format(Math.Round(Data.STATARR(4), 4), "0.0000")
            Me.lblStatisticalAnalysisValue6.Text = Format(Math.Round(Data.STATARR(5), 4), "0.0000")
            Me.lblStatisticalAnalysisValue7.Text = Format(Math.Round(Data.STATARR(6), 4), "0.0000")
            Me.lblStatisticalAnalysisValue8.Text = Format(Math.Round(Data.STATARR(7), 4), "0.0000")
            Me.lblStatisticalAnalysisValue9.Text = Format(Math.Round(Data.STATARR(8), 4), "0.0000")
            Me.lblStatisticalAnalysisValue10.Text = Format(Math.Round(Data.STATARR(9), 4), "0.0000")
            Me.lblStatisticalAnalysisValue11.Text = Format(Math.Round(Data.STATARR(10), 4), "0.0000")
            Me.lblStatisticalAnalysisValue12.Text = Format(Math.Round(Data.STATARR(11), 4), "0.0000")
            ' This value is rounded to one decimal and then shown without decimals, e.g. 123.44
            ' becomes 123.4 and then 123.
            Me.lblStatisticalAnalysisValue13.Text = Format(Math.Round(Data.STATARR(12), 1), "0")
            Me.lblStatisticalAnalysisValue14.Text = Format(Math.Round(Data.STATARR(13), 4), "0.0000")
            Me.lblStatisticalAnalysisValue15.Text = Format(Math.Round(Data.STATARR(14), 4), "0.0000")
        End If
        'gbStatisticalAnalysis

        'CalWaterContent
        Me.lblWC60hPa.Text = Math.Round(CalWaterContent(Math.Log10(60), Data), 1) & " %"
        ' CalWaterContent takes the suction as a base-10 logarithm: log10(60) ≈ 1.78, log10(330) ≈
        ' 2.52, and 4.2 is passed directly. The 60 hPa label gets its " %" at once, while the
        ' other two stay bare numbers so they can be parsed below.
        Me.lblWC330hPa.Text = Math.Round(CalWaterContent(Math.Log10(330), Data), 1)
        Me.lblWCPWPhPa.Text = Math.Round(CalWaterContent(4.2, Data), 1)
        ' The difference is the 60 hPa content minus the content at 4.2, after stripping " %" from
        ' the first, e.g. 35.2 − 12.1 = 23.1 %. If either text is not numeric, the label shows
        ' Single.NaN as text. IsNumeric and CDbl read the text in the current culture, the same
        ' culture that turned the rounded numbers into text.
        If VB.IsNumeric(VB.Replace(Me.lblWC60hPa.Text, " %", "")) And VB.IsNumeric((Me.lblWCPWPhPa.Text)) Then
            Me.lblWCPAWhPa.Text = Math.Round(CDbl(VB.Replace(Me.lblWC60hPa.Text, " %", "")) - CDbl(Me.lblWCPWPhPa.Text), 1) & " %"
        Else
            Me.lblWCPAWhPa.Text = Single.NaN
        End If
        ' Same difference, starting from the 330 hPa content.
        If VB.IsNumeric(VB.Replace(Me.lblWC330hPa.Text, " %", "")) And VB.IsNumeric((Me.lblWCPWPhPa.Text)) Then
            Me.lblWCPAW2hPa.Text = Math.Round(CDbl(VB.Replace(Me.lblWC330hPa.Text, " %", "")) - CDbl(Me.lblWCPWPhPa.Text), 1) & " %"
        Else
            Me.lblWCPAW2hPa.Text = Single.NaN
        End If
        ' The suffix must come last, because the differences above parse these two labels and
        ' strip " %" only from the 60 hPa and 330 hPa texts, not from the text at 4.2.
        Me.lblWC330hPa.Text &= " %"
        Me.lblWCPWPhPa.Text &= " %"

    End Sub


#End Region
#End Region

End Class
