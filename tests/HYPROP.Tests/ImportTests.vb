' Checks the Import readers. OpenCSVSimple reads the config, tension and weight CSV set that
' Samples writes, including sets with a bad date, no config file, star date separators, a
' lower-case config name or tab-padded fields. OpenCSVFit reads pF tables, and OpenTVP reads a
' dsFieldCampain saved as XML. Every test writes its own files under a fresh temp name, so the
' tests share no files.
Imports HYPROP

Public Class ImportTests

    <Fact>
    Public Sub CsvSetImportsSampleTensionsAndWeights()
        ' 72 rows cover hours 0 to 71.
        Dim FileName As String = Samples.WriteCsvSet(72)

        Dim hd As HypropData = Import.OpenCSVSimple(FileName, ";"c)

        Assert.Equal("Loam", hd.SampleName)
        Assert.Equal(5.0, hd.Zcol, 3)
        Assert.Equal(98.7, hd.Soilsamplering_Weight, 3)
        ' Length is expected to report the last index (71), not the row count (72).
        Assert.Equal(71, hd.Tension.Length)
        Assert.Equal(Samples.Start.AddHours(71), hd.Tension.DateTime(71))
        ' TopTension(71) ≈ 219 hPa and GrossWeight(71) ≈ 870.42 g, both written to two decimals,
        ' hence the precision.
        Assert.Equal(Samples.TopTension(71), hd.Tension.TensionTop(71), 2)
        Assert.Equal(Samples.GrossWeight(71), hd.Weight(71), 2)
        ' FileName started as Loam_Config.csv, so this assert expects OpenCSVSimple to have
        ' replaced the variable passed in with the .bhd name.
        Assert.EndsWith("Loam.bhd", FileName)
    End Sub

    <Fact>
    Public Sub CsvSetWithABadDateOrAMissingFileIsRefused()
        Dim FileName As String = Samples.WriteCsvSet(10)
        Dim Weight As String = FileName.Replace("_Config.csv", "_weight.csv")
        ' One unparsable weight line is expected to make the whole import return Nothing.
        File.AppendAllText(Weight, "not a date;880.0" & vbCrLf)
        Assert.Null(Import.OpenCSVSimple(FileName, ";"c))

        ' With the config file gone, the import must return Nothing as well.
        File.Delete(FileName)
        Assert.Null(Import.OpenCSVSimple(FileName, ";"c))
    End Sub

    <Fact>
    Public Sub CsvSetWithTheExportsStarDateSeparatorImportsItsTimes()
        Dim FileName As String = Samples.WriteCsvSet(10)
        For Each Part As String In {"_tension.csv", "_weight.csv"}
            Dim Series As String = FileName.Replace("_Config.csv", Part)
            ' Every value is positive and the headers have no dash, so only the date separators
            ' change, e.g. 2024*03*04.
            File.WriteAllText(Series, File.ReadAllText(Series).Replace("-", "*"))
        Next

        Dim hd As HypropData = Import.OpenCSVSimple(FileName, ";"c)

        Assert.Equal(Samples.Start.AddHours(9), hd.Tension.DateTime(9))
        Assert.Equal(Samples.Start.AddHours(9), hd.Weight.DateTime(9))
    End Sub

    <Fact>
    Public Sub CsvSetChosenByALowerCaseConfigNameWithTabsInItsFieldsImports()
        Dim FileName As String = Samples.WriteCsvSet(10)
        Dim Lower As String = FileName.Replace("_Config.csv", "_config.csv")
        File.Move(FileName, Lower)
        Dim Tension As String = FileName.Replace("_Config.csv", "_tension.csv")
        ' Puts a tab between the top tension and the temperature field on every row.
        File.WriteAllText(Tension, File.ReadAllText(Tension).Replace(";22.0", vbTab & ";22.0"))

        Dim hd As HypropData = Import.OpenCSVSimple(Lower, ";"c)

        Assert.Equal(Samples.TopTension(9), hd.Tension.TensionTop(9), 2)
        ' The renamed lower-case path is rewritten to the .bhd name in the same way.
        Assert.EndsWith("Loam.bhd", Lower)
    End Sub

    <Fact>
    Public Sub FitCsvTurnsPFIntoHeadAndPercentIntoFraction()
        Dim Base As String = Path.Combine(Path.GetTempPath(), "fit-" & Guid.NewGuid().ToString("N"))
        File.WriteAllLines(Base & "_retc.csv", {"pF;theta", "2;35", "3;20"})
        ' Its base name matches the retention file, and OpenCSVFit is given only the _retc path.
        File.WriteAllLines(Base & "_cond.csv", {"pF;logK", "2;-3"})

        Dim Data As FittingData = Import.OpenCSVFit(Base & "_retc.csv")

        ' pF 2 is 100 hPa, and it is expected back as a negative head divided by 0.981, about
        ' -101.94.
        Assert.Equal(-100 / 0.981, Data.EVATH(0, 0), 3)
        Assert.Equal(0.2, Data.EVATH(1, 1), 6)
        ' logK -3 becomes K = 10^-3.
        Assert.Equal(0.001, Data.EVAK(0, 1), 6)
    End Sub

    <Fact>
    Public Sub TensioViewCampaignGivesOneSamplePerDevice()
        Dim ds As New dsFieldCampain
        ' Turned off so rows can be added freely to the typed tables.
        ds.EnforceConstraints = False
        For Device As Integer = 1 To 2
            Dim d As DataRow = ds.Tables("dtDevices").NewRow()
            d("Samplelabel") = "Ring " & Device : d("BusAdress") = 1 : d("SubAdress") = Device
            d("SerialNumber") = 100 + Device : d("DeviceName") = "HYPROP" : d("SoilSampleRingVolume") = 250
            d("DeviceWeight") = 65535 : d("SoilSampleRingWeight") = 98 : d("Wc_ini") = 45
            ds.Tables("dtDevices").Rows.Add(d)
            Dim p As DataRow = ds.Tables("dtFutherParameters").NewRow()
            p("Busadress") = 1 : p("SubAdress") = Device : p("Zcol1") = 5 : p("z1") = 1.25 : p("z2") = 3.75 : p("V") = 250
            ds.Tables("dtFutherParameters").Rows.Add(p)
            For h As Integer = 0 To 47
                Dim m As DataRow = ds.Tables("dtMKValues").NewRow()
                m("BusAdress") = 1 : m("SubAdress") = Device : m("DateTime") = Samples.Start.AddHours(h)
                ' The asserted top tension is this raw value plus a fixed 1.91295.
                m("Tension1Raw") = Samples.TopTension(h) * 0.8 : m("Tension2Raw") = Samples.TopTension(h) : m("Temp") = 21
                ds.Tables("dtMKValues").Rows.Add(m)
                Dim s As DataRow = ds.Tables("dtScalesValues").NewRow()
                s("BusAdress") = 1 : s("SubAdress") = Device : s("DateTime") = Samples.Start.AddHours(h)
                ' Taking the device number off makes each device's series different; device 2 is 2
                ' g lighter.
                s("ValueGross") = Samples.GrossWeight(h) - Device
                ds.Tables("dtScalesValues").Rows.Add(s)
            Next
        Next
        Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tvp")
        ' WriteSchema stores the table layout in the file with the rows.
        ds.WriteXml(FileName, XmlWriteMode.WriteSchema)

        Dim Data() As HypropData = Import.OpenTVP(FileName)

        Assert.Equal(2, Data.Length)
        Assert.Equal("Ring 2", Data(1).SampleName)
        Assert.Equal(358.0, Data(1).MK_Weight, 3)
        Assert.Equal(1.2, Data(1).Z1, 3)
        Assert.Equal(Samples.TopTension(47) + 1.91295, Data(1).Tension.TensionTop(47), 2)
        ' 48 hourly rows give a last index of 47.
        Assert.Equal(47, Data(1).Weight.Length)
        Assert.Equal(Samples.GrossWeight(47) - 2, Data(1).Weight(47), 2)
        Assert.Equal(0.45, Data(1).InitialWatercontent, 6)
    End Sub

End Class
