' Loads soil-sample measurement records and fitted curve points from several file formats into
' HypropData and FittingData objects. A tensioVIEW campaign opened through OpenFieldCampain
' produces one HypropData for each row of its dtDevices table. ParseTensioVIEWProject fills each
' one from the parameter, tension and scale rows that carry the same bus and sub address. Excel
' workbooks are read with ClosedXML, and CSV input arrives either as a config, tension and weight
' file set or as plain two- or four-column tables. The five text parsers share one regular
' expression that splits fields and marks row ends, and they normalise numeric text to the current
' culture's decimal separator before VB converts it to Double.
Imports tensioVIEW.Import
Imports ClosedXML.Excel
Imports System.Text.RegularExpressions
Imports System.IO
Imports VM.xPort.Ds2xl

Module Import

    ''' <summary>
    ''' Builds one record per device row, in table order. Any exception while opening or parsing,
    ''' including one thrown inside ParseTensioVIEWProject, makes the whole call return Nothing
    ''' rather than a partial array.
    ''' </summary>
    Public Function OpenTVP(ByVal Filename As String) As HypropData()
        Try

            Dim fi As New IO.FileInfo(Filename)
            Dim TvpDs As DataSet = OpenFieldCampain(Filename)
            If TvpDs Is Nothing Then Return Nothing
            ' The upper bound is Count - 1, so the array holds exactly one slot per device. A
            ' campaign with no devices gives an upper bound of -1, which is an empty array.
            Dim data(TvpDs.Tables("dtDevices").Rows.Count - 1) As HypropData
            For i As Integer = 0 To TvpDs.Tables("dtDevices").Rows.Count - 1
                Dim d As New HypropData(OriginValue.tensioVIEWCampaign)
                ParseTensioVIEWProject(TvpDs.Tables("dtDevices").Rows(i), TvpDs, d)
                ' The save path is the campaign file's folder joined to the sample name read from
                ' the device row. For example, a campaign in folder X with sample "A1" gives
                ' X\A1.bhd.
                d.FileName = fi.DirectoryName & "\" & d.SampleName & ".bhd"
                data(i) = d
            Next
            Return data
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Fills the caller's array through ByRef and reports success as a Boolean. Unlike the other
    ''' overload, this one has no Try block, so a parse exception reaches the caller, and it does
    ''' not set FileName.
    ''' </summary>
    Public Function OpenTVP(ByVal Filename As String, ByRef Data As HypropData()) As Boolean
        Dim fi As New IO.FileInfo(Filename)
        Dim TvpDs As DataSet = OpenFieldCampain(Filename)
        If TvpDs Is Nothing Then Return False
        ' The array is cleared only after the campaign has opened. A False result therefore leaves
        ' the caller's array as it was, while a campaign with no devices returns True with Data
        ' set to Nothing.
        Data = Nothing
        For Each Row As DataRow In TvpDs.Tables("dtDevices").Rows
            Dim d As New HypropData(OriginValue.tensioVIEWCampaign)
            ParseTensioVIEWProject(Row, TvpDs, d)
            ' The array grows by one slot per device. ReDim Preserve keeps the earlier records,
            ' and the first pass creates index 0 because Length cannot be read on Nothing.
            If Data Is Nothing Then
                ReDim Preserve Data(0)
            Else
                ReDim Preserve Data(Data.Length)
            End If
            Data(Data.Length - 1) = d
        Next
        Return True
    End Function

    ''' <summary>
    ''' Fills Data from one device row of a campaign DataSet. It reads the dtFutherParameters,
    ''' dtMKValues and dtScalesValues tables, filtered to that device's bus and sub address. Each of
    ''' these filters must match at least one row, because item 0 is read without a check. It then
    ''' sets the calculation window and runs the air-entry search in Calculation.
    ''' </summary>
    Public Function ParseTensioVIEWProject(ByVal dtDevice As DataRow, ByVal ds As DataSet, ByRef Data As HypropData) As Boolean

        ' Fixed defaults for campaign imports: bubble points, mean flag and hydraulic function
        ' count. The CSV config and Excel loaders read these values from the file instead.
        Data.BubbelPointTop = 8.8
        Data.BubbelPointBottom = 8.8
        Data.IN_MEANFLAG = 3
        Data.IN_ANZ_HYDF = 500

        'MK Info
        Data.SampleName = dtDevice.Item("Samplelabel")
        ' Bus and sub address are kept on Data and also used below as the key that links this
        ' device to its rows in the other three tables.
        Data.Busnumber = dtDevice.Item("BusAdress")
        Data.Subaddress = dtDevice.Item("SubAdress")
        Data.MKSerialNumber = dtDevice.Item("SerialNumber")
        Data.MKName = dtDevice.Item("DeviceName")

        'Sampleinfo
        Data.V = dtDevice.Item("SoilSampleRingVolume")
        ' A stored device weight of 65535 is replaced by the fixed 358. Any other stored value is
        ' taken as it is.
        If dtDevice.Item("DeviceWeight") = 65535 Then
            Data.MK_Weight = 358
        Else
            Data.MK_Weight = dtDevice.Item("DeviceWeight")
        End If
        ' IIf evaluates both branches, and a stored ring weight of exactly 201 becomes Single.NaN.
        Data.Soilsamplering_Weight = IIf(dtDevice.Item("SoilSampleRingWeight") = 201, Single.NaN, dtDevice.Item("SoilSampleRingWeight"))

        'Geräte Informationen
        Data.FirmwareVersion = Double.NaN
        Data.TensiometerVersion = Double.NaN
        Data.HardwareVersion = ""
        Data.ScaleSerialnumber = ""
        Data.ScaleName = ""

        'Messzellen/Geometrie Informationen
        Dim dtBushadress = New DataView(ds.Tables("dtFutherParameters"))
        ' The filter string is built from the raw cell values. A device with bus 3 and sub address
        ' 1, for example, gives "Busadress = 3 AND SubAdress = 1". The same filter is repeated for
        ' the tension and scale views below.
        dtBushadress.RowFilter = "Busadress = " & dtDevice.Item("BusAdress") & " AND " & "SubAdress = " & dtDevice.Item("SubAdress")
        ' Only the first matching parameter row is used. If no row matches, this index throws.
        Data.Zcol = dtBushadress.Item(0)("Zcol1")
        ' Both tensiometer positions are shifted down by 0.05 from the stored values. For example,
        ' a stored z1 of 1.30 becomes 1.25.
        Data.Z1 = dtBushadress.Item(0)("z1") - 0.05
        Data.Z2 = dtBushadress.Item(0)("z2") - 0.05
        Data.sigma_h = 0.3
        Data.sigma_w = 0.05
        ' This overwrites the ring volume read from the device row above, so the parameter table's
        ' V is the value that is kept.
        Data.V = dtBushadress.Item(0)("V")

        'Tensionswerte
        Dim dtCurve2 = New DataView(ds.Tables("dtMKValues"))
        dtCurve2.RowFilter = "Busadress = " & dtDevice.Item("BusAdress") & " AND " & "SubAdress = " & dtDevice.Item("SubAdress")
        ' Sorting ascending by time makes index 0 the earliest reading. The start-time default at
        ' the end of this function relies on that.
        dtCurve2.Sort = "DateTime" & " ASC"
        ' Length is set to Count - 1, and the loop below then writes indices 0 to Count - 1.
        Data.Tension.Length = dtCurve2.Count - 1
        Dim ECpresent As Boolean = False
        ' EC-5 columns count as present only if the column exists and the first sorted row holds a
        ' value. A column that is filled only in later rows is skipped entirely.
        If dtCurve2.Table.Columns.IndexOf("EC-5_Raw") <> -1 AndAlso Not dtCurve2.Item(0).Item("EC-5_Raw") Is DBNull.Value Then
            ECpresent = True
            ReDim Data.AdditionalDatas.ValueName(1)
            Data.AdditionalDatas.ValueName(0) = "EC-5 Raw [mV]"
            Data.AdditionalDatas.ValueName(1) = "EC-5 ε [-]"
            ' Row 0 of Value holds the raw EC-5 values and row 1 holds the epsilon values,
            ' matching the two names set just above. The second dimension is indexed per reading.
            ReDim Data.AdditionalDatas.Value(1, dtCurve2.Count)
        End If
        ' Fills the tension series in time order. The bottom tension is written through the
        ' default indexer, and the top tension and temperature go into their own arrays.
        For i As Integer = 0 To dtCurve2.Count - 1
            Data.Tension.DateTime(i) = dtCurve2.Item(i).Item("DateTime")
            Data.Tension(i) = dtCurve2.Item(i).Item("Tension1Raw")
            Data.Tension.TensionTop(i) = dtCurve2.Item(i).Item("Tension2Raw")
            Data.Tension.Temperature(i) = dtCurve2.Item(i).Item("Temp")
            If ECpresent Then
                Data.AdditionalDatas.Value(0, i) = dtCurve2.Item(i).Item("EC-5_Raw")
                Data.AdditionalDatas.Value(1, i) = dtCurve2.Item(i).Item("EC-5_Epsilon")
            End If

        Next
        Data.Tension.PressureTransducerLocationCorrection = 1.91295

        'Gewichtswerte
        Dim dtScales = New DataView(ds.Tables("dtScalesValues"))
        ' Scale readings use the same address filter and time order as the tension readings, but
        ' they are stored as a separate series with its own length and timestamps.
        dtScales.RowFilter = "Busadress = " & dtDevice.Item("BusAdress") & " AND " & "SubAdress = " & dtDevice.Item("SubAdress")
        dtScales.Sort = "DateTime" & " ASC"
        Data.Weight.Length = dtScales.Count - 1

        ' Only the gross weight is copied per reading. A device with no scale rows sets Length to
        ' -1 and skips this loop.
        For i As Integer = 0 To dtScales.Count - 1
            Data.Weight.DateTime(i) = dtScales.Item(i).Item("DateTime")
            Data.Weight(i) = dtScales.Item(i).Item("ValueGross")
        Next

        'Berechnungszeiträume
        Data.InitialWatercontent = IIf(dtDevice.Item("Wc_ini") Is DBNull.Value, Double.NaN, dtDevice.Item("Wc_ini")) / 100

        ' A missing start selection defaults to the earliest tension time, which needs at least
        ' one tension reading. In the line above, a missing initial water content becomes NaN, and
        ' a stored 35 becomes 0.35 after the division by 100.
        Data.StartCalcualtion = IIf(dtDevice.Item("SelectMeasuredValue1") Is DBNull.Value, Data.Tension.DateTime(0), dtDevice.Item("SelectMeasuredValue1"))

        ' With no stored stop selection, Calculation.FindStopPoint derives one from the loaded
        ' series. Otherwise the stored time is used directly.
        If dtDevice.Item("SelectMeasuredValue2") Is DBNull.Value Then
            Calculation.FindStopPoint(Data, True)
        Else
            Data.StopCalculation = dtDevice.Item("SelectMeasuredValue2")
        End If

        'Find air_entry_point
        Calculation.FindAirEntry(Data, True)

        ' The air-entry search above has already run; afterwards the flag is cleared, so the
        ' record does not start out using the air-entry point.
        Data.UseAirEntryPoint = False

        ' Marks the freshly imported record as saved.
        Data.IsSaved = True

    End Function

#Region "Parse-CSV"
    ''' <summary>
    ''' Reads a two-column CSV into a row-by-column Double array through ParseCSVfromTwoColumns. The
    ''' separator is detected from the first data row.
    ''' </summary>
    Public Function ImportCSV(ByVal Filename As String, Optional ByVal CSVSeperator As Char = Nothing) As Double(,)
        Dim Data As Double(,)
        ParseCSVfromTwoColumns(Filename, Data)
        Return Data

    End Function
    ''' <summary>
    ''' Four-column variant. It returns Nothing when the file cannot be opened, because
    ''' ParseCSVfromFourColumns reports that with False.
    ''' </summary>
    Public Function ImportCSVFourColumns(ByVal Filename As String, Optional ByVal CSVSeperator As Char = Nothing) As Double(,)
        Dim Data As Double(,)
        If Not ParseCSVfromFourColumns(Filename, Data) Then Return Nothing
        Return Data

    End Function

#End Region

#Region "Parse-Excel"
    ''' <summary>
    ''' Public entry point that reads IntAnzahlCol numeric columns from the first worksheet of an
    ''' Excel file.
    ''' </summary>
    Public Function ImportExcelCol(ByVal Filename As String, Optional ByVal IntAnzahlCol As Integer = 2) As Double(,)
        Return ParseExcelForManEVAPoints(Filename, IntAnzahlCol)
    End Function

    ''' <summary>
    ''' Skips header row 1 and reads rows 2 up to the last used cell in column A. The result is
    ''' Nothing when the workbook has no sheets, when cell A2 is empty, or when any cell fails to
    ''' convert.
    ''' </summary>
    Private Function ParseExcelForManEVAPoints(ByVal Filename As String, Optional ByVal IntAnzahlCol As Integer = 2) As Double(,)
        Dim ThisBook As ClosedXML.Excel.XLWorkbook
        Dim ThisWorksheet As ClosedXML.Excel.IXLWorksheet
        Dim DblData(,) As Double
        Try

            ' FileShare.ReadWrite lets the workbook be read while another process still has it
            ' open. The stream is closed as soon as ClosedXML has loaded the book.
            Using objReader As New System.IO.FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ThisBook = New XLWorkbook(objReader)
            End Using

            ThisWorksheet = Nothing
            If ThisBook.Worksheets.Count > 0 Then
                ThisWorksheet = ThisBook.Worksheet(1)
            Else
                Return Nothing
            End If

            ' DblData is dimensioned only inside this branch. An empty A2 therefore leaves it as
            ' Nothing, and that is what the function returns.
            If Not ThisWorksheet.Cell(2, 1).Value.Equals(DBNull.Value) And Not ThisWorksheet.Cell(2, 1).Value.Equals("") Then
                ' The row count comes from column A only. With the last used A cell in row 6, for
                ' example, the array gets rows 0 to 4 for sheet rows 2 to 6.
                ReDim DblData(ThisWorksheet.Column(1).LastCellUsed.Address.RowNumber - 2, IntAnzahlCol - 1)
                For i As Integer = 2 To ThisWorksheet.Column(1).LastCellUsed.Address.RowNumber
                    For e As Integer = 0 To IntAnzahlCol - 1
                        ' Both '.' and ',' become the local decimal separator before the implicit
                        ' conversion, so cells holding "2.5" and "2,5" both read as 2.5.
                        DblData(i - 2, e) = Replace(Replace(CStr(ThisWorksheet.Cell(i, e + 1).Value), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Next
                Next
            End If


            Return DblData
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads fitted retention and conductivity points from the _retc.csv and _cond.csv files that
    ''' share a base name. Filename is ByRef and comes back as that base name with ".fit" appended.
    ''' </summary>
    Public Function OpenCSVFit(ByRef Filename As String, Optional ByVal CSVSeperator As Char = Nothing) As FittingData
        Dim data(,) As Double
        Dim RetFit As New FittingData

        ' The suffixes are removed case-insensitively, so either file of the pair, or the bare
        ' base name, leads to the same base.
        Filename = Replace(Filename, "_retc.csv", "", 1, -1, CompareMethod.Text)
        Filename = Replace(Filename, "_cond.csv", "", 1, -1, CompareMethod.Text)

        If IO.File.Exists(Filename & "_retc.csv") Then
            data = ImportCSV(Filename & "_retc.csv")
            ' data.Length counts every cell of the two-column array. Ten cells, for example, give
            ' rows 0 to 4.
            For i As Integer = 0 To data.Length / 2 - 1
                ' VB applies ^ before unary minus, so this is -(10^x)/0.981. A first-column value
                ' of 2 becomes -100 / 0.981, about -101.94.
                data(i, 0) = -10 ^ data(i, 0) / 0.981
                ' The retention column is divided by 100. For example, 40 becomes 0.4.
                data(i, 1) = data(i, 1) / 100
            Next
            RetFit.EVATH = data
        End If
        If IO.File.Exists(Filename & "_cond.csv") Then
            data = ImportCSV(Filename & "_cond.csv")
            For i As Integer = 0 To data.Length / 2 - 1
                data(i, 0) = -10 ^ data(i, 0) / 0.981
                ' The conductivity column is read as a base-10 exponent. For example, -3 becomes
                ' 0.001.
                data(i, 1) = 10 ^ data(i, 1)
            Next
            RetFit.EVAK = data
        End If
        ' When only one curve file exists, the weight of the missing curve is set to 0. When both
        ' or neither exist, wk and wtheta are left unchanged.
        If Not RetFit.EVATH Is Nothing AndAlso RetFit.EVAK Is Nothing Then
            RetFit.wk = 0
        ElseIf RetFit.EVATH Is Nothing AndAlso Not RetFit.EVAK Is Nothing Then
            RetFit.wtheta = 0
        End If

        ' The sample name is the file name without the four characters of ".fit". For example,
        ' base "soil" gives soil.fit and the sample name "soil".
        Filename = Filename & ".fit"
        RetFit.SampleName = Left(IO.Path.GetFileName(Filename), IO.Path.GetFileName(Filename).Length - 4)
        RetFit.FileName = Filename
        Return RetFit

    End Function

    ''' <summary>
    ''' Skips the header line, then fills a two-column array. Field i of row j goes to column i, and
    ''' fields after the second are counted but dropped.
    ''' </summary>
    Public Function ParseCSVfromTwoColumns(ByVal Filename As String, ByRef Data(,) As Double, Optional ByVal CSVSeperator As Char = Nothing) As Boolean
        ' There is no Try here, so a missing or locked file raises its exception to the caller.
        Dim StrC As New IO.StreamReader(Filename)
        StrC.ReadLine()
        Dim strData As String = StrC.ReadToEnd()
        StrC.Close()

        ' The separator is detected from the first data row. Semicolon is checked first, then
        ' space, then tab, so a row containing both ";" and spaces is split on ";".
        If CSVSeperator = Nothing Then
            Dim FirstRow As String = Split(strData, vbNewLine)(0)
            If FirstRow Like "*;*" Then
                CSVSeperator = ";"
            ElseIf FirstRow Like "* *" Then
                CSVSeperator = " "
            ElseIf FirstRow Like "*" & vbTab & "*" Then
                CSVSeperator = vbTab
            End If
        End If

        ' Each match is one field followed by either the separator or a row end. A field is either
        ' an unquoted run or a quoted text in which "" stands for a single quote. The rowbreak
        ' group captures CRLF, LF or end of text.
        Dim reg As Regex = New Regex("((?<field>[^""" & CSVSeperator & "\r\n]+)|""(?<field>([^""]|"""")+)"")(" & CSVSeperator & "|(?<rowbreak>\r\n|\n|$))")
        Dim i, j, n As Integer
        Dim FoundRowBreak, CU As String
        FoundRowBreak = ""
        CU = ""
        n = 0

        Dim m As MatchCollection = reg.Matches(strData)

        ' The size assumes exactly two fields per row. Twelve matches, for example, give rows 0 to
        ' 5.
        ReDim Data(m.Count / 2 - 1, 1)
        For Each regMatch As Match In m
            ' Doubled quotes inside a quoted field collapse back to single quotes.
            CU = regMatch.Result("${field}").Replace("""""", """")
            FoundRowBreak = regMatch.Result("${rowbreak}")
            ' Empty fields between two separators produce no match at all. A row with a blank
            ' first cell therefore has its second value land in column 0.
            If CU.Length > 0 Then
                Select Case i
                    Case 0
                        Data(j, 0) = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case 1
                        Data(j, 1) = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                End Select
                i += 1
            End If

            ' At end of text the rowbreak group matches an empty string, so the final row does not
            ' advance j. Its values have already been stored by then.
            If FoundRowBreak.Length > 0 Then
                i = 0
                j += 1
            End If

        Next

        Return True

    End Function
    ''' <summary>
    ''' Same parsing as ParseCSVfromTwoColumns, but with four columns. An open failure is shown in a
    ''' message box and reported as False rather than thrown.
    ''' </summary>
    Public Function ParseCSVfromFourColumns(ByVal Filename As String, ByRef Data(,) As Double, Optional ByVal CSVSeperator As Char = Nothing) As Boolean
        Dim StrC As IO.StreamReader
        Try
            StrC = New IO.StreamReader(Filename)

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
        StrC.ReadLine()
        Dim strData As String = StrC.ReadToEnd()
        StrC.Close()

        If CSVSeperator = Nothing Then
            Dim FirstRow As String = Split(strData, vbNewLine)(0)
            If FirstRow Like "*;*" Then
                CSVSeperator = ";"
            ElseIf FirstRow Like "* *" Then
                CSVSeperator = " "
            ElseIf FirstRow Like "*" & vbTab & "*" Then
                CSVSeperator = vbTab
            End If
        End If

        Dim reg As Regex = New Regex("((?<field>[^""" & CSVSeperator & "\r\n]+)|""(?<field>([^""]|"""")+)"")(" & CSVSeperator & "|(?<rowbreak>\r\n|\n|$))")
        Dim i, j, n As Integer
        Dim FoundRowBreak, CU As String
        FoundRowBreak = ""
        CU = ""
        n = 0

        Dim m As MatchCollection = reg.Matches(strData)

        ' The size assumes exactly four fields per row. Twenty matches, for example, give rows 0
        ' to 4.
        ReDim Data(m.Count / 4 - 1, 3)
        For Each regMatch As Match In m
            CU = regMatch.Result("${field}").Replace("""""", """")
            FoundRowBreak = regMatch.Result("${rowbreak}")
            If CU.Length > 0 Then
                Select Case i
                    Case 0
                        Data(j, 0) = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case 1
                        Data(j, 1) = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case 2
                        Data(j, 2) = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case 3
                        Data(j, 3) = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                End Select
                i += 1
            End If

            If FoundRowBreak.Length > 0 Then
                i = 0
                j += 1
            End If

        Next

        Return True

    End Function

#End Region

#Region "Parse-Excel"
    ''' <summary>
    ''' Returns the 1-based number of the first row whose trimmed column A text equals Value, or -1
    ''' if no row from 1 to the last used row matches.
    ''' </summary>
    Private Function FindValue(ByVal ws As IXLWorksheet, ByVal Value As String) As Integer
        For i As Integer = 1 To ws.LastRowUsed().RowNumber()
            If Value = Trim(CStr(ws.Cell(i, 1).Value)) Then
                Return i
            End If
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Reads fitted retention and, if present, conductivity points from an Excel workbook into a
    ''' FittingData. The first column holds the exponent and the second holds the value, starting in
    ''' row 2.
    ''' </summary>
    Public Function OpenExcelFit(ByVal Filename As String) As FittingData

        Dim Book As XLWorkbook
        Using objReader As New System.IO.FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Book = New XLWorkbook(objReader)
        End Using
        Dim Sheet As ClosedXML.Excel.IXLWorksheet = Nothing
        Dim Data(,) As Double
        Dim FitData As New FittingData

        ' A single-sheet workbook is used as it is, whatever its name. With more sheets, the named
        ' retention sheet is required, and without it the result is Nothing.
        If Book.Worksheets.Count = 1 Then
            Sheet = Book.Worksheet(1)
        ElseIf Not Book.TryGetWorksheet("Evaluation-Retention Θ(pF)", Sheet) Then
            Return Nothing
        End If


        ' Retention points are loaded only when A2 holds a value. The same conversions apply as in
        ' OpenCSVFit: column A becomes -(10^x)/0.981 and column B is divided by 100.
        If Not Sheet.Cell(2, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(2, 1).Value.Equals("") Then
            ReDim Data(Sheet.Column(1).LastCellUsed.Address.RowNumber - 2, 1)
            FitData.EVATH = Data

            For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                FitData.EVATH(i - 2, 0) = -10 ^ Sheet.Cell(i, 1).Value / 0.981
                FitData.EVATH(i - 2, 1) = Sheet.Cell(i, 2).Value / 100
            Next

        End If

        ' Conductivity points are optional and come only from the named sheet. Column B is read as
        ' a base-10 exponent, so -3 becomes 0.001.
        If Book.TryGetWorksheet("Evaluation-Conductivity K(pF)", Sheet) Then
            If Not Sheet.Cell(2, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(2, 1).Value.Equals("") Then
                ReDim Data(Sheet.Column(1).LastCellUsed.Address.RowNumber - 2, 1)
                FitData.EVAK = Data

                For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                    FitData.EVAK(i - 2, 0) = -10 ^ Sheet.Cell(i, 1).Value / 0.981
                    FitData.EVAK(i - 2, 1) = 10 ^ Sheet.Cell(i, 2).Value
                Next
            End If
        End If

        ' A workbook with only one curve sets the other curve's weight to 0, as in OpenCSVFit.
        If Not FitData.EVATH Is Nothing AndAlso FitData.EVAK Is Nothing Then
            FitData.wk = 0
        ElseIf FitData.EVATH Is Nothing AndAlso Not FitData.EVAK Is Nothing Then
            FitData.wtheta = 0
        End If

        ' The save name keeps the folder and base name with a .fit extension. The sample name
        ' drops those four characters.
        Filename = IO.Path.ChangeExtension(Filename, ".fit")
        FitData.SampleName = Left(IO.Path.GetFileName(Filename), IO.Path.GetFileName(Filename).Length - 4)
        FitData.FileName = Filename
        Return FitData

    End Function
    ''' <summary>
    ''' Rebuilds a full HypropData from an exported workbook. It reads settings from the
    ''' "Information" sheet and readings from either a combined "Measurements" sheet or separate
    ''' tension and weight sheets. It then loads optional manual evaluation sheets and fills in
    ''' missing calculation times. Invalid layouts show a message and return Nothing.
    ''' </summary>
    Public Function OpenExcelSimple(ByVal Filename As String) As HypropData

        Dim Book As XLWorkbook
        Using objReader As New System.IO.FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Book = New XLWorkbook(objReader)
        End Using
        Dim Sheet As ClosedXML.Excel.IXLWorksheet = Nothing
        Dim Data As New HypropData

        ' Information is a two-column list, with the label in column A and the value in column B.
        ' Labels are matched exactly, in whatever order the rows appear.
        If Book.TryGetWorksheet("Information", Sheet) Then

            ' Used only to check the layout: a sheet without the "Start of measurement:" label is
            ' rejected. iRow is then reused as the loop counter.
            Dim iRow As Integer = FindValue(Sheet, "Start of measurement:")
            If iRow = -1 Then
                MsgBox("No valid Excel-File!")
                Return Nothing
            End If
            Dim AdditionalDataFound As Boolean = False

            Dim AdditionalData As New List(Of String)
            Dim AdditionalDataValue As New List(Of String)

            ' Rows below a "Notes" label that are not matched by a known label are collected as
            ' note pairs of column A and column B. Two shared labels, listed below, can also
            ' become notes on a repeat.
            For iRow = 1 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                Select Case CStr(Sheet.Cell(iRow, 1).Value)
                    Case "Sample name:"
                        Data.SampleName = Sheet.Cell(iRow, 2).Value
                    Case "Soil surface area [cm2]:"
                        Data.V = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Soil column height [cm]:"
                        Data.Zcol = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Position lower tensiometer [cm]:"
                        Data.Z1 = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Position upper tensiometer [cm]:"
                        Data.Z2 = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Measurement head net weight [g]:"
                        Data.MK_Weight = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Empty soil sampling ring weight [g]:"
                        Data.Soilsamplering_Weight = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Air entry pressure upper tensiometer [bar]:"
                        Data.BubbelPointTop = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Air entry pressure lower tensiometer [bar]:"
                        Data.BubbelPointBottom = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Density of solid substance [g/cm3]:"
                        Data.DensitySoildSubstance = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Tensiometer [hPa]:"
                        Data.sigma_h = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Scale [g]:"
                        Data.sigma_w = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Busnumber:"
                        Data.Busnumber = Sheet.Cell(iRow, 2).Value
                    Case "Subaddress:"
                        Data.Subaddress = Sheet.Cell(iRow, 2).Value
                    ' The first serial number fills MKSerialNumber while it is still 0, and an
                    ' unparsable value leaves it at 0. A later serial number row after "Notes" is
                    ' stored as a note instead.
                    Case "Serial number:"
                        If Data.MKSerialNumber = 0 Then
                            Integer.TryParse(Sheet.Cell(iRow, 2).Value, Data.MKSerialNumber)
                        ElseIf AdditionalDataFound AndAlso Not Sheet.Cell(iRow, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(iRow, 1).Value.Equals("") Then
                            AdditionalData.Add(Sheet.Cell(iRow, 1).Value)
                            AdditionalDataValue.Add(Sheet.Cell(iRow, 2).Value)
                        End If
                    Case "Sensor unit name:"
                        Data.MKName = Sheet.Cell(iRow, 2).Value
                    Case "Volume correction [ml]:"
                        Data.VolumeCorrection = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case "Weight correction [g]:"
                        Data.Weight.WeightCorrection = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    ' Dates that fail to parse leave the target at DateTime's default. The checks
                    ' at the end then treat that as unset and fill in defaults.
                    Case "Start"
                        DateTime.TryParse(Sheet.Cell(iRow, 2).Value, Data.StartCalcualtion)

                    Case "Stop"
                        ' The "Stop" row clears UseAirEntryPoint and the "Tension top Air Entry
                        ' Point" row sets it. When both rows are present, the one lower in the
                        ' sheet decides.
                        Data.UseAirEntryPoint = False
                        DateTime.TryParse(Sheet.Cell(iRow, 2).Value, Data.StopCalculation)
                    Case "Tension top Air Entry Point"
                        Data.UseAirEntryPoint = True
                        DateTime.TryParse(Sheet.Cell(iRow, 2).Value, Data.TensionTopBubblePoint)
                    Case "Tension bottom Air Entry Point"
                        DateTime.TryParse(Sheet.Cell(iRow, 2).Value, Data.TensionBottomBubblePoint)

                    ' A filled value selects the water content method. An empty value in the notes
                    ' area is stored as a note, and a value text that is not listed here changes
                    ' nothing.
                    Case "Calculation of water contents"
                        If Not Sheet.Cell(iRow, 2).Value.Equals(DBNull.Value) And Not Sheet.Cell(iRow, 2).Value.Equals("") Then
                            Dim CalcType As String = Sheet.Cell(iRow, 2).Value
                            Select Case CalcType
                                Case "From dry soil weight [g]:"
                                    Data.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent
                                Case "Estimation of initial water content"
                                    Data.Watercontent = HypropData.WaterContentCalcualtion.Automatically
                                Case "From given initial water content [Vol%]"
                                    Data.Watercontent = HypropData.WaterContentCalcualtion.WatercontentFixed
                            End Select
                        ElseIf AdditionalDataFound AndAlso Not Sheet.Cell(iRow, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(iRow, 1).Value.Equals("") Then
                            AdditionalData.Add(Sheet.Cell(iRow, 1).Value)
                            AdditionalDataValue.Add(Sheet.Cell(iRow, 2).Value)
                        End If
                    ' The method row must come earlier in the sheet than this one for the fixed
                    ' initial content to be copied. The dry-weight case below depends on row order
                    ' in the same way.
                    Case "Initial water content [Vol%]:"
                        Data.InitialWatercontent = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                        If Data.Watercontent = HypropData.WaterContentCalcualtion.WatercontentFixed Then
                            Data.FromGivenInitialWaterContent = Data.InitialWatercontent
                        End If
                    Case "Dry soil weight [g]:"
                        Data.SoilDryWeight = Replace(Replace(Sheet.Cell(iRow, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                        If Data.Watercontent = HypropData.WaterContentCalcualtion.DetermineInitialWatercontent Then
                            Data.FromSoilDryWeight = Data.SoilDryWeight
                        End If

                    Case "INTERPOL"
                        Data.INTERPOL = CInt(Sheet.Cell(iRow, 2).Value)
                    Case "Tensiometer_Mean"
                        Data.IN_MEANFLAG = CInt(Sheet.Cell(iRow, 2).Value)
                    Case "Polynomial_degree"
                        Data.NDEG = CInt(Sheet.Cell(iRow, 2).Value)
                    Case "wtheta"
                        Data.wtheta = CDbl(Sheet.Cell(iRow, 2).Value)
                    Case "wk"
                        Data.wk = CDbl(Sheet.Cell(iRow, 2).Value)
                    ' The model code is taken only when ModelSelector returns a non-default code.
                    ' Otherwise IN_FUNKTYP keeps its previous value.
                    Case "Model Description"
                        Dim SelectedModel = New ModelSelector().SelectModel(Sheet.Cell(iRow, 2).Value)
                        If SelectedModel.Code <> Nothing Then
                            Data.IN_FUNKTYP = SelectedModel.Code
                        End If
                    ' Every row after this label is checked as a possible note.
                    Case "Notes"
                        AdditionalDataFound = True
                    Case Else
                        If AdditionalDataFound AndAlso Not Sheet.Cell(iRow, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(iRow, 1).Value.Equals("") Then
                            AdditionalData.Add(Sheet.Cell(iRow, 1).Value)
                            AdditionalDataValue.Add(Sheet.Cell(iRow, 2).Value)
                        End If

                End Select
            Next
            ' Notes becomes an n by 2 array of label and value. It is only created when at least
            ' one note row was found.
            If AdditionalDataFound AndAlso AdditionalData.Count > 0 Then
                ReDim Data.Notes(AdditionalData.Count - 1, 1)

                For iRow = 0 To AdditionalData.Count - 1
                    Data.Notes(iRow, 0) = AdditionalData(iRow)
                    Data.Notes(iRow, 1) = AdditionalDataValue(iRow)
                Next
            End If
        Else
            MsgBox("No valid Excel-File!")
            Return Nothing
        End If

        Dim MeasurementsFound As Boolean = False

        'Tension
        Dim dtTension As ArrayList
        Dim objTension As TensionmeterValue
        'Scales
        Dim dtWeight As ArrayList
        Dim objWeight As ScalesValue

        ' The combined sheet uses column A for time, B for bottom tension, C for top tension, D
        ' for temperature and E for gross weight. Each row feeds both the tension series and the
        ' weight series, with the same timestamp.
        If Book.TryGetWorksheet("Measurements", Sheet) Then
            If Not Sheet.Cell(2, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(2, 1).Value.Equals("") Then
                MeasurementsFound = True

                dtTension = New ArrayList
                dtWeight = New ArrayList

                ' Rows run from 2 to the last used cell in column A. Blank cells further right
                ' convert through the same decimal-separator replacement.
                For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                    DateTime.TryParse(Sheet.Cell(i, 1).Value, objTension.DateTime)
                    objTension.TensionBottom = Replace(Replace(Sheet.Cell(i, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    objTension.TensionTop = Replace(Replace(Sheet.Cell(i, 3).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    objTension.Temperatur = Replace(Replace(Sheet.Cell(i, 4).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    DateTime.TryParse(Sheet.Cell(i, 1).Value, objWeight.DateTime)
                    objWeight.GrossWeight = Replace(Replace(Sheet.Cell(i, 5).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

                    dtTension.Add(objTension)
                    dtWeight.Add(objWeight)
                Next

                Data.Tension.Length = dtTension.Count - 1
                Data.Tension.PressureTransducerLocationCorrection = 1.91295
                ' The bottom offset uses Z2 and the top offset uses Z1, each scaled by 0.981. For
                ' example, Z2 = 1.25 gives 1.22625.
                Data.Tension.OffsetBottom = Data.Z2 * 0.981
                Data.Tension.OffsetTop = Data.Z1 * 0.981

                For i As Integer = 0 To dtTension.Count - 1
                    Data.Tension.DateTime(i) = dtTension(i).DateTime
                    Data.Tension.TensionTop(i) = dtTension(i).TensionTop
                    Data.Tension(i) = dtTension(i).TensionBottom
                    Data.Tension.Temperature(i) = dtTension(i).Temperatur
                Next

                Data.Weight.Length = dtWeight.Count - 1

                For i As Integer = 0 To dtWeight.Count - 1
                    Data.Weight.DateTime(i) = dtWeight(i).DateTime
                    Data.Weight(i) = dtWeight(i).GrossWeight
                Next
            End If
        End If

        ' This branch runs only when the combined sheet was missing or had an empty A2. The
        ' tension sheet uses the first four columns of the combined layout.
        If Not MeasurementsFound And Book.TryGetWorksheet("Measurements-Tension", Sheet) Then
            If Not Sheet.Cell(2, 1).Value.Equals(DBNull.Value) And Not Sheet.Cell(2, 1).Value.Equals("") Then
                MeasurementsFound = True

                dtTension = New ArrayList

                For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                    DateTime.TryParse(Sheet.Cell(i, 1).Value, objTension.DateTime)
                    objTension.TensionBottom = Replace(Replace(Sheet.Cell(i, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    objTension.TensionTop = Replace(Replace(Sheet.Cell(i, 3).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    objTension.Temperatur = Replace(Replace(Sheet.Cell(i, 4).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

                    dtTension.Add(objTension)
                Next

                Data.Tension.Length = dtTension.Count - 1
                Data.Tension.PressureTransducerLocationCorrection = 1.91295
                Data.Tension.OffsetBottom = Data.Z2 * 0.981
                Data.Tension.OffsetTop = Data.Z1 * 0.981

                For i As Integer = 0 To dtTension.Count - 1
                    Data.Tension.DateTime(i) = dtTension(i).DateTime
                    Data.Tension.TensionTop(i) = dtTension(i).TensionTop
                    Data.Tension(i) = dtTension(i).TensionBottom
                    Data.Tension.Temperature(i) = dtTension(i).Temperatur
                Next
            End If

            ' The weight sheet, with time in A and gross weight in B, is read whenever the tension
            ' sheet exists. If the tension sheet's A2 was empty, the import is still rejected
            ' below.
            If Book.TryGetWorksheet("Measurements-Weight", Sheet) Then
                dtWeight = New ArrayList

                For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                    DateTime.TryParse(Sheet.Cell(i, 1).Value, objWeight.DateTime)
                    objWeight.GrossWeight = Replace(Replace(Sheet.Cell(i, 2).Value, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

                    dtWeight.Add(objWeight)
                Next

                Data.Weight.Length = dtWeight.Count - 1

                For i As Integer = 0 To dtWeight.Count - 1
                    Data.Weight.DateTime(i) = dtWeight(i).DateTime
                    Data.Weight(i) = dtWeight(i).GrossWeight
                Next
            End If
        End If

        ' Without readings from either layout, the workbook is rejected, even though the
        ' Information sheet was valid.
        If Not MeasurementsFound Then
            MsgBox("No valid Excel-File!")
            Return Nothing
        End If

        'Manual evaluation points
        If Book.TryGetWorksheet("Evaluation-Retention manual", Sheet) AndAlso Sheet.Column(1).LastCellUsed.Address.RowNumber > 1 Then
            ' The manual sheets are read only when column A has a data row below the header.
            ' Retention and conductivity sheets give three columns each, and the WP4 sheet gives
            ' seven.
            ReDim Data.EVATH_MAN(Sheet.Column(1).LastCellUsed.Address.RowNumber - 2, 2)

            For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                Data.EVATH_MAN(i - 2, 0) = Sheet.Cell(i, 1).Value
                Data.EVATH_MAN(i - 2, 1) = Sheet.Cell(i, 2).Value
                Data.EVATH_MAN(i - 2, 2) = Sheet.Cell(i, 3).Value
            Next
        End If

        ' Each of the seven columns A to G is copied with VB's implicit conversion. A non-numeric
        ' cell raises an exception out of this function.
        If Book.TryGetWorksheet("Evaluation-WP4 manual", Sheet) AndAlso Sheet.Column(1).LastCellUsed.Address.RowNumber > 1 Then
            ReDim Data.EVATH_WP4(Sheet.Column(1).LastCellUsed.Address.RowNumber - 2, 6)

            For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                Data.EVATH_WP4(i - 2, 0) = Sheet.Cell(i, 1).Value
                Data.EVATH_WP4(i - 2, 1) = Sheet.Cell(i, 2).Value
                Data.EVATH_WP4(i - 2, 2) = Sheet.Cell(i, 3).Value
                Data.EVATH_WP4(i - 2, 3) = Sheet.Cell(i, 4).Value
                Data.EVATH_WP4(i - 2, 4) = Sheet.Cell(i, 5).Value
                Data.EVATH_WP4(i - 2, 5) = Sheet.Cell(i, 6).Value
                Data.EVATH_WP4(i - 2, 6) = Sheet.Cell(i, 7).Value
            Next
        End If

        If Book.TryGetWorksheet("Evaluation-Conductivity manual", Sheet) AndAlso Sheet.Column(1).LastCellUsed.Address.RowNumber > 1 Then
            ReDim Data.EVAK_MAN(Sheet.Column(1).LastCellUsed.Address.RowNumber - 2, 2)

            For i As Integer = 2 To Sheet.Column(1).LastCellUsed.Address.RowNumber
                Data.EVAK_MAN(i - 2, 0) = Sheet.Cell(i, 1).Value
                Data.EVAK_MAN(i - 2, 1) = Sheet.Cell(i, 2).Value
                Data.EVAK_MAN(i - 2, 2) = Sheet.Cell(i, 3).Value
            Next
        End If


        ' The imported record is saved under the workbook's name with the .bhdx extension.
        Filename = IO.Path.ChangeExtension(Filename, ".bhdx")
        Data.FileName = Filename

        ' An unset stop time becomes the last tension timestamp. When the air-entry flag is set,
        ' Calculation.FindStopPoint is run instead, and a stop time read from the sheet may then
        ' be replaced.
        If Data.StopCalculation = Nothing And Not Data.UseAirEntryPoint Then
            Data.StopCalculation = Data.Tension.DateTime(Data.Tension.DateTime.Length - 1)
        ElseIf Data.UseAirEntryPoint Then
            Calculation.FindStopPoint(Data, False)
        End If
        ' An unset or unparsable start time falls back to the first tension timestamp.
        If Data.StartCalcualtion = Nothing Then
            Data.StartCalcualtion = Data.Tension.DateTime(0)
        End If

        ' The bottom stop time copies the general stop time only when the air-entry point is not
        ' used.
        If Data.StopCalculationBottom = Nothing And Not Data.UseAirEntryPoint Then
            Data.StopCalculationBottom = Data.StopCalculation
        End If

        Return Data

    End Function

#End Region

    ''' <summary>
    ''' Loads a record from three CSV files that share a base name. The config file must come first
    ''' because ParseCSVTension needs Z1 and Z2 for its offsets. Tension must come before weight
    ''' because ParseCSVWeight reads tension timestamps.
    ''' </summary>
    Public Function OpenCSVSimple(ByRef Filename As String, ByVal CSVSeperator As Char) As HypropData

        ' "_Config.csv" is removed case-insensitively. For example, "probe_config.csv" leads to
        ' probe_config.csv, probe_tension.csv and probe_weight.csv.
        Filename = Replace(Filename, "_Config.csv", "", 1, -1, CompareMethod.Text)
        Dim Data As New HypropData(OriginValue.CSV)

        ' Only the config parser catches its own errors. A missing tension or weight file raises
        ' an exception from its StreamReader instead of giving Nothing.
        If ParseCSVConfig(Filename & "_config.csv", CSVSeperator, Data) Then
            If Not ParseCSVTension(Filename & "_tension.csv", CSVSeperator, Data) Then Return Nothing
            If Not ParseCSVWeight(Filename & "_weight.csv", CSVSeperator, Data) Then Return Nothing
        Else
            Return Nothing
        End If
        ' The calculation window spans the whole tension series. The file name set here replaces
        ' the one ParseCSVConfig derived from the sample name.
        Filename = Filename & ".bhd"
        Data.StartCalcualtion = Data.Tension.DateTime(0)
        Data.StopCalculation = Data.Tension.DateTime(Data.Tension.DateTime.Length - 1)
        Data.FileName = Filename

        Return Data

    End Function
    ''' <summary>
    ''' Reads the config file with no header skip. Row j holds a label and a value, and only the
    ''' second field (i = 1) of each row is used. Rows 1 to 16 map in fixed order to the sample
    ''' name, geometry, weights, bubble points, density, errors, addresses, serial number and device
    ''' name.
    ''' </summary>
    Public Function ParseCSVConfig(ByVal Filename As String, ByVal CSVSeperator As Char, ByRef Data As HypropData) As Boolean

        Try
            Dim StrC As New IO.StreamReader(Filename)
            Dim strData As String = StrC.ReadToEnd()
            StrC.Close()

            ' The separator is passed in rather than detected. This is the same regex as the other
            ' parsers.
            Dim reg As Regex = New Regex("((?<field>[^""" & CSVSeperator & "\r\n]+)|""(?<field>([^""]|"""")+)"")(" & CSVSeperator & "|(?<rowbreak>\r\n|\n|$))")
            Dim i, j, n As Integer
            Dim FoundRowBreak, CU As String
            ' Rows are counted from 1 so that j matches the fixed positions in the Select below.
            ' Rows beyond 16 are ignored.
            j = 1
            FoundRowBreak = ""
            CU = ""

            Dim m As MatchCollection = reg.Matches(strData)

            For Each regMatch As Match In m
                CU = regMatch.Result("${field}").Replace("""""", """")
                FoundRowBreak = regMatch.Result("${rowbreak}")
                If CU.Length > 0 Then
                    ' Field 0 of each row is its label and is never read. Matching is by position
                    ' only, so a missing or reordered line shifts every later setting.
                    Select Case i
                        Case 1
                            Select Case j
                                Case 1
                                    Data.SampleName = CU
                                Case 2
                                    Data.V = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 3
                                    Data.Zcol = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 4
                                    Data.Z1 = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 5
                                    Data.Z2 = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 6
                                    Data.MK_Weight = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 7
                                    Data.Soilsamplering_Weight = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 8
                                    Data.BubbelPointTop = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 9
                                    Data.BubbelPointBottom = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 10
                                    Data.DensitySoildSubstance = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 11
                                    Data.sigma_h = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 12
                                    Data.sigma_w = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                Case 13
                                    Data.Busnumber = CU
                                Case 14
                                    Data.Subaddress = CU
                                Case 15
                                    Data.MKSerialNumber = CU
                                Case 16
                                    Data.MKName = CU
                            End Select
                    End Select
                    i += 1
                End If

                If FoundRowBreak.Length > 0 Then
                    n += 1
                    i = 0
                    j += 1
                End If

            Next
            Data.TensiometerVersion = Double.NaN
            Data.FirmwareVersion = Double.NaN
            Data.HardwareVersion = ""

            ' DirectoryInfo is used only to split off the file name. Removing di.Name from the
            ' full path leaves the folder with its trailing separator.
            Dim di As New IO.DirectoryInfo(Filename)

            ' For example, a config file in folder X with sample name "A1" gives X\A1.bhd.
            Data.FileName = Replace(di.FullName, di.Name, "") & Data.SampleName & ".bhd"

            StrC.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Skips the header, then reads rows of time and gross weight into the weight series. It also
    ''' sets the calculation window from the tension series, so ParseCSVTension must already have
    ''' filled Data.Tension.
    ''' </summary>
    Public Function ParseCSVWeight(ByVal Filename As String, ByVal CSVSeperator As Char, ByRef Data As HypropData) As Boolean


        Dim StrC As New IO.StreamReader(Filename)
        StrC.ReadLine()
        Dim strData As String = StrC.ReadToEnd()
        StrC.Close()

        Dim reg As Regex = New Regex("((?<field>[^""" & CSVSeperator & "\r\n]+)|""(?<field>([^""]|"""")+)"")(" & CSVSeperator & "|(?<rowbreak>\r\n|\n|$))")
        Dim dtWeight As New ArrayList
        Dim objWeight As ScalesValue
        Dim i, j As Integer
        Dim FoundRowBreak, CU As String
        FoundRowBreak = ""
        CU = ""

        Dim m As MatchCollection = reg.Matches(strData)

        ' Fields are assigned by position within the row, and the row is appended when its row
        ' break is seen.
        For Each regMatch As Match In m
            CU = regMatch.Result("${field}").Replace("""""", """")
            FoundRowBreak = regMatch.Result("${rowbreak}")
            If CU.Length > 0 Then
                Select Case i
                    Case 0
                        ' The first date that fails to parse aborts the whole weight import with
                        ' False. Any weights already collected are not written to Data.
                        If Not DateTime.TryParse(Replace(CU, "*", "-"), objWeight.DateTime) Then Return False
                    Case 1
                        objWeight.GrossWeight = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                End Select
                i += 1
            End If

            ' A row is appended only at a row break. Empty fields produce no match, so they leave
            ' the previous row's value in place.
            If FoundRowBreak.Length > 0 Then
                j += 1
                dtWeight.Add(objWeight)
                i = 0
            End If

        Next
        ' At end of text the rowbreak group matches an empty string. If the last line has no
        ' newline, its row has not been appended yet, so it is added here.
        If FoundRowBreak.Length = 0 Then dtWeight.Add(objWeight)

        Data.Weight.Length = dtWeight.Count - 1

        For i = 0 To dtWeight.Count - 1
            Data.Weight.DateTime(i) = dtWeight(i).DateTime
            Data.Weight(i) = dtWeight(i).GrossWeight
        Next

        ' The start time and bottom stop time come from the tension series. The stop time indexes
        ' Tension.Length - 1.
        Data.StartCalcualtion = Data.Tension.DateTime(0)
        Data.StopCalculationBottom = Data.Tension.DateTime(Data.Tension.Length - 1)

        Return True

    End Function
    ''' <summary>
    ''' Skips the header, then reads rows of time, bottom tension, top tension and temperature. It
    ''' also sets the sensor offsets from Z1 and Z2, so the config must be parsed first.
    ''' </summary>
    Public Function ParseCSVTension(ByVal Filename As String, ByVal CSVSeperator As Char, ByRef Data As HypropData) As Boolean

        Dim StrC As New IO.StreamReader(Filename)
        StrC.ReadLine()
        Dim strData As String = StrC.ReadToEnd()
        StrC.Close()

        Dim reg As Regex = New Regex("((?<field>[^""" & CSVSeperator & "\r\n]+)|""(?<field>([^""]|"""")+)"")(" & CSVSeperator & "|(?<rowbreak>\r\n|\n|$))")
        Dim dtTension As New ArrayList
        Dim objTension As TensionmeterValue
        Dim i, j As Integer
        Dim FoundRowBreak, CU As String
        FoundRowBreak = ""
        CU = ""

        Dim m As MatchCollection = reg.Matches(strData)

        For Each regMatch As Match In m
            CU = regMatch.Result("${field}").Replace("""""", """")
            ' Tabs inside a field become spaces. When tab is the separator, fields never contain
            ' one, so this only matters for other separators.
            CU = CU.Replace(vbTab, " ")
            FoundRowBreak = regMatch.Result("${rowbreak}")
            If CU.Length > 0 Then
                Select Case i

                    Case 0
                        ' "*" in a date is read as "-", as in the weight file. Unlike there, an
                        ' unparsable date does not stop the import; the row keeps DateTime.MinValue.
                        DateTime.TryParse(Replace(CU, "*", "-"), objTension.DateTime)
                    Case 1
                        objTension.TensionBottom = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case 2
                        objTension.TensionTop = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Case 3
                        objTension.Temperatur = Replace(Replace(CU, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

                End Select
                i += 1
            End If

            If FoundRowBreak.Length > 0 Then
                j += 1
                dtTension.Add(objTension)
                i = 0

            End If

        Next
        If FoundRowBreak.Length = 0 Then dtTension.Add(objTension)

        ' The final row without a trailing newline was added above. Length is then set to Count -
        ' 1 while the loop below writes indices 0 to Count - 1.
        Data.Tension.Length = dtTension.Count - 1
        Data.Tension.PressureTransducerLocationCorrection = 1.91295
        ' The offsets are computed as in the Excel import. For example, Z1 = 5 gives an OffsetTop
        ' of 4.905.
        Data.Tension.OffsetBottom = Data.Z2 * 0.981
        Data.Tension.OffsetTop = Data.Z1 * 0.981


        For i = 0 To dtTension.Count - 1
            Data.Tension.DateTime(i) = dtTension(i).DateTime
            Data.Tension.TensionTop(i) = dtTension(i).TensionTop
            Data.Tension(i) = dtTension(i).TensionBottom
            Data.Tension.Temperature(i) = dtTension(i).Temperatur
        Next

        Return True
    End Function

End Module
