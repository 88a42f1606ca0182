''' <summary>
''' Writes small hand-made input files of a drying soil sample for the tests.
''' </summary>
Module Samples

    Public ReadOnly Start As Date = #3/4/2024 10:00:00 AM#

    ''' <summary>
    ''' Suction in hPa at the upper tensiometer after the given hours: rising from 10 to about 700.
    ''' </summary>
    Public Function TopTension(ByVal Hours As Integer) As Double
        Return 10 * Math.Exp(Hours / 23.0)
    End Function

    ''' <summary>
    ''' Gross weight in g after the given hours: 40 g of water lost over four days.
    ''' </summary>
    Public Function GrossWeight(ByVal Hours As Integer) As Double
        Return 900 - 40 * Hours / 96.0
    End Function

    ''' <summary>
    ''' Writes Base_Config.csv, Base_tension.csv and Base_weight.csv with the given number of hourly
    ''' rows into a new folder and returns the path of the config file.
    ''' </summary>
    Public Function WriteCsvSet(ByVal Rows As Integer, Optional ByVal Sep As String = ";") As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "hyprop-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim Base As String = Path.Combine(Folder, "Loam")
        Dim Config() As String = {"Loam", "250", "5", "1.25", "3.75", "352.4", "98.7", "8.8", "8.8", "2.65", "0.2", "0.01", "1", "2", "1001", "HYPROP"}
        File.WriteAllLines(Base & "_Config.csv", Config.Select(Function(v, i) "Row " & (i + 1) & Sep & v))
        Dim Tension As New List(Of String) From {"Date/Time" & Sep & "bottom" & Sep & "top" & Sep & "temperature"}
        Dim Weight As New List(Of String) From {"Date/Time" & Sep & "gross"}
        For h As Integer = 0 To Rows - 1
            Dim t As String = Start.AddHours(h).ToString("yyyy-MM-dd HH:mm:ss")
            Tension.Add(t & Sep & Num(TopTension(h) * 0.8) & Sep & Num(TopTension(h)) & Sep & "22.0")
            Weight.Add(t & Sep & Num(GrossWeight(h)))
        Next
        File.WriteAllLines(Base & "_tension.csv", Tension)
        File.WriteAllLines(Base & "_weight.csv", Weight)
        Return Base & "_Config.csv"
    End Function

    Private Function Num(ByVal Value As Double) As String
        Return Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
