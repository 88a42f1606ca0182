' Fills the three second-set result charts (retention, conductivity and conductivity against water
' content) from a late-bound data object that holds either one dataset or an iteration over
' several, and then sets the axis ranges of both chart sets. Each chart uses fixed subsets: 0 for
' the HYDF rows, 1 for EVATH or EVAK or EVATHK points, 2 for the _MAN points, 3 and 4 for the
' AUTFUNCUNCERT bands and 5 for the WP4 points on the retention chart. Axis limits are set in
' stages, and later stages overwrite earlier ones, so the final limits come from the IN_PARVECINI,
' EVATH_MAX, EVAk_MAX and pF 5 steps near the end. All six charts are refreshed only after every
' value is written.
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.CompilerServices
Imports Microsoft.Office.Interop
Imports CTS
Imports HYPROP.FittingFunctions
Imports HYPROP.PhysicFunctions
Imports ClosedXML.Excel
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Data is typed Object, so every member access is late-bound; a HypropDataIteration is read
    ''' through its HypropData array, with datasets marked NotUseHYPROPData skipped and each kept
    ''' dataset drawn in Charts.ColorTable(k). Each chart is formatted with False before its data is
    ''' checked and with True only after PeData.Points has been set for the new data.
    ''' </summary>
    Public Sub Fitting_RefreshCharts(ByVal Data As Object)

        ' Smallest log10 suction among the single-dataset retention points; it starts at 0 and
        ' only decreases, so the retention minimum X set at the end is never above 0, and it stays
        ' 0 for an iteration.
        Dim FlowMinKEr As Single

        ' Same as FlowMinKEr, but for the conductivity points.
        Dim FlowMincon As Single

        Dim i As Integer
        Dim k As Integer

        Charts.FormatConductivityResultChart(Me.ConductivityResultCurve2, False)
        Charts.FormatRetentionResultChart(Me.RetentionResultCurve2, False)
        Charts.FormatKThetaResultChart(Me.KThetaResultCurve2, False)


        ' HYDF has four columns per row, so Length / 4 is its row count; EVATH has two, so Length
        ' / 2 is its row count. The point count is the larger of the two, so both subsets fit.
        If Not (Data.HYDF Is Nothing) AndAlso Not (Data.EVATH Is Nothing) Then

            Me.RetentionResultCurve2.PeData.Points = IIf(Data.HYDF.Length / 4 >= Data.EVATH.Length / 2, Data.HYDF.Length / 4, Data.EVATH.Length / 2)

            Charts.FormatRetentionResultChart(Me.RetentionResultCurve2, True)

            For i = 0 To Data.HYDF.Length / 4 - 1
                ' Column 0 is plotted as log10 on X; column 1 is multiplied by 100 on Y, for
                ' example 0.42 becomes 42.
                Me.RetentionResultCurve2.PeData.X(0, i) = Math.Log10(Data.HYDF(i, 0))
                Me.RetentionResultCurve2.PeData.Y(0, i) = Data.HYDF(i, 1) * 100
                Me.RetentionResultCurve2.PeColor.PointColors(0, i) = System.Drawing.Color.Black
            Next
        Else
            ' Without HYDF, subsets 0, 3 and 4 are overwritten with -99999, the value used
            ' throughout this method for slots that carry no data, across the current point count
            ' so that points from earlier data are not left in place.
            For i = 0 To Me.RetentionResultCurve2.PeData.Points - 1
                Me.RetentionResultCurve2.PeData.X(0, i) = -99999
                Me.RetentionResultCurve2.PeData.Y(0, i) = -99999

                Me.RetentionResultCurve2.PeData.X(3, i) = -99999
                Me.RetentionResultCurve2.PeData.Y(3, i) = -99999

                Me.RetentionResultCurve2.PeData.X(4, i) = -99999
                Me.RetentionResultCurve2.PeData.Y(4, i) = -99999
            Next
        End If


        FlowMinKEr = 0

        If Not (Data.EVATH Is Nothing) Then

            ' This enlarges the point count when it is smaller than the EVATH row count, which
            ' matters when HYDF was missing and Points was not set above.
            If Me.RetentionResultCurve2.PeData.Points < Data.EVATH.Length / 2 Then
                Me.RetentionResultCurve2.PeData.Points = Data.EVATH.Length / 2
            End If

            If TypeOf Data Is HypropDataIteration Then
                ' Points of all kept datasets are packed one after another into subset 1; count is
                ' the offset where the next dataset starts.
                Dim count As Integer = 0
                For k = 0 To Data.HypropData.Length - 1
                    If Data.HypropData(k).NotUseHYPROPData = False Then
                        For i = 0 To Data.HypropData(k).EVATH.Length / 2 - 1
                            ' The EVATH suction values are stored negative, so they are negated
                            ' before log10; for example -1000 is plotted at X = 3.
                            Me.RetentionResultCurve2.PeData.X(1, i + count) = Math.Log10(-Data.HypropData(k).EVATH(i, 0))
                            Me.RetentionResultCurve2.PeData.Y(1, i + count) = Data.HypropData(k).EVATH(i, 1) * 100
                            Me.RetentionResultCurve2.PeColor.PointColors(1, i + count) = Charts.ColorTable(k)
                        Next
                        ' After a For loop ends, i is one past its upper bound, which equals the
                        ' number of rows just written, so this advances the offset by that
                        ' dataset's row count.
                        count = count + i
                    End If
                Next

                ' Slots after the last packed point, up to Points, are set to -99999 so nothing
                ' from an earlier draw remains.
                For i = count To Me.RetentionResultCurve2.PeData.Points - 1
                    Me.RetentionResultCurve2.PeData.X(1, i) = -99999
                    Me.RetentionResultCurve2.PeData.Y(1, i) = -99999
                Next
            Else

                For i = 0 To Data.EVATH.Length / 2 - 1
                    Me.RetentionResultCurve2.PeData.X(1, i) = Math.Log10(-Data.EVATH(i, 0))
                    Me.RetentionResultCurve2.PeData.Y(1, i) = Data.EVATH(i, 1) * 100
                    Me.RetentionResultCurve2.PeColor.PointColors(1, i) = Charts.ColorTable(0)
                    If FlowMinKEr > Math.Log10(-Data.EVATH(i, 0)) Then FlowMinKEr = Math.Log10(-Data.EVATH(i, 0))
                Next

                ' Starting at i reuses the value the previous loop left behind, which is the EVATH
                ' row count, so only the slots after the real points are set to -99999.
                For i = i To Me.RetentionResultCurve2.PeData.Points - 1
                    Me.RetentionResultCurve2.PeData.X(1, i) = -99999
                    Me.RetentionResultCurve2.PeData.Y(1, i) = -99999
                Next
            End If
        End If


        If Not (Data.EVATH_MAN Is Nothing) OrElse Not (Data.EVATH_WP4 Is Nothing) Then

            If TypeOf Data Is HypropDataIteration Then
                ' In an iteration, the per-dataset _MAN arrays are packed into subset 2 with the
                ' same offset scheme. A dataset whose own array is Nothing adds no rows and does
                ' not move the offset.
                If Not (Data.EVATH_MAN Is Nothing) Then
                    Dim count As Integer = 0
                    For k = 0 To Data.HypropData.Length - 1
                        If Data.HypropData(k).NotUseHYPROPData = False Then
                            If Data.HypropData(k).EVATH_MAN IsNot Nothing Then
                                ' _MAN arrays have three columns, so Length / 3 is the row count;
                                ' columns 0 and 1 are plotted as stored, without log10 or scaling.
                                For i = 0 To Data.HypropData(k).EVATH_MAN.Length / 3 - 1
                                    Me.RetentionResultCurve2.PeData.X(2, i + count) = Data.HypropData(k).EVATH_MAN(i, 0)
                                    Me.RetentionResultCurve2.PeData.Y(2, i + count) = Data.HypropData(k).EVATH_MAN(i, 1)
                                    Me.RetentionResultCurve2.PeColor.PointColors(2, i + count) = Charts.ColorTable(k)
                                Next
                                count = count + i
                            End If
                        End If
                    Next

                    For i = count To Me.RetentionResultCurve2.PeData.Points - 1
                        Me.RetentionResultCurve2.PeData.X(2, i) = -99999
                        Me.RetentionResultCurve2.PeData.Y(2, i) = -99999
                    Next
                End If


                If Not (Data.EVATH_WP4 Is Nothing) Then
                    Dim count As Integer = 0
                    For k = 0 To Data.HypropData.Length - 1
                        If Data.HypropData(k).NotUseHYPROPData = False Then
                            If Data.HypropData(k).EVATH_WP4 IsNot Nothing Then
                                ' WP4 rows are walked by GetUpperBound(0) because the array has
                                ' more columns than the two that are read. A row is plotted only
                                ' when both column 0 and column 6 are numeric and neither holds
                                ' the text "n. def."; otherwise its slot is set to -99999 but
                                ' still counted.
                                For i = 0 To Data.HypropData(k).EVATH_WP4.GetUpperBound(0)
                                    If IsNumeric(Data.HypropData(k).EVATH_WP4(i, 0)) AndAlso IsNumeric(Data.HypropData(k).EVATH_WP4(i, 6)) AndAlso Data.HypropData(k).EVATH_WP4(i, 0).ToString <> "n. def." AndAlso Data.HypropData(k).EVATH_WP4(i, 6).ToString <> "n. def." Then
                                        Me.RetentionResultCurve2.PeData.X(5, i + count) = Data.HypropData(k).EVATH_WP4(i, 0)
                                        Me.RetentionResultCurve2.PeData.Y(5, i + count) = Data.HypropData(k).EVATH_WP4(i, 6)
                                        Me.RetentionResultCurve2.PeColor.PointColors(5, i + count) = Charts.ColorTable(k)
                                    Else
                                        Me.RetentionResultCurve2.PeData.X(5, i + count) = -99999
                                        Me.RetentionResultCurve2.PeData.Y(5, i + count) = -99999
                                    End If
                                Next
                                ' i is GetUpperBound(0) + 1 here, the full WP4 row count, because
                                ' rows set to -99999 also use a slot.
                                count = count + i
                            End If
                        End If
                    Next
                End If
            Else
                If Not (Data.EVATH_MAN Is Nothing) Then
                    ' In the single-dataset case, the _MAN X values can also lower FlowMinKEr, so
                    ' manual points can widen the retention X axis to the left.
                    For i = 0 To Data.EVATH_MAN.Length / 3 - 1
                        Me.RetentionResultCurve2.PeData.X(2, i) = Data.EVATH_MAN(i, 0)
                        Me.RetentionResultCurve2.PeData.Y(2, i) = Data.EVATH_MAN(i, 1)
                        Me.RetentionResultCurve2.PeColor.PointColors(2, i) = Charts.ColorTable(0)
                        If FlowMinKEr > Data.EVATH_MAN(i, 0) Then FlowMinKEr = Data.EVATH_MAN(i, 0)
                    Next

                End If

                If Not (Data.EVATH_WP4 Is Nothing) Then
                    ' This CType assumes Data is a HypropData when it is not an iteration; any
                    ' other type reaching this branch with WP4 data would make the cast throw.
                    For i = 0 To CType(Data, HypropData).EVATH_WP4.GetUpperBound(0)
                        ' Unlike the iteration branch, this checks only IsNumeric and not the "n.
                        ' def." text.
                        If IsNumeric(Data.EVATH_WP4(i, 0)) AndAlso IsNumeric(Data.EVATH_WP4(i, 6)) Then
                            Me.RetentionResultCurve2.PeData.X(5, i) = Data.EVATH_WP4(i, 0)
                            Me.RetentionResultCurve2.PeData.Y(5, i) = Data.EVATH_WP4(i, 6)
                            Me.RetentionResultCurve2.PeColor.PointColors(5, i) = Charts.ColorTable(0)
                        Else
                            Me.RetentionResultCurve2.PeData.X(5, i) = -99999
                            Me.RetentionResultCurve2.PeData.Y(5, i) = -99999
                        End If
                    Next

                    ' Slots after the last WP4 row are set to -99999 up to the current point
                    ' count.
                    For i = CType(Data, HypropData).EVATH_WP4.GetUpperBound(0) + 1 To Me.RetentionResultCurve2.PeData.Points - 1
                        Me.RetentionResultCurve2.PeData.X(5, i) = -99999
                        Me.RetentionResultCurve2.PeData.Y(5, i) = -99999
                    Next
                Else
                    ' Without WP4 data, all of subset 5 is set to -99999 so earlier WP4 points
                    ' disappear.
                    For i = 0 To Me.RetentionResultCurve2.PeData.Points - 1
                        Me.RetentionResultCurve2.PeData.X(5, i) = -99999
                        Me.RetentionResultCurve2.PeData.Y(5, i) = -99999
                    Next
                End If
            End If
        End If

        If Not (Data.HYDF Is Nothing) Then
            If Not (Data.EVAK Is Nothing) Then
                ' The conductivity point count is the larger of the HYDF and EVAK row counts, or
                ' only the HYDF row count when there is no EVAK.
                Me.ConductivityResultCurve2.PeData.Points = IIf(Data.HYDF.Length / 4 >= Data.EVAK.Length / 2, Data.HYDF.Length / 4, Data.EVAK.Length / 2)
            Else
                Me.ConductivityResultCurve2.PeData.Points = Data.HYDF.Length / 4
            End If

            Charts.FormatConductivityResultChart(Me.ConductivityResultCurve2, True)

            For i = 0 To Data.HYDF.Length / 4 - 1
                ' Column 2 is the conductivity. log10 gives negative infinity for 0 and NaN for a
                ' negative value, so such a row is set to -99999 instead of being plotted; for
                ' example K = 0 becomes -99999 while K = 0.01 is plotted at Y = -2.
                If Math.Log10(Data.HYDF(i, 2)) = Double.NegativeInfinity Or Double.IsNaN(Math.Log10(Data.HYDF(i, 2))) Then
                    Me.ConductivityResultCurve2.PeData.X(0, i) = -99999
                    Me.ConductivityResultCurve2.PeData.Y(0, i) = -99999
                Else
                    Me.ConductivityResultCurve2.PeData.X(0, i) = Math.Log10(Data.HYDF(i, 0))
                    Me.ConductivityResultCurve2.PeData.Y(0, i) = Math.Log10(Data.HYDF(i, 2))
                    Me.ConductivityResultCurve2.PeColor.PointColors(0, i) = System.Drawing.Color.Black
                End If

            Next
        Else
            ' Without HYDF, the fitted curve and both uncertainty subsets of the conductivity
            ' chart are set to -99999.
            For i = 0 To Me.ConductivityResultCurve2.PeData.Points - 1
                Me.ConductivityResultCurve2.PeData.X(0, i) = -99999
                Me.ConductivityResultCurve2.PeData.Y(0, i) = -99999

                Me.ConductivityResultCurve2.PeData.X(3, i) = -99999
                Me.ConductivityResultCurve2.PeData.Y(3, i) = -99999

                Me.ConductivityResultCurve2.PeData.X(4, i) = -99999
                Me.ConductivityResultCurve2.PeData.Y(4, i) = -99999
            Next
        End If

        FlowMincon = 0

        If Not (Data.EVAK Is Nothing) Then

            ' This enlarges the conductivity point count for EVAK in the same way as for EVATH on
            ' the retention chart.
            If Me.ConductivityResultCurve2.PeData.Points < Data.EVAK.Length / 2 Then
                Me.ConductivityResultCurve2.PeData.Points = Data.EVAK.Length / 2
            End If

            If TypeOf Data Is HypropDataIteration Then
                Dim count As Integer = 0
                For k = 0 To Data.HypropData.Length - 1

                    If Data.HypropData(k).NotUseHYPROPData = False Then
                        For i = 0 To Data.HypropData(k).EVAK.Length / 2 - 1
                            ' As with EVATH, the EVAK suction is stored negative and negated
                            ' before log10, and the conductivity in column 1 is also plotted as
                            ' log10.
                            Me.ConductivityResultCurve2.PeData.X(1, i + count) = Math.Log10(-Data.HypropData(k).EVAK(i, 0))
                            Me.ConductivityResultCurve2.PeData.Y(1, i + count) = Math.Log10(Data.HypropData(k).EVAK(i, 1))
                            Me.ConductivityResultCurve2.PeColor.PointColors(1, i + count) = Charts.ColorTable(k)
                        Next
                        count = count + i
                    End If
                Next
                ' This sets the slots after the packed EVAK points to -99999.
                For i = count To Me.ConductivityResultCurve2.PeData.Points - 1
                    Me.ConductivityResultCurve2.PeData.X(1, i) = -99999
                    Me.ConductivityResultCurve2.PeData.Y(1, i) = -99999
                Next
            Else
                For i = 0 To Data.EVAK.Length / 2 - 1
                    Me.ConductivityResultCurve2.PeData.X(1, i) = Math.Log10(-Data.EVAK(i, 0))
                    If FlowMincon > Math.Log10(-Data.EVAK(i, 0)) Then FlowMincon = Math.Log10(-Data.EVAK(i, 0))
                    Me.ConductivityResultCurve2.PeData.Y(1, i) = Math.Log10(Data.EVAK(i, 1))
                    Me.ConductivityResultCurve2.PeColor.PointColors(1, i) = Charts.ColorTable(0)
                Next
                ' i continues from the EVAK row count left by the loop above, so only the slots
                ' after the measured points are set to -99999.
                For i = i To Me.ConductivityResultCurve2.PeData.Points - 1
                    Me.ConductivityResultCurve2.PeData.X(1, i) = -99999
                    Me.ConductivityResultCurve2.PeData.Y(1, i) = -99999
                Next
            End If
        End If

        If Not (Data.EVAK_MAN Is Nothing) Then

            ' Manual conductivity points are packed into subset 2 per dataset, and datasets
            ' without EVAK_MAN are skipped without moving the offset.
            If TypeOf Data Is HypropDataIteration Then
                Dim count As Integer = 0
                For k = 0 To Data.HypropData.Length - 1
                    If Data.HypropData(k).NotUseHYPROPData = False Then
                        If Data.HypropData(k).EVAK_MAN Is Nothing = False Then
                            For i = 0 To Data.HypropData(k).EVAK_MAN.Length / 3 - 1
                                Me.ConductivityResultCurve2.PeData.X(2, i + count) = Data.HypropData(k).EVAK_MAN(i, 0)
                                Me.ConductivityResultCurve2.PeData.Y(2, i + count) = Data.HypropData(k).EVAK_MAN(i, 1)
                                Me.ConductivityResultCurve2.PeColor.PointColors(2, i + count) = Charts.ColorTable(k)
                            Next
                            count = count + i
                        End If
                    End If
                Next

                For i = count To Me.ConductivityResultCurve2.PeData.Points - 1
                    Me.ConductivityResultCurve2.PeData.X(2, i) = -99999
                    Me.ConductivityResultCurve2.PeData.Y(2, i) = -99999
                Next
            Else
                ' In the single-dataset case, the manual conductivity X values can lower
                ' FlowMincon; no -99999 fill follows this loop.
                For i = 0 To Data.EVAK_MAN.Length / 3 - 1
                    Me.ConductivityResultCurve2.PeData.X(2, i) = Data.EVAK_MAN(i, 0)
                    If FlowMincon > Data.EVAK_MAN(i, 0) Then FlowMincon = Data.EVAK_MAN(i, 0)
                    Me.ConductivityResultCurve2.PeData.Y(2, i) = Data.EVAK_MAN(i, 1)
                    Me.ConductivityResultCurve2.PeColor.PointColors(2, i) = Charts.ColorTable(0)
                Next
            End If
        End If

        ' The K(theta) chart needs HYDF, EVATH and EVATHK together; if any is missing, its fitted
        ' curve and uncertainty subsets are set to -99999 instead.
        If Not (Data.HYDF Is Nothing) AndAlso Not (Data.EVATH Is Nothing) AndAlso Not (Data.EVATHK Is Nothing) Then
            If Not (Data.EVATHK Is Nothing) Then
                Me.KThetaResultCurve2.PeData.Points = IIf(Data.HYDF.Length / 4 >= Data.EVATHK.Length / 2, Data.HYDF.Length / 4, Data.EVATHK.Length / 2)
            Else
                Me.KThetaResultCurve2.PeData.Points = Data.HYDF.Length / 4
            End If

            Charts.FormatKThetaResultChart(Me.KThetaResultCurve2, True)

            For i = 0 To Data.HYDF.Length / 4 - 1
                If Math.Log10(Data.HYDF(i, 2)) = Double.NegativeInfinity Or Double.IsNaN(Math.Log10(Data.HYDF(i, 2))) Then
                    Me.KThetaResultCurve2.PeData.X(0, i) = -99999
                    Me.KThetaResultCurve2.PeData.Y(0, i) = -99999
                Else
                    ' On this chart X is the water content ×100 from HYDF column 1 and Y is log10
                    ' of the conductivity. Rows with zero or negative conductivity are set to
                    ' -99999, as on the conductivity chart.
                    Me.KThetaResultCurve2.PeData.X(0, i) = Data.HYDF(i, 1) * 100
                    Me.KThetaResultCurve2.PeData.Y(0, i) = Math.Log10(Data.HYDF(i, 2))
                    Me.KThetaResultCurve2.PeColor.PointColors(0, i) = System.Drawing.Color.Black
                End If

            Next
        Else
            For i = 0 To Me.KThetaResultCurve2.PeData.Points - 1
                Me.KThetaResultCurve2.PeData.X(0, i) = -99999
                Me.KThetaResultCurve2.PeData.Y(0, i) = -99999

                Me.KThetaResultCurve2.PeData.X(3, i) = -99999
                Me.KThetaResultCurve2.PeData.Y(3, i) = -99999

                Me.KThetaResultCurve2.PeData.X(4, i) = -99999
                Me.KThetaResultCurve2.PeData.Y(4, i) = -99999
            Next

        End If

        If Not (Data.EVATHK Is Nothing) Then
            If TypeOf Data Is HypropDataIteration Then
                Dim count As Integer = 0
                For k = 0 To Data.HypropData.Length - 1
                    If Data.HypropData(k).NotUseHYPROPData = False Then
                        For i = 0 To Data.HypropData(k).EVATHK.Length / 2 - 1
                            ' EVATHK column 0 is already on the water content scale and is plotted
                            ' as stored; only column 1 goes through log10.
                            Me.KThetaResultCurve2.PeData.X(1, i + count) = Data.HypropData(k).EVATHK(i, 0)
                            Me.KThetaResultCurve2.PeData.Y(1, i + count) = Math.Log10(Data.HypropData(k).EVATHK(i, 1))
                            Me.KThetaResultCurve2.PeColor.PointColors(1, i + count) = Charts.ColorTable(k)
                        Next
                        count = count + i
                    End If
                Next

                ' This sets the slots after the packed EVATHK points to -99999.
                For i = count To Me.KThetaResultCurve2.PeData.Points - 1
                    Me.KThetaResultCurve2.PeData.X(1, i) = -99999
                    Me.KThetaResultCurve2.PeData.Y(1, i) = -99999
                Next

            Else
                For i = 0 To Data.EVATHK.Length / 2 - 1
                    Me.KThetaResultCurve2.PeData.X(1, i) = Data.EVATHK(i, 0)
                    Me.KThetaResultCurve2.PeData.Y(1, i) = Math.Log10(Data.EVATHK(i, 1))
                    Me.KThetaResultCurve2.PeColor.PointColors(1, i) = Charts.ColorTable(0)
                Next

                ' i carries the EVATHK row count over from the loop above, so only the slots after
                ' the measured points are set to -99999.
                For i = i To Me.KThetaResultCurve2.PeData.Points - 1
                    Me.KThetaResultCurve2.PeData.X(1, i) = -99999
                    Me.KThetaResultCurve2.PeData.Y(1, i) = -99999
                Next

            End If
        End If

        ' AUTFUNCUNCERT has seven columns per row. Column 0 is the X for the retention and
        ' conductivity bands, columns 2 and 3 bound the water content (×100), and columns 5 and 6
        ' bound the conductivity. The bands are written only when ShowAUTFUNCUNCERT is set;
        ' otherwise subsets 3 and 4 keep what they held.
        If (Not Data.AUTFUNCUNCERT Is Nothing) AndAlso Data.ShowAUTFUNCUNCERT Then

            For i = 0 To Data.AUTFUNCUNCERT.Length / 7 - 1
                Me.RetentionResultCurve2.PeData.X(3, i) = Data.AUTFUNCUNCERT(i, 0)
                Me.RetentionResultCurve2.PeData.Y(3, i) = Data.AUTFUNCUNCERT(i, 2) * 100
                Me.RetentionResultCurve2.PeData.X(4, i) = Data.AUTFUNCUNCERT(i, 0)
                Me.RetentionResultCurve2.PeData.Y(4, i) = Data.AUTFUNCUNCERT(i, 3) * 100

                Me.ConductivityResultCurve2.PeData.X(3, i) = Data.AUTFUNCUNCERT(i, 0)
                Me.ConductivityResultCurve2.PeData.Y(3, i) = Data.AUTFUNCUNCERT(i, 5)
                Me.ConductivityResultCurve2.PeData.X(4, i) = Data.AUTFUNCUNCERT(i, 0)
                Me.ConductivityResultCurve2.PeData.Y(4, i) = Data.AUTFUNCUNCERT(i, 6)

                ' On the K(theta) chart, the water content bounds become X and are paired
                ' crosswise: the column 2 bound with the column 6 conductivity, and the column 3
                ' bound with column 5.
                Me.KThetaResultCurve2.PeData.X(3, i) = Data.AUTFUNCUNCERT(i, 2) * 100
                Me.KThetaResultCurve2.PeData.Y(3, i) = Data.AUTFUNCUNCERT(i, 6)
                Me.KThetaResultCurve2.PeData.X(4, i) = Data.AUTFUNCUNCERT(i, 3) * 100
                Me.KThetaResultCurve2.PeData.Y(4, i) = Data.AUTFUNCUNCERT(i, 5)
            Next

        End If

        If Not Data.HYDF Is Nothing Then
            ' The Y maximum comes from log10 of the first HYDF conductivity: below 1 it becomes 1,
            ' below 5 it becomes 5, otherwise the value itself. For example K = 1000 gives 3, so
            ' the maximum is 5.
            If Math.Log10(Data.HYDF(0, 2)) < 1 Then
                Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxY = 1
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY = 1
            ElseIf Math.Log10(Data.HYDF(0, 2)) < 5 Then
                Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxY = 5
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY = 5
            Else
                Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxY = Math.Log10(Data.HYDF(0, 2))
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY = Math.Log10(Data.HYDF(0, 2))
            End If

            ' The Y minimum comes from the last HYDF row: above -5 it becomes -5, below -15 it
            ' becomes -15, otherwise the value itself. For example log10 K = -9.3 is used as it
            ' stands.
            If Math.Log10(Data.HYDF(Data.HYDF.Length / 4 - 1, 2)) > -5 Then
                Me.KThetaResultCurve2.PeGrid.Configure.ManualMinY = -5
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY = -5
            ElseIf Math.Log10(Data.HYDF(Data.HYDF.Length / 4 - 1, 2)) < -15 Then
                Me.KThetaResultCurve2.PeGrid.Configure.ManualMinY = -15
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY = -15
            Else
                Me.KThetaResultCurve2.PeGrid.Configure.ManualMinY = Math.Log10(Data.HYDF(Data.HYDF.Length / 4 - 1, 2))
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY = Math.Log10(Data.HYDF(Data.HYDF.Length / 4 - 1, 2))
            End If

            ' The statistics, correlation, field capacity and parameter uncertainty controls are
            ' shown only when HYDF exists, while cmdFitting2 is shown only when it does not. The
            ' menu item's Top is moved between 113 and 61 together with this toggle.
            Me.gbStatisticalAnalysis.Visible = True
            Me.cmdCorrelationMatrix.Visible = True
            Me.gbFieldCapacity.Visible = True
            Me.cmdPARUNCERT.Visible = True
            Me.cmdFitting2.Visible = False
            Me.mnuOptimizationparameterFitting2.Top = 113
        Else
            Me.gbStatisticalAnalysis.Visible = False
            Me.cmdCorrelationMatrix.Visible = False
            Me.gbFieldCapacity.Visible = False
            Me.cmdPARUNCERT.Visible = False
            Me.cmdFitting2.Visible = True
            Me.mnuOptimizationparameterFitting2.Top = 61
        End If

        ' For an iteration or a FittingData, limits are computed from the plotted measured subsets
        ' 1 and 2, starting from the seed ranges placed in minmax; any other type copies its
        ' limits from the first chart set.
        If TypeOf Data Is HypropDataIteration Or TypeOf Data Is FittingData Then
            Dim minmax As Charts.MinMax

            minmax.xMin = 0
            minmax.xMax = 4.8

            minmax.yMin = 5
            minmax.yMax = 98

            minmax = Charts.GetMinMax(Me.RetentionResultCurve2, {1, 2}, minmax)

            ' An X maximum up to 4.8 gives a fixed axis end of 5; a larger one is padded by 0.2
            ' and rounded up, for example 5.3 becomes Ceiling(5.5) = 6.
            If minmax.xMax <= 4.8F Then
                Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX = 5
            Else
                Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX = Math.Ceiling(minmax.xMax + 0.2)
            End If
            ' The water content range is padded 5 below and 2 above, for example yMin 12.4 gives 7
            ' and yMax 45.3 gives 48.
            Me.RetentionResultCurve2.PeGrid.Configure.ManualMinY = Math.Truncate(minmax.yMin - 5)
            Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxY = Math.Ceiling(minmax.yMax + 2)

            ' The K(theta) X axis is water content, so it takes the retention Y limits just
            ' computed.
            Me.KThetaResultCurve2.PeGrid.Configure.ManualMinX = Me.RetentionResultCurve2.PeGrid.Configure.ManualMinY
            Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxX = Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxY


            minmax.xMin = 0
            minmax.xMax = 4.8

            ' This seed has yMin above yMax; it is passed into Charts.GetMinMax as the starting
            ' range for the conductivity subsets.
            minmax.yMin = 3.01
            minmax.yMax = -6.01

            minmax = Charts.GetMinMax(Me.ConductivityResultCurve2, {1, 2}, minmax)

            ' The log conductivity range is padded 2 below and 1 above before rounding; for
            ' example yMin -7.4 gives Truncate(-9.4) = -9.
            Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY = Math.Truncate(minmax.yMin - 2)
            Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY = Math.Ceiling(minmax.yMax + 1)

            If minmax.xMax <= 4.8F Then
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX = 5
            Else
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX = Math.Ceiling(minmax.xMax + 0.2)
            End If

            ' The retention and conductivity charts share one suction axis, so both take the
            ' larger of their two X maxima.
            If Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX > Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX Then
                Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX = Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX
            Else
                Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX = Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX
            End If


            ' The K(theta) Y axis is log conductivity, so it takes the conductivity chart's
            ' limits.
            Me.KThetaResultCurve2.PeGrid.Configure.ManualMinY = Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY
            Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxY = Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY


        Else
            Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX = Me.RetentionResultCurve1.PeGrid.Configure.ManualMaxX
            Me.RetentionResultCurve2.PeGrid.Configure.ManualMinY = Me.RetentionResultCurve1.PeGrid.Configure.ManualMinY
            Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxY = Me.RetentionResultCurve1.PeGrid.Configure.ManualMaxY

            Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX = Me.ConductivityResultCurve1.PeGrid.Configure.ManualMaxX
            Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY = Me.ConductivityResultCurve1.PeGrid.Configure.ManualMinY
            Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY = Me.ConductivityResultCurve1.PeGrid.Configure.ManualMaxY

            Me.KThetaResultCurve2.PeGrid.Configure.ManualMinY = Me.KThetaResultCurve1.PeGrid.Configure.ManualMinY
            Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxY = Me.KThetaResultCurve1.PeGrid.Configure.ManualMaxY

            Me.KThetaResultCurve2.PeGrid.Configure.ManualMinX = Me.KThetaResultCurve1.PeGrid.Configure.ManualMinX
            Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxX = Me.KThetaResultCurve1.PeGrid.Configure.ManualMaxX
        End If

        Dim hf1min As Double


        ' When IN_PARVECINI has a seventh entry that is neither NaN nor 0, it sets the suction X
        ' maximum of both chart sets to log10 of that value rounded to one decimal, for example
        ' 1e6 gives 6.0. The GoTo then skips the default of 6.9 that is used otherwise.
        If Data.IN_PARVECINI.length >= 7 Then
            If Not Double.IsNaN(Data.IN_PARVECINI(6)) Then
                If Data.IN_PARVECINI(6) <> 0 Then
                    Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX = Math.Round(Math.Log10(Data.IN_PARVECINI(6)), 1)
                    Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX = Math.Round(Math.Log10(Data.IN_PARVECINI(6)), 1)
                    Me.RetentionResultCurve1.PeGrid.Configure.ManualMaxX = Math.Round(Math.Log10(Data.IN_PARVECINI(6)), 1)
                    Me.ConductivityResultCurve1.PeGrid.Configure.ManualMaxX = Math.Round(Math.Log10(Data.IN_PARVECINI(6)), 1)
                    GoTo CMaxXValueDone
                End If
            End If
        End If

        Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxX = 6.9
        Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxX = 6.9
        Me.RetentionResultCurve1.PeGrid.Configure.ManualMaxX = 6.9
        Me.ConductivityResultCurve1.PeGrid.Configure.ManualMaxX = 6.9
CMaxXValueDone:


        ' hf1min begins as IN_PARVECINI(3) ×100 when that entry exists and is not NaN, is raised
        ' to EVATH_MAX ×100 when that is larger, and falls back to 100 when it is still 0.
        hf1min = 0
        If Data.IN_PARVECINI.length >= 4 Then
            If Not Double.IsNaN(Data.IN_PARVECINI(3)) Then
                hf1min = Data.IN_PARVECINI(3) * 100
            End If
        End If


        If Not Double.IsNaN(Data.EVATH_MAX) Then
            If hf1min < Data.EVATH_MAX * 100 Then
                hf1min = Data.EVATH_MAX * 100
            End If
        End If

        If hf1min = 0 Then
            hf1min = 100
        End If

        ' The water content axis ends one above the rounded-up hf1min, for example 0.452 gives
        ' 45.2, then 46, then 47. The same limit is set as the retention Y maximum and the
        ' K(theta) X maximum in both chart sets.
        Me.RetentionResultCurve2.PeGrid.Configure.ManualMaxY = Math.Ceiling(hf1min) + 1
        Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxX = Math.Ceiling(hf1min) + 1

        Me.RetentionResultCurve1.PeGrid.Configure.ManualMaxY = Math.Ceiling(hf1min) + 1
        Me.KThetaResultCurve1.PeGrid.Configure.ManualMaxX = Math.Ceiling(hf1min) + 1

        Me.RetentionResultCurve2.PeGrid.Configure.ManualMinY = 0
        Me.KThetaResultCurve2.PeGrid.Configure.ManualMinX = 0

        ' kMax is IN_PARVECINI(4) when that entry exists and is not NaN, raised to EVAk_MAX when
        ' that is larger.
        Dim kMax As Double
        kMax = 0
        If Data.IN_PARVECINI.length >= 5 Then
            If Not Double.IsNaN(Data.IN_PARVECINI(4)) Then
                kMax = Data.IN_PARVECINI(4)
            End If
        End If

        If Not Double.IsNaN(Data.EVAk_MAX) Then
            If kMax < Data.EVAk_MAX Then
                kMax = Data.EVAk_MAX
            End If
        End If


        If Not (Data.HYDF Is Nothing) Then
            Dim logKAtPF5 As Double
            ' This finds log10 K at pF 5, where log10 of the HYDF suction equals 5. It takes an
            ' exact row when one exists; otherwise it interpolates linearly in log-log space
            ' between the two rows around pF 5. If no row reaches pF 5, the value stays at the
            ' Double default of 0.
            For i = 0 To Data.HYDF.Length / 4 - 1
                If Math.Log10(Data.HYDF(i, 0)) = 5 Then
                    logKAtPF5 = Math.Log10(Data.HYDF(i, 2))
                    Exit For
                ElseIf i + 1 <= Data.HYDF.Length / 4 - 1 Then
                    If Math.Log10(Data.HYDF(i + 1, 0)) = 5 Then
                        logKAtPF5 = Math.Log10(Data.HYDF(i + 1, 2))
                        Exit For
                    ElseIf Math.Log10(Data.HYDF(i, 0)) < 5 AndAlso Math.Log10(Data.HYDF(i + 1, 0)) > 5 Then
                        Dim an As Single
                        ' an is the slope and an2 the intercept of the line through the two rows;
                        ' for example (4.8, -6) and (5.2, -8) give an = -5 and an2 = 18, so the
                        ' value at 5 is -7. The result is rounded to three decimals through Format
                        ' and converted back to Double.
                        an = Math.Log10(Data.HYDF(i, 2)) - Math.Log10(Data.HYDF(i + 1, 2))
                        an = an / (Math.Log10(Data.HYDF(i, 0)) - Math.Log10(Data.HYDF(i + 1, 0)))
                        Dim an2 As Single
                        an2 = Math.Log10(Data.HYDF(i, 2)) - an * Math.Log10(Data.HYDF(i, 0))
                        logKAtPF5 = Format(an * 5 + an2, "#0.000")
                        Exit For
                    End If
                End If
            Next

            ' The conductivity Y minimum of both chart sets is log10 K at pF 5 less 0.1, truncated
            ' toward zero, so -7 gives Truncate(-7.1) = -7 and -7.3 gives Truncate(-7.4) = -7.
            Me.ConductivityResultCurve1.PeGrid.Configure.ManualMinY = Math.Truncate(logKAtPF5 - 0.1)
            Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinY = Math.Truncate(logKAtPF5 - 0.1)
        End If

        If hf1min = 0 Then kMax = 0

        ' The suction X minima come from the smallest single-dataset log suctions found above,
        ' truncated toward zero, for example -1.6 becomes -1.
        Me.RetentionResultCurve2.PeGrid.Configure.ManualMinX = Math.Truncate(FlowMinKEr)
        Me.ConductivityResultCurve2.PeGrid.Configure.ManualMinX = Math.Truncate(FlowMincon)
        Me.RetentionResultCurve1.PeGrid.Configure.ManualMinX = Math.Truncate(FlowMinKEr)
        Me.ConductivityResultCurve1.PeGrid.Configure.ManualMinX = Math.Truncate(FlowMincon)
        ' The conductivity Y maximum is log10 of kMax plus 0.1, rounded up; the 0.1 leaves room
        ' above a value that sits exactly on a decade, for example 100 gives Ceiling(2.1) = 3 and
        ' 250 gives Ceiling(2.498) = 3.
        Me.ConductivityResultCurve1.PeGrid.Configure.ManualMaxY = Math.Ceiling(Math.Log10(kMax) + 0.1)
        Me.ConductivityResultCurve2.PeGrid.Configure.ManualMaxY = Math.Ceiling(Math.Log10(kMax) + 0.1)
        Me.KThetaResultCurve2.PeGrid.Configure.ManualMaxY = Math.Ceiling(Math.Log10(kMax) + 0.1)
        Me.KThetaResultCurve1.PeGrid.Configure.ManualMaxY = Math.Ceiling(Math.Log10(kMax) + 0.1)

        ' The first chart set is refreshed as well, because its axis limits were changed above.
        Me.RetentionResultCurve1.Refresh()
        Me.ConductivityResultCurve1.Refresh()
        Me.KThetaResultCurve1.Refresh()
        Me.RetentionResultCurve2.Refresh()
        Me.ConductivityResultCurve2.Refresh()
        Me.KThetaResultCurve2.Refresh()
    End Sub

End Class
