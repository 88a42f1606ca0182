' Fills the retention, conductivity and K-versus-theta result charts from an evaluation data
' object and sets their axis ranges. Data is untyped, so its members EVATH, EVATH_MAN, EVATH_WP4,
' EVAK and EVAK_MAN are reached by late binding, and a derived EVATHK array is written back onto
' it. Nothing beyond formatting happens when EVATH is Nothing. The charts depend on each other in
' order: the K-theta X range copies the retention Y range, its Y range copies the conductivity Y
' range, and the retention and conductivity X maxima are made equal before all three charts are
' refreshed.
Partial Public Class frmMain

    Public Sub Evaluation_RefreshCharts(ByVal Data)

        Dim c As Integer

        Dim myMinMax As Charts.MinMax

        ' Formate Charts -> Titel um daten anzupassen
        Charts.FormatConductivityResultChart(ConductivityResultCurve1, False)
        Charts.FormatRetentionResultChart(RetentionResultCurve1, False)
        Charts.FormatKThetaResultChart(KThetaResultCurve1, False)

        ' Formatting has already run, so with no retention data the charts are left formatted but
        ' without new points.
        If Data.EVATH Is Nothing Then Exit Sub

        'Berechnung ChartPunkte
        If Data.EVATH_MAN Is Nothing AndAlso Not Data.EVATH Is Nothing Then
            ' EVATH has two columns, so Length / 2 is its row count; EVATH_MAN has three columns,
            ' hence Length / 3 below.
            RetentionResultCurve1.PeData.Points = Data.EVATH.Length / 2
        ElseIf Not Data.EVATH Is Nothing Then
            ' IIf compares row counts and then sizes the chart from the chosen array's rows.
            RetentionResultCurve1.PeData.Points = IIf((Data.EVATH.Length / 2 > Data.EVATH_MAN.Length / 3), Data.EVATH.Length / 2, Data.EVATH_MAN.Length / 3)
        End If

        For i As Integer = 0 To (Data.EVATH.Length / 2) - 1

            ' Column 0 must be negative for a finite logarithm: zero gives negative infinity and a
            ' positive value gives NaN.
            RetentionResultCurve1.PeData.X(1, i) = Math.Log10(-Data.EVATH(i, 0))
            RetentionResultCurve1.PeData.Y(1, i) = Data.EVATH(i, 1) * 100

            RetentionResultCurve1.PeColor.PointColors(1, i) = Charts.ColorTable(0)

        Next

        ' Slots past the last EVATH row get -99999, so no slot in subset 1 keeps a value from an
        ' earlier call.
        For i As Integer = (Data.EVATH.Length / 2) To RetentionResultCurve1.PeData.Points - 1

            RetentionResultCurve1.PeData.X(1, i) = -99999
            RetentionResultCurve1.PeData.Y(1, i) = -99999

        Next


        If Data.EVATH_MAN IsNot Nothing Then

            For i As Integer = 0 To (Data.EVATH_MAN.Length / 3) - 1

                ' Manual points are plotted as stored, without the logarithm or the factor 100
                ' used for subset 1.
                RetentionResultCurve1.PeData.X(2, i) = Data.EVATH_MAN(i, 0)
                RetentionResultCurve1.PeData.Y(2, i) = Data.EVATH_MAN(i, 1)

                RetentionResultCurve1.PeColor.PointColors(2, i) = Charts.ColorTable(0)

            Next

            For i As Integer = (Data.EVATH_MAN.Length / 3) To RetentionResultCurve1.PeData.Points - 1

                RetentionResultCurve1.PeData.X(2, i) = -99999
                RetentionResultCurve1.PeData.Y(2, i) = -99999

            Next

        Else

            For i As Integer = 0 To RetentionResultCurve1.PeData.Points - 1

                RetentionResultCurve1.PeData.X(2, i) = -99999
                RetentionResultCurve1.PeData.Y(2, i) = -99999

            Next

        End If

        If Data.EVATH_WP4 IsNot Nothing Then

            ' Only columns 0 and 6 are plotted, and a row is used only when both are numeric. WP4
            ' rows do not count toward Points, which is sized from EVATH and EVATH_MAN alone.
            For i As Integer = 0 To ((CType(Data, HypropData)).EVATH_WP4.GetUpperBound(0))

                If IsNumeric(Data.EVATH_WP4(i, 0)) Then

                    If IsNumeric(Data.EVATH_WP4(i, 6)) Then

                        RetentionResultCurve1.PeData.X(5, i) = Data.EVATH_WP4(i, 0)
                        RetentionResultCurve1.PeData.Y(5, i) = Data.EVATH_WP4(i, 6)

                        RetentionResultCurve1.PeColor.PointColors(5, i) = Charts.ColorTable(0)

                    Else
                        RetentionResultCurve1.PeData.X(5, i) = -99999
                        RetentionResultCurve1.PeData.Y(5, i) = -99999
                    End If
                Else
                    RetentionResultCurve1.PeData.X(5, i) = -99999
                    RetentionResultCurve1.PeData.Y(5, i) = -99999
                End If

            Next

            For i As Integer = (CType(Data, HypropData)).EVATH_WP4.GetUpperBound(0) + 1 To RetentionResultCurve1.PeData.Points - 1

                RetentionResultCurve1.PeData.X(5, i) = -99999
                RetentionResultCurve1.PeData.Y(5, i) = -99999

            Next

        Else

            For i As Integer = 0 To RetentionResultCurve1.PeData.Points - 1

                RetentionResultCurve1.PeData.X(5, i) = -99999
                RetentionResultCurve1.PeData.Y(5, i) = -99999

            Next

        End If

        ' Bestimmt Min und Max Werte für x, y Achse
        myMinMax.xMin = 0
        ' These seed values go to GetMinMax together with subsets 1, 2 and 5, and its result
        ' decides the axis limits below.
        myMinMax.xMax = 4.8
        myMinMax.yMin = 5
        myMinMax.yMax = 98
        myMinMax = Charts.GetMinMax(RetentionResultCurve1, {1, 2, 5}, myMinMax)

        ' Setzt die min und max Werte anhand der Vorgabe
        If myMinMax.xMax <= 4.8F Then
            ' Example: an xMax of 5.3 gives Ceiling(5.5) = 6, and anything up to 4.8 gives a fixed
            ' maximum of 5.
            RetentionResultCurve1.PeGrid.Configure.ManualMaxX = 5
        Else
            RetentionResultCurve1.PeGrid.Configure.ManualMaxX = Math.Ceiling(myMinMax.xMax + 0.2)
        End If

        ' Example: a yMin of 12.7 gives Truncate(7.7) = 7, and a yMax of 98 gives Ceiling(100) =
        ' 100.
        RetentionResultCurve1.PeGrid.Configure.ManualMinY = Math.Truncate(myMinMax.yMin - 5)
        RetentionResultCurve1.PeGrid.Configure.ManualMaxY = Math.Ceiling(myMinMax.yMax + 2)

        ' The K-theta X axis shows EVATH column 1 times 100, the same values as the retention Y
        ' axis, so it takes over that range.
        KThetaResultCurve1.PeGrid.Configure.ManualMinX = RetentionResultCurve1.PeGrid.Configure.ManualMinY
        KThetaResultCurve1.PeGrid.Configure.ManualMaxX = RetentionResultCurve1.PeGrid.Configure.ManualMaxY

        'Berechnung ChartPunkte
        If Data.EVAK_MAN Is Nothing Then
            ' EVAK has no Nothing check here, so conductivity data is required once EVATH exists.
            ConductivityResultCurve1.PeData.Points = Data.EVAK.Length / 2
        Else
            ConductivityResultCurve1.PeData.Points = IIf((Data.EVAK.Length / 2 > Data.EVAK_MAN.Length / 3), Data.EVAK.Length / 2, Data.EVAK_MAN.Length / 3)
        End If

        For i As Integer = 0 To ((Data.EVAK.Length / 2)) - 1

            ConductivityResultCurve1.PeData.X(1, i) = Math.Log10(-Data.EVAK(i, 0))
            ' Both axes are logarithmic, so EVAK column 0 must be negative and column 1 positive.
            ConductivityResultCurve1.PeData.Y(1, i) = Math.Log10(Data.EVAK(i, 1))

            ConductivityResultCurve1.PeColor.PointColors(1, i) = Charts.ColorTable(0)

        Next

        For i As Integer = (Data.EVAK.Length / 2) To ConductivityResultCurve1.PeData.Points - 1

            ConductivityResultCurve1.PeData.X(1, i) = -99999
            ConductivityResultCurve1.PeData.Y(1, i) = -99999

        Next

        If Data.EVAK_MAN IsNot Nothing Then

            For i As Integer = 0 To ((Data.EVAK_MAN.Length / 3)) - 1

                ConductivityResultCurve1.PeData.X(2, i) = Data.EVAK_MAN(i, 0)
                ConductivityResultCurve1.PeData.Y(2, i) = Data.EVAK_MAN(i, 1)

                ConductivityResultCurve1.PeColor.PointColors(2, i) = Charts.ColorTable(0)

            Next

            For i As Integer = (Data.EVAK_MAN.Length / 3) To ConductivityResultCurve1.PeData.Points - 1

                ConductivityResultCurve1.PeData.X(2, i) = -99999
                ConductivityResultCurve1.PeData.Y(2, i) = -99999

            Next

        Else

            For i As Integer = 0 To ConductivityResultCurve1.PeData.Points - 1

                ConductivityResultCurve1.PeData.X(2, i) = -99999
                ConductivityResultCurve1.PeData.Y(2, i) = -99999

            Next

        End If

        ' Bestimmt Min und Max Werte für x, y Achse
        myMinMax.xMin = 0
        myMinMax.xMax = 4.8
        ' The Y seeds are reversed, with yMin above yMax, and are handed to GetMinMax unchanged.
        myMinMax.yMin = 3.01
        myMinMax.yMax = -6.01

        myMinMax = Charts.GetMinMax(ConductivityResultCurve1, {1, 2}, myMinMax)

        ' Truncate rounds toward zero, so a yMin of -6.5 gives Truncate(-8.5) = -8, not -9.
        ConductivityResultCurve1.PeGrid.Configure.ManualMinY = Math.Truncate(myMinMax.yMin - 2)
        ConductivityResultCurve1.PeGrid.Configure.ManualMaxY = Math.Ceiling(myMinMax.yMax + 1)


        ' Setzt die min und max Werte anhand der Vorgabe
        If myMinMax.xMax <= 4.8F Then
            ConductivityResultCurve1.PeGrid.Configure.ManualMaxX = 5
        Else
            ConductivityResultCurve1.PeGrid.Configure.ManualMaxX = Math.Ceiling(myMinMax.xMax + 0.2)
        End If

        ' The larger maximum wins on both charts; for example, retention 5 and conductivity 6 set
        ' both to 6.
        If ConductivityResultCurve1.PeGrid.Configure.ManualMaxX > RetentionResultCurve1.PeGrid.Configure.ManualMaxX Then
            RetentionResultCurve1.PeGrid.Configure.ManualMaxX = ConductivityResultCurve1.PeGrid.Configure.ManualMaxX
        Else
            ConductivityResultCurve1.PeGrid.Configure.ManualMaxX = RetentionResultCurve1.PeGrid.Configure.ManualMaxX
        End If

        KThetaResultCurve1.PeGrid.Configure.ManualMinY = ConductivityResultCurve1.PeGrid.Configure.ManualMinY
        KThetaResultCurve1.PeGrid.Configure.ManualMaxY = ConductivityResultCurve1.PeGrid.Configure.ManualMaxY

        ' One row per EVAK row, with water content in column 0 and conductivity in column 1.
        Dim EVATHK(((Data.EVAK.Length / 2) - 1), 1) As Double

        Data.EVATHK = EVATHK


        KThetaResultCurve1.PeData.Points = Data.EVAK.Length / 2

        ' c pairs the last EVAK-row-count rows of EVATH with EVAK. Example: 50 EVATH rows and 30
        ' EVAK rows give c = 20, so EVATH rows 20 to 49 fill EVATHK rows 0 to 29. EVATH must have
        ' at least as many rows as EVAK, or a negative c makes EVATH(i, 1) index below zero.
        c = (Data.EVATH.Length / 2) - (Data.EVAK.Length / 2)

        For i As Integer = c To ((Data.EVATH.Length / 2) - 1)

            Data.EVATHK(i - c, 0) = Data.EVATH(i, 1) * 100
            Data.EVATHK(i - c, 1) = Data.EVAK(i - c, 1)

        Next

        For i As Integer = 0 To (Data.EVATHK.Length / 2) - 1

            KThetaResultCurve1.PeData.X(1, i) = Data.EVATHK(i, 0)
            KThetaResultCurve1.PeData.Y(1, i) = Math.Log10(Data.EVATHK(i, 1))

            KThetaResultCurve1.PeColor.PointColors(1, i) = Charts.ColorTable(0)

        Next

        For i As Integer = (Data.EVATHK.Length / 2) To KThetaResultCurve1.PeData.Points - 1

            KThetaResultCurve1.PeData.X(1, i) = -99999
            KThetaResultCurve1.PeData.Y(1, i) = -99999

        Next

        ' Redraws happen only after every subset and axis limit is set, including the shared X
        ' maximum fixed above.
        RetentionResultCurve1.Refresh()
        ConductivityResultCurve1.Refresh()
        KThetaResultCurve1.Refresh()

    End Sub

End Class
