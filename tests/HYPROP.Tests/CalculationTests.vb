' Covers how Calculation evaluates and fits soil water data, and how models are chosen by code.
' MeasuredData runs on CSV sets that Samples writes and Import reads back. Fitting runs on points
' built from a known van Genuchten curve. The last tests check the parameter IDs that
' ModelSelector gives through FittingData.Reset_Fitting.
Imports HYPROP

Public Class CalculationTests

    <Fact>
    Public Sub EvaluationGivesFallingRetentionAndConductivityOverSeveralPF()
        ' 96 hourly rows take the top tension from 10 to about 622 hPa (pF 1 to 2.8) while the
        ' sample loses about 39.6 g.
        Dim hd As HypropData = Import.OpenCSVSimple(Samples.WriteCsvSet(96), ";"c)
        hd.InitialWatercontent = 0.45

        Call New Calculation().MeasuredData(hd)

        Assert.True(hd.EVATH.GetLength(0) > 10)
        ' Column 0 holds heads as negative numbers, so rising suction shows up as strictly falling
        ' values.
        For i As Integer = 1 To hd.EVATH.GetLength(0) - 1
            Assert.True(hd.EVATH(i, 0) < hd.EVATH(i - 1, 0), "suction rises")
            Assert.True(hd.EVATH(i, 1) < hd.EVATH(i - 1, 1), "water content falls")
        Next
        ' pF is log10 of the head's size, so a spread above 1 means the results cover more than
        ' one tenfold range, such as 10 to 100 hPa.
        Dim pF = Enumerable.Range(0, hd.EVAK.GetLength(0)).Select(Function(i) Math.Log10(-hd.EVAK(i, 0))).ToList()
        Assert.True(pF.Max() - pF.Min() > 1)
        Assert.True(hd.EVAK(hd.EVAK.GetLength(0) - 1, 1) < hd.EVAK(0, 1))
    End Sub

    <Fact>
    Public Sub SeriesTooShortForEvaluationIsLeftUnevaluated()
        ' Two rows are too few, so the evaluation array is expected to stay Nothing.
        Dim hd As HypropData = Import.OpenCSVSimple(Samples.WriteCsvSet(2), ";"c)
        hd.InitialWatercontent = 0.45

        Call New Calculation().MeasuredData(hd)

        Assert.Null(hd.EVATH)
    End Sub

    ''' <summary>
    ''' Uses alpha 0.02, n 1.6, m = 1 - 1/n = 0.375, theta_r 0.05 and theta_s 0.45; at h = 100 it
    ''' gives 0.05 + 0.4 * 4.03^-0.375 ≈ 0.287.
    ''' </summary>
    Private Shared Function VanGenuchten(ByVal h As Double) As Double
        Return 0.05 + 0.4 * (1 + (0.02 * h) ^ 1.6) ^ (-(1 - 1 / 1.6))
    End Function

    <Fact>
    Public Sub VanGenuchtenPointsFitBackToTheirParameters()
        Dim fit As New FittingData
        fit.Reset_Fitting(1100)
        ReDim fit.EVATH(40, 1)
        For i As Integer = 0 To 40
            ' 41 heads evenly spaced in pF from 0.5 to 3.7, about 3.2 to 5012 hPa, stored as
            ' negative values.
            Dim h As Double = 10 ^ (0.5 + i * 0.08)
            fit.EVATH(i, 0) = -h
            fit.EVATH(i, 1) = VanGenuchten(h)
        Next

        Assert.True(New Calculation().Fitting(fit))

        ' The asserts fix PARVEC's order as alpha, n, theta_r, theta_s, each checked to the stated
        ' number of decimals.
        Assert.Equal(0.02, fit.PARVEC(0), 3)
        Assert.Equal(1.6, fit.PARVEC(1), 1)
        Assert.Equal(0.05, fit.PARVEC(2), 2)
        Assert.Equal(0.45, fit.PARVEC(3), 2)
        Assert.Equal(0.45, fit.HYDF(0, 1), 2)
    End Sub

    <Fact>
    Public Sub EveryModelHoldsThsKsAndPFdryWhereTheChartRangesReadThem()
        For Each code As Integer In ModelSelector.Codes
            Dim fit As New FittingData
            Dim model As ModelSelector.Model = fit.Reset_Fitting(code)
            ' A missing DummyParameter list becomes empty, and ToDictionary throws if any two
            ' parameters share an ID.
            Dim ids = model.RetentionModelParameter.Concat(model.ConductivityModelParameter).Concat(If(model.DummyParameter, {})).ToDictionary(Function(p) p.ID, Function(p) p.ParameterName)
            Assert.Equal(Enumerable.Range(1, fit.IN_PARMAX), ids.Keys.OrderBy(Function(i) i))
            Assert.Equal("th_s", ids(4))
            Assert.Equal("Ks", ids(5))
            Assert.Equal("pF_dry", ids(7))
        Next
    End Sub

    <Fact>
    Public Sub UnknownModelCodeSelectsNoModel()
        ' An unknown code gives a model with Code 0 from SelectModel but Nothing from
        ' Reset_Fitting.
        Assert.Equal(0, New ModelSelector().SelectModel(9999).Code)
        Assert.Null(New FittingData().Reset_Fitting(9999))
    End Sub

End Class
