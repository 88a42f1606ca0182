' Finds key time points in a tension and weight time series: stop points for the calculation and
' air-entry points. It then packs the chosen measurement window into arrays for a native
' evaluation routine and prepares weighted retention and conductivity points for a native fitting
' routine. FindStopPoint and FindAirEntry write their time stamps into the HypropData object
' passed ByRef. MeasuredData reads those fields to choose its index windows, so the finders must
' run before it. MeasuredData stores the EVATH, EVAK and OUTINTERPOL results on the data object,
' and Fitting reads EVATH and EVAK from its HypropDataBase argument. Each native call gets only
' the first element of every array plus separate counts, so each array has to be sized to match
' its count before the call.
Imports System.Threading

Public Class Calculation
    ''' <summary>
    ''' Entry point "FortranCall" in HYPROPDLL.dll. Every parameter is ByRef, so callers pass an
    ''' array's first element, and the sizes travel separately as IN_NH1, IN_NH2, IN_NW and the
    ''' INTERINT values. The argument order here is positional, so any change to the native
    ''' signature needs the matching change in both calls in MeasuredData.
    ''' </summary>
    Public Declare Sub HYPROPDLL Lib "HYPROPDLL.dll" Alias "FortranCall" (ByRef Method As Integer, ByRef GEOM As Double, ByRef WC_INI As Double, ByRef TPower As Double, ByRef UNCERT As Double, ByRef INTERINT As Integer, ByRef DATA_P_Top As _
                                              Double, ByRef DATA_P_Bottom As Double, ByRef DATA_W As Double, _
                                          ByRef IN_NH1 As Integer, ByRef IN_NH2 As Integer, ByRef IN_NW As _
                                          Integer, ByRef IN_MEANFLAG As Integer, ByRef EVATH As Double, _
                                          ByRef EVAK As Double, ByRef OutInterpol As Double)

    ''' <summary>
    ''' Entry point with the same alias name in a different library, SHYFITDLL.dll. It is called
    ''' only from Fitting, which fills the slots by position, so the parameter names here are not
    ''' always the names of the variables Fitting passes.
    ''' </summary>
    Public Declare Sub SHYFITDLL Lib "SHYFITDLL.dll" Alias "FortranCall" (ByRef Height As Double, ByRef Fitinfo As Integer, ByRef IN_FUNKTYP As Integer, ByRef IN_PARVECINI As Double, ByRef LOWBON As Double, ByRef UPBON As Double, ByRef IFFIT As Integer, ByRef IN_PARMAX As Integer, ByRef IN_NPARA As Integer, ByRef IN_WEIGHTFLAG As Integer, ByRef WFLOATPAR As Double, ByRef SCEPAR As Integer, ByRef LMINTPAR As Integer, ByRef LMFLOATPAR As Double, ByRef EVATH As Double, ByRef EVAK As Double, ByRef NTH As Integer, ByRef NK As Integer, ByRef IN_ANZ_HYDF As Integer, ByRef PFBOUNS As Double, ByRef IN_UNCERTFLAG As Integer, ByRef HYDF As Double, ByRef AUTFUNCUNCERT As Double, ByRef PARVEC As Double, ByRef PARUNCERT As Double, ByRef OUTKORR As Double, ByRef STATARR As Double)


    'Function to Find the stoppoint manually
    Public Shared Function FindStopPoint(ByRef data As HypropData, Optional Silent As Boolean = False) As Boolean
        ' Resolves the top stop point first and the bottom stop point second, because the bottom
        ' fallback is measured from the stored top value. When a detector fails, a value already
        ' stored on data is kept, and otherwise a fallback time is chosen. Silent suppresses the
        ' message boxes.
        Dim StopCalculationBottom As DateTime
        ' Comparing a DateTime with Nothing compares it with the default DateTime value. A default
        ' result from the detector is therefore treated as "no point found" throughout this
        ' method.
        Dim StopCalculationTop As DateTime = data.Tension.DetectStopPointTop()
        If StopCalculationTop = Nothing And data.StopCalculationTop = Nothing Then
            ' Fallback when nothing was detected or stored: the timestamp two thirds of the way
            ' along the series, using integer division. For Length 30, (30 \ 3) * 2 = 20, so index
            ' 20 is used.
            data.StopCalculationTop = data.Tension.DateTime((data.Tension.Length \ 3) * 2)
            If Silent = False Then
                MsgBox("No 'Stop Point Top' was found!")
            End If
        ElseIf StopCalculationTop = Nothing And data.StopCalculationTop <> Nothing AndAlso Silent = False Then
            ' The detector failed, but an earlier stop point is stored on data; it is kept
            ' unchanged and only the warning is shown.
            MsgBox("No 'Stop Point Top' was found!")
        ElseIf data.Weight.DateTime IsNot Nothing AndAlso StopCalculationTop > data.Weight.DateTime(data.Weight.DateTime.Length - 1) Then
            For i As Integer = data.Tension.DateTime.Length - 1 To 0 Step -1
                If data.Tension.DateTime(i) <= data.Weight.DateTime(data.Weight.DateTime.Length - 1) Then
                    data.StopCalculationTop = data.Tension.DateTime(i)
                    Exit For
                End If
            Next
        Else
            ' Normal case: the detected time is stored as is.
            data.StopCalculationTop = StopCalculationTop
        End If

        StopCalculationBottom = data.Tension.DetectStopPointBottom()
        If StopCalculationBottom = Nothing And data.StopCalculationBottom = Nothing Then
            ' Bottom fallback offset is a tenth of the minutes from the resolved top stop point to
            ' the last tension sample. For example, 600 minutes gives 60, and the first tension
            ' timestamp at or after top + 60 minutes becomes the bottom stop point.
            Dim StopPointoffset As Integer = DateDiff(DateInterval.Minute, data.StopCalculationTop, data.Tension.DateTime(data.Tension.Length - 1))
            StopPointoffset = StopPointoffset \ 10
            For i As Integer = 0 To data.Tension.DateTime.Length - 1
                If data.Tension.DateTime(i) >= data.StopCalculationTop.AddMinutes(StopPointoffset) Then
                    data.StopCalculationBottom = data.Tension.DateTime(i)
                    Exit For
                End If
            Next
            If Silent = False Then
                MsgBox("No 'Stop Point Bottom' was found!")
            End If
        ElseIf StopCalculationBottom = Nothing And data.StopCalculationBottom <> Nothing AndAlso Silent = False Then
            MsgBox("No 'Stop Point Bottom' was found!")
        ElseIf data.Weight.DateTime IsNot Nothing AndAlso StopCalculationBottom > data.Weight.DateTime(data.Weight.DateTime.Length - 1) Then
            For i As Integer = data.Tension.DateTime.Length - 1 To 0 Step -1
                If data.Tension.DateTime(i) <= data.Weight.DateTime(data.Weight.DateTime.Length - 1) Then
                    data.StopCalculationBottom = data.Tension.DateTime(i)
                    Exit For
                End If
            Next
        Else
            data.StopCalculationBottom = StopCalculationBottom
        End If
        ' Returns False only when both detectors failed. StopCalculation then takes the stored top
        ' value, which may be the two-thirds fallback.
        If StopCalculationTop = Nothing And StopCalculationBottom = Nothing Then
            data.StopCalculation = data.StopCalculationTop
            Return False
        Else
            ' Otherwise StopCalculation becomes the earlier of the two detected local values. IIf
            ' evaluates both branches, which is harmless here because they are plain variables.
            data.StopCalculation = IIf(StopCalculationTop >= StopCalculationBottom, StopCalculationBottom, StopCalculationTop)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resolves the top air-entry time first and then the bottom one, whose fallback offset is
    ''' measured from the new top air-entry time. Results go into TensionTopBubblePoint and
    ''' TensionBottomBubblePoint, and this can move StopCalculationTop or StopCalculationBottom. Any
    ''' exception returns False and leaves whatever fields were already written.
    ''' </summary>
    Public Shared Function FindAirEntry(ByRef data As HypropData, Optional Silent As Boolean = False) As Boolean
        Try
            Dim BubblePointTop As DateTime = FindAirEntryTop(data)
            ' And binds tighter than Or, so this branch runs when nothing was detected and nothing
            ' is stored, or when the top stop point lies after the detected air-entry time.
            If BubblePointTop = Nothing And data.TensionTopBubblePoint = Nothing Or data.StopCalculationTop > BubblePointTop Then
                ' Fallback offset is a fifth of the minutes from the top stop point to the last
                ' sample. The loop sets the air-entry time to stop point + offset, provided some
                ' tension timestamp reaches it.
                Dim offset As Integer = DateDiff(DateInterval.Minute, data.StopCalculationTop, data.Tension.DateTime(data.Tension.Length - 1))
                offset = offset \ 5
                For i As Integer = 0 To data.Tension.DateTime.Length - 1
                    If data.Tension.DateTime(i) >= data.StopCalculationTop.AddMinutes(offset) Then
                        data.TensionTopBubblePoint = data.StopCalculationTop.AddMinutes(offset)
                        Exit For
                    End If
                Next
                If Silent = False Then
                    MsgBox("No 'Air Entry Point Top' was found!")
                End If
                ' Whenever the last sample is not the top stop point itself, the air-entry time is
                ' moved to the last sample, replacing the value set by the loop above.
                If data.Tension.DateTime(data.Tension.DateTime.Length - 1) <> data.StopCalculationTop Then
                    BubblePointTop = data.Tension.DateTime(data.Tension.DateTime.Length - 1)
                    data.TensionTopBubblePoint = data.Tension.DateTime(data.Tension.DateTime.Length - 1)
                Else
                    ' The stop point is the last sample here. Its index is found, the stop point
                    ' is moved to the timestamp at index (Length - FirstPoint) / 2 (rounded by
                    ' CInt, which rounds halves to even), and the air-entry time goes to the last
                    ' sample.
                    Dim FirstPoint As Integer
                    For FirstPoint = 0 To data.Tension.DateTime.Length - 1
                        If data.Tension.DateTime(FirstPoint) = data.StopCalculationTop Then
                            Exit For
                        End If
                    Next
                    data.StopCalculationTop = data.Tension.DateTime(CInt((data.Tension.DateTime.Length - FirstPoint) / 2))
                    data.TensionTopBubblePoint = data.Tension.DateTime(data.Tension.DateTime.Length - 1)
                End If
            ElseIf BubblePointTop = Nothing And data.TensionTopBubblePoint <> Nothing AndAlso Silent = False Then
                MsgBox("No 'Air Entry Point Top' was found!")
            Else
                data.TensionTopBubblePoint = BubblePointTop
            End If
            Dim BubblePointBottom As DateTime = FindAirEntryBottom(data)
            ' Same test as for the top point, applied to the bottom detector and the bottom stop
            ' point.
            If BubblePointBottom = Nothing And data.TensionBottomBubblePoint = Nothing Or data.StopCalculationBottom > BubblePointBottom Then
                ' Bottom fallback offset is an eighth of the minutes from the top air-entry time
                ' to the last sample, added to the bottom stop point. The top air-entry time must
                ' therefore be resolved first.
                Dim offset As Integer = DateDiff(DateInterval.Minute, data.TensionTopBubblePoint, data.Tension.DateTime(data.Tension.Length - 1))
                offset = offset \ 8
                For i As Integer = 0 To data.Tension.DateTime.Length - 1
                    If data.Tension.DateTime(i) >= data.StopCalculationBottom.AddMinutes(offset) Then
                        data.TensionBottomBubblePoint = data.StopCalculationBottom.AddMinutes(offset)
                        Exit For
                    End If
                Next
                If Silent = False Then
                    MsgBox("No  'Air Entry Point Bottom' was found!")
                End If
                If data.Tension.DateTime(data.Tension.DateTime.Length - 1) <> data.StopCalculationBottom Then
                    data.TensionBottomBubblePoint = data.Tension.DateTime(data.Tension.DateTime.Length - 1)
                Else
                    Dim FirstPoint As Integer
                    For FirstPoint = 0 To data.Tension.DateTime.Length - 1
                        ' The search matches the top air-entry time, not the bottom stop point, so
                        ' FirstPoint here is the index of that top timestamp.
                        If data.Tension.DateTime(FirstPoint) = data.TensionTopBubblePoint Then
                            Exit For
                        End If
                    Next
                    data.StopCalculationBottom = data.Tension.DateTime(CInt((data.Tension.DateTime.Length - FirstPoint) / 2))
                    data.TensionBottomBubblePoint = data.Tension.DateTime(data.Tension.DateTime.Length - 1)
                End If
            ElseIf BubblePointBottom = Nothing And data.TensionBottomBubblePoint <> Nothing AndAlso Silent = False Then
                MsgBox("No  'Air Entry Point Bottom' was found!")
            Else
                data.TensionBottomBubblePoint = BubblePointBottom
            End If
            ' True only when both detectors returned a time. The fallbacks above still fill the
            ' fields when False is returned.
            If BubblePointBottom = Nothing Or BubblePointTop = Nothing Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Looks back from the last tension sample above 500 and takes two reference samples, one more
    ''' than DeltaT1 hours earlier and one more than DeltaT2 hours earlier. It extends the straight
    ''' line through them and scans forward from the older reference for the first sample that drops
    ''' more than DELTA below that line while still falling. It returns that sample's time, or the
    ''' default DateTime when there is no such sample or anything throws.
    ''' </summary>
    Public Shared Function FindAirEntryBottom(Data As HypropData) As DateTime
        Try
            Dim Index As Integer
            Dim TimeStamp As DateTime
            Dim TensionAtStop As Single
            For i As Integer = Data.Tension.Length To 0 Step -1
                If Data.Tension(i) > 500 Then
                    Index = i
                    TimeStamp = Data.Tension.DateTime(i)
                    TensionAtStop = Data.Tension(i)
                    Exit For
                End If
            Next
            ' For a Single, Nothing is 0, so this detects that no sample above 500 was found.
            If TensionAtStop = Nothing Then
                Return Nothing
            End If
            Dim Index_1 As Integer
            Dim Index_2 As Integer
            For i As Integer = Index To 0 Step -1
                ' Index_1 stays 0 when no sample is older than DeltaT1 hours before the anchor;
                ' the same holds for Index_2 below.
                If Data.Tension.DateTime(i) < TimeStamp.AddHours(-Data.DeltaT1) Then
                    Index_1 = i
                    Exit For
                End If
            Next
            For i As Integer = Index_1 To 0 Step -1
                If Data.Tension.DateTime(i) < TimeStamp.AddHours(-Data.DeltaT2) Then
                    Index_2 = i
                    Exit For
                End If
            Next
            ' ToOADate counts in days, so the slope is tension per day. Example: 600 at day 10.0
            ' and 580 at day 9.9 give a slope of 200 and an intercept of 600 - 200 * 10 = -1400,
            ' so the line predicts 590 at day 9.95.
            Dim Slope As Single = (Data.Tension(Index_2) - Data.Tension(Index_1)) / (Data.Tension.DateTime(Index_2).ToOADate - Data.Tension.DateTime(Index_1).ToOADate)
            Dim Intercept As Single = Data.Tension(Index_1) - Slope * (Data.Tension.DateTime(Index_1).ToOADate)
            Dim VergleichWert As New DateTime
            Dim StopPoint As Integer
            Dim TensionLine As Single
            For i As Integer = Index_2 To Index - 1
                TensionLine = Intercept + Slope * Data.Tension.DateTime(i).ToOADate
                ' Uses And, so both tests are always evaluated. i + 1 stays within range because
                ' the loop ends at Index - 1.
                If (Data.Tension(i) + Data.DELTA < TensionLine And Data.Tension(i + 1) < Data.Tension(i)) Then
                    StopPoint = i
                    VergleichWert = Data.Tension.DateTime(i)
                    Exit For
                End If
            Next
            ' VergleichWert keeps its default value if the loop never exits early, which callers
            ' read as "not found".
            Return VergleichWert
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Same line-deviation search as FindAirEntryBottom, but on TensionTop and with fixed constants
    ''' in place of the DeltaT1, DeltaT2 and DELTA values on the data object.
    ''' </summary>
    Public Shared Function FindAirEntryTop(Data As HypropData) As DateTime

        'Datapoint for stop calculation should be not older then 2 hours
        Dim DeltaTime1 As Single = 2 'in h
        ' The second reference sample must be more than 4 hours before the anchor sample.
        Dim DeltaTime2 As Single = 4 'in h
        ' How far below the fitted line a sample must fall to count, in the same units as
        ' TensionTop.
        Dim DELTA As Single = 4 'in cbar
        Dim Index As Integer
        Dim TimeStamp As DateTime
        Dim TensionAtStop As Single
        Dim Index_1 As Integer
        Dim Index_2 As Integer
        Dim Slope As Single
        Dim Intercept As Single
        Dim VergleichWert As New DateTime
        Dim TensionLine As Single
        Dim StopPoint As Integer
        Try
            ' if there is a value large than 500, start looking the last large value that is 500
            For i As Integer = Data.Tension.Length To 0 Step -1
                ' The last TensionTop sample above 500 is the anchor; if none exists,
                ' TensionAtStop stays 0 and the method returns the default DateTime.
                If Data.Tension.TensionTop(i) > 500 Then
                    Index = i
                    TimeStamp = Data.Tension.DateTime(i)
                    TensionAtStop = Data.Tension.TensionTop(i)
                    Exit For
                End If
            Next
            If TensionAtStop = Nothing Then
                Return Nothing
            End If
            ' search the datapoint before the last large value
            For i As Integer = Index To 0 Step -1
                If Data.Tension.DateTime(i) < TimeStamp.AddHours(-DeltaTime1) Then
                    Index_1 = i
                    Exit For
                End If
            Next

            'search the datapoint before the previous datapoint
            For i As Integer = Index_1 To 0 Step -1
                If Data.Tension.DateTime(i) < TimeStamp.AddHours(-DeltaTime2) Then
                    Index_2 = i
                    Exit For
                End If
            Next

            ' make the linientension graph
            Slope = (Data.Tension.TensionTop(Index_2) - Data.Tension.TensionTop(Index_1)) / (Data.Tension.DateTime(Index_2).ToOADate - Data.Tension.DateTime(Index_1).ToOADate)
            ' Intercept of the line in OADate days, so evaluating it at any sample's ToOADate
            ' gives the expected tension there.
            Intercept = Data.Tension.TensionTop(Index_1) - Slope * (Data.Tension.DateTime(Index_1).ToOADate)
            VergleichWert = Nothing
            For i As Integer = Index_2 To Index - 1
                TensionLine = Intercept + Slope * Data.Tension.DateTime(i).ToOADate
                ' First sample that is more than DELTA below the line and followed by a lower
                ' value marks the air-entry time.
                If (Data.Tension.TensionTop(i) + DELTA < TensionLine And Data.Tension.TensionTop(i + 1) < Data.Tension.TensionTop(i)) Then
                    StopPoint = i
                    VergleichWert = Data.Tension.DateTime(i)
                    Exit For
                End If
            Next

            Return VergleichWert

        Catch ex As Exception
            Return Nothing

        End Try

    End Function


#Region "MeasuredData"

    ''' <summary>
    ''' Builds the time window from the stored start and stop times and converts tension and weight
    ''' samples into day-based arrays. It calls HYPROPDLL once with the plain window. If a usable
    ''' air-entry point lies after the stop time, it calls again with one extra row holding that
    ''' point and appends the last valid result row of the second run to EVATH, EVAK and
    ''' OUTINTERPOL. Returns False on too little data or a failed native call.
    ''' </summary>
    Public Function MeasuredData(ByRef Data As HypropData) As Boolean

        ' The native routine's method number is Data.Method plus one.
        Dim Method As Integer = Data.Method + 1
        ' Geometry packed in the order the native routine reads it; element 4 is VolumeCorrection
        ' minus one.
        Dim GEOM(4) As Double
        GEOM(0) = Data.Zcol
        GEOM(1) = Data.A
        GEOM(2) = Data.Z1
        GEOM(3) = Data.Z2
        GEOM(4) = Data.VolumeCorrection - 1
        Dim OUTINTERPOL(,) As Double
        Dim WC_INI As Double = Data.InitialWatercontent
        Dim TPower As Double = Data.TPower
        Dim UNCERT(1) As Double
        UNCERT(0) = Data.sigma_h
        UNCERT(1) = Data.sigma_w
        ' INTERINT(2) (nbt) also sets the row count of the EVATH, EVAK and OUTINTERPOL buffers
        ' allocated below.
        Dim INTERINT(2) As Integer
        INTERINT(0) = Data.INTERPOL
        INTERINT(1) = Data.NDEG
        INTERINT(2) = Data.nbt

        Dim StartIndex_Weight As Integer = 0
        Dim StartIndex_Tension As Integer = 0
        Dim StopIndex_Tension As Integer = 0
        Dim StopIndex_Weight As Integer = 0
        'shift datatime

        For j As Integer = 0 To Data.Tension.Length
            ' A timestamp equal to its predecessor is shifted by one second. This matters because
            ' the start and stop rows below are found by exact timestamp equality.
            If j > 0 Then
                If Data.Tension.DateTime(j) = Data.Tension.DateTime(j - 1) Then
                    Data.Tension.DateTime(j) = Data.Tension.DateTime(j).AddSeconds(1)
                End If
            End If
        Next

        For j As Integer = 0 To Data.Weight.Length
            If j > 0 Then
                If Data.Weight.DateTime(j) = Data.Weight.DateTime(j - 1) Then
                    Data.Weight.DateTime(j) = Data.Weight.DateTime(j).AddSeconds(1)
                End If
            End If
        Next

        ' StartIndex_Tension stays 0 when StartCalcualtion matches no timestamp exactly; the same
        ' holds for StartIndex_Weight.
        For j As Integer = 0 To Data.Tension.Length
            If Data.StartCalcualtion = Data.Tension.DateTime(j) Then
                StartIndex_Tension = j
                Exit For
            End If
        Next
        For j As Integer = 0 To Data.Weight.Length
            If Data.StartCalcualtion = Data.Weight.DateTime(j) Then
                StartIndex_Weight = j
                Exit For
            End If
        Next
        ' Both stop indices are searched in the tension timestamps. StopIndex_Weight bounds the
        ' TensionTop rows (DATA_P_2) and StopIndex_Tension bounds the Tension rows (DATA_P_1),
        ' despite the names.
        If Data.UseAirEntryPoint = True Then

            For j As Integer = StartIndex_Tension To Data.Tension.Length
                If Data.StopCalculationBottom = Data.Tension.DateTime(j) Then
                    StopIndex_Tension = j
                    Exit For
                End If
            Next
            For j As Integer = StartIndex_Tension To Data.Tension.Length
                If Data.StopCalculationTop = Data.Tension.DateTime(j) Then
                    StopIndex_Weight = j
                    Exit For
                End If
            Next
        Else
            For j As Integer = StartIndex_Tension To Data.Tension.Length
                If Data.StopCalculation = Data.Tension.DateTime(j) Then
                    StopIndex_Tension = j
                    Exit For
                End If
            Next
            For j As Integer = StartIndex_Tension To Data.Tension.Length
                If Data.StopCalculation = Data.Tension.DateTime(j) Then
                    StopIndex_Weight = j
                    Exit For
                End If
            Next
        End If
        ' If any start index is not before any stop index, the whole tension series is used and
        ' the weight start goes back to 0.
        If StartIndex_Tension >= StopIndex_Tension Or StartIndex_Tension >= StopIndex_Weight Or
             StartIndex_Weight >= StopIndex_Tension Or StartIndex_Weight >= StopIndex_Weight Then
            StartIndex_Tension = 0
            StartIndex_Weight = 0
            StopIndex_Tension = Data.Tension.Length
            StopIndex_Weight = Data.Tension.Length
        End If

        ' Length_Tension is the upper bound of the TensionTop copy and Length_Weight that of the
        ' Tension copy. Each gets one extra row when its air-entry point is enabled (> 0), set,
        ' and later than the stop row. Example: start 0, stop 50 gives bound 51, so 52 rows, with
        ' row 51 free for the air-entry point.
        Dim Length_Tension As Integer = 0
        Dim Length_Weight As Integer = 0
        Dim UseBottomAirentryPoint As Boolean = False
        Dim UseTopAirentryPoint As Boolean = False
        If Data.UseAirEntryPoint = True Then
            If Data.BubbelPointTop > 0 AndAlso Data.TensionTopBubblePoint <> Nothing AndAlso Data.TensionTopBubblePoint > Data.Tension.DateTime(StopIndex_Weight) Then
                Length_Tension = StopIndex_Weight - StartIndex_Tension + 1
                UseTopAirentryPoint = True
            Else
                Length_Tension = StopIndex_Weight - StartIndex_Tension
            End If
            If Data.BubbelPointBottom > 0 AndAlso Data.TensionBottomBubblePoint <> Nothing AndAlso Data.TensionBottomBubblePoint > Data.Tension.DateTime(StopIndex_Tension) Then
                Length_Weight = StopIndex_Tension - StartIndex_Tension + 1
                UseBottomAirentryPoint = True
            Else
                Length_Weight = StopIndex_Tension - StartIndex_Tension
            End If
        Else
            Length_Tension = StopIndex_Weight - StartIndex_Tension
            Length_Weight = StopIndex_Tension - StartIndex_Tension
        End If
        ''''''''''''''''' Vorbereitung Berechnung ''''''''''''''''''
        Dim DATA_P_1(StopIndex_Tension - StartIndex_Tension, 1) As Double
        ' VB array bounds are upper bounds, so these arrays have Stop - Start + 1 rows. Column 0
        ' is time and column 1 the value. DATA_W runs from the weight start to the end of the
        ' weight series and is not cut at a stop point.
        Dim DATA_P_2(StopIndex_Weight - StartIndex_Tension, 1) As Double
        Dim DATA_W(Data.Weight.Length - StartIndex_Weight, 1) As Double
        Dim DATA_P_1_BP(Length_Weight, 1) As Double
        Dim DATA_P_2_BP(Length_Tension, 1) As Double

        Dim i As Integer

        ' All times, weights included, are days since the first tension row of the window.
        ' Example: 6 hours later gives 21600 s / 86400 = 0.25.
        Dim t0 As DateTime = Data.Tension.DateTime(StartIndex_Tension)
        Dim t0_secs As Double
        For i = StartIndex_Tension To StopIndex_Tension

            t0_secs = Data.Tension.DateTime(i).Subtract(t0).TotalMilliseconds / 1000

            DATA_P_1(i - StartIndex_Tension, 0) = t0_secs / (60 * 60 * 24)
            ' Tension values are negated and divided by 0.981, the same conversion used for every
            ' tension column and for the air-entry rows below.
            DATA_P_1(i - StartIndex_Tension, 1) = (Data.Tension(i) * -1) / 0.981

            t0_secs = Data.Tension.DateTime(i).Subtract(t0).TotalMilliseconds / 1000

            ' The _BP copies hold the same rows and differ only by the optional extra last row.
            DATA_P_1_BP(i - StartIndex_Tension, 0) = t0_secs / (60 * 60 * 24)
            DATA_P_1_BP(i - StartIndex_Tension, 1) = (Data.Tension(i) * -1) / 0.981

        Next
        For i = StartIndex_Tension To StopIndex_Weight
            t0_secs = Data.Tension.DateTime(i).Subtract(t0).TotalMilliseconds / 1000

            DATA_P_2(i - StartIndex_Tension, 0) = t0_secs / (60 * 60 * 24)
            DATA_P_2(i - StartIndex_Tension, 1) = (Data.Tension.TensionTop(i) * -1) / 0.981

            t0_secs = Data.Tension.DateTime(i).Subtract(t0).TotalMilliseconds / 1000

            DATA_P_2_BP(i - StartIndex_Tension, 0) = t0_secs / (60 * 60 * 24)
            DATA_P_2_BP(i - StartIndex_Tension, 1) = (Data.Tension.TensionTop(i) * -1) / 0.981
        Next

        t0 = Data.Tension.DateTime(StartIndex_Tension)
        Dim t_secs As Double
        For i = StartIndex_Weight To Data.Weight.Length
            t_secs = Data.Weight.DateTime(i).Subtract(t0).TotalMilliseconds / 1000
            DATA_W(i - StartIndex_Weight, 0) = t_secs / (60 * 60 * 24)
            DATA_W(i - StartIndex_Weight, 1) = Data.Weight.NetWeight(i)
        Next

        If UseBottomAirentryPoint = True Then
            ' The reserved extra row receives the air-entry time in days (DateDiff in seconds /
            ' 86400) and BubbelPointBottom * 1000 with the same sign and 0.981 scaling as the
            ' tension columns.
            DATA_P_1_BP(Length_Weight, 0) = DateDiff(DateInterval.Second, Data.Tension.DateTime(StartIndex_Tension), Data.TensionBottomBubblePoint) / (60 * 60 * 24)
            DATA_P_1_BP(Length_Weight, 1) = Data.BubbelPointBottom * 1000 / -0.981
        End If
        If UseTopAirentryPoint = True Then
            DATA_P_2_BP(Length_Tension, 0) = DateDiff(DateInterval.Second, Data.Tension.DateTime(StartIndex_Tension), Data.TensionTopBubblePoint) / (60 * 60 * 24)
            DATA_P_2_BP(Length_Tension, 1) = Data.BubbelPointTop * 1000 / -0.981
        End If

        ' Counts passed to the native routine are row counts, matching the arrays handed over by
        ' their first element.
        Dim IN_NH1 As Integer = DATA_P_1.GetLength(0)
        Dim IN_NH2 As Integer = DATA_P_2.GetLength(0)
        Dim IN_NW As Integer = DATA_W.GetLength(0)
        Dim EVATH(INTERINT(2) - 1, 1) As Double
        Dim EVAK(INTERINT(2) - 1, 1) As Double
        ReDim Data.OUTINTERPOL(INTERINT(2) - 1, 3)
        ReDim OUTINTERPOL(INTERINT(2) - 1, 3)
        Try
            ' Length counts all elements of these two-column arrays, so fewer than 3 weight rows
            ' or fewer than 5 rows in either tension array ends the method, which then returns
            ' False. The call below passes the TensionTop array and its count ahead of the Tension
            ' array and its count.
            If DATA_W.Length < 6 Or DATA_P_2.Length < 10 Or DATA_P_1.Length < 10 Then
                Exit Function
            End If
            '''''''''''''' For testing only ''''''''''''''
            Dim FuncInputsInfo As String = "Method" & " : " & Data.Zcol & vbNewLine
            FuncInputsInfo &= "GEOM(0):" & vbNewLine & GEOM(0) & vbNewLine
            FuncInputsInfo &= "WC_INI:" & vbNewLine & WC_INI & vbNewLine
            FuncInputsInfo &= "UNCERT(0):" & vbNewLine & UNCERT(0) & vbNewLine
            FuncInputsInfo &= "INTERINT(0):" & vbNewLine & INTERINT(0) & vbNewLine
            FuncInputsInfo &= "DATA_P_2(0, 0):" & vbNewLine & DATA_P_2(0, 0) & vbNewLine
            FuncInputsInfo &= "DATA_P_1(0, 0):" & vbNewLine & DATA_P_1(0, 0) & vbNewLine
            FuncInputsInfo &= "DATA_W(0, 0):" & vbNewLine & DATA_P_1(0, 0) & vbNewLine
            FuncInputsInfo &= "IN_NH2:" & vbNewLine & IN_NH2 & vbNewLine
            FuncInputsInfo &= "IN_NH1:" & vbNewLine & IN_NH1 & vbNewLine
            FuncInputsInfo &= "IN_NW:" & vbNewLine & IN_NW & vbNewLine
            FuncInputsInfo &= "Data.IN_MEANFLAG:" & vbNewLine & Data.IN_MEANFLAG & vbNewLine
            FuncInputsInfo &= "EVATH(0, 0):" & vbNewLine & EVATH(0, 0) & vbNewLine
            FuncInputsInfo &= "EVAK(0, 0):" & vbNewLine & EVAK(0, 0) & vbNewLine
            FuncInputsInfo &= "OUTINTERPOL(0, 0):" & vbNewLine & OUTINTERPOL(0, 0)
            ''''''''''''''''''''''''''''''''''''''''''''''
            HYPROPDLL(Method, GEOM(0), WC_INI, TPower, UNCERT(0), INTERINT(0), DATA_P_2(0, 0), DATA_P_1(0, 0), _
                  DATA_W(0, 0), IN_NH2, IN_NH1, IN_NW, Data.IN_MEANFLAG, EVATH(0, 0), EVAK(0, 0), OUTINTERPOL(0, 0))

        Catch ex As Exception
            ' Any exception from loading or calling the library ends the method with False after a
            ' message.
            MsgBox("Fehler beim Aufruf 'HYPROPDLL'")
            Exit Function
        End Try

        Dim CheckEVATH As Boolean = False
        Dim CheckEVAK As Boolean = False
        For i = 0 To EVATH.GetLength(0) - 1
            ' A value of -99999 in column 0 marks the end of valid rows. Data.EVATH is resized to
            ' the rows before it, so with nbt 50 and the marker at row 30 it gets 30 rows.
            If EVATH(i, 0) = -99999 Then

                CheckEVATH = True
                ReDim Data.EVATH(i - 1, 1)
                Exit For
            End If
        Next
        If CheckEVATH = True Then
            For i = 0 To Data.EVATH.GetLength(0) - 1
                Data.EVATH(i, 0) = EVATH(i, 0)
                Data.EVATH(i, 1) = EVATH(i, 1)
            Next
        Else
            ' No marker was found, so all nbt rows are kept.
            Data.EVATH = EVATH.Clone()
        End If
        CheckEVAK = False
        For i = 0 To EVAK.GetLength(0) - 1
            If EVAK(i, 0) = -99999 Then
                CheckEVAK = True
                ReDim Data.EVAK(i - 1, 1)
                Exit For
            End If
        Next
        If CheckEVAK = True Then
            For i = 0 To Data.EVAK.GetLength(0) - 1
                Data.EVAK(i, 0) = EVAK(i, 0)
                Data.EVAK(i, 1) = EVAK(i, 1)
            Next
        Else
            Data.EVAK = EVAK.Clone()
        End If
        ''''''''''''''''''''''''''''' Berechnung Luftdurchbruchsdaten manuell '''''''''''''''''''''''''''''''''
        If UseBottomAirentryPoint = True Or UseTopAirentryPoint = True Then
            ' Second run with the extended arrays. Its results go into the _BP buffers and into
            ' Data.OUTINTERPOL, while the local OUTINTERPOL keeps the first run's output.
            Dim EVATH_BP(INTERINT(2) - 1, 1) As Double
            Dim EVAK_BP(INTERINT(2) - 1, 1) As Double
            IN_NH1 = DATA_P_1_BP.GetLength(0)
            IN_NH2 = DATA_P_2_BP.GetLength(0)
            IN_NW = DATA_W.GetLength(0)
            Try
                ' Same minimum-size guard as for the first run.
                If DATA_W.Length < 6 Or DATA_P_2_BP.Length < 10 Or DATA_P_1_BP.Length < 10 Then
                    Exit Function
                End If
                HYPROPDLL(Method, GEOM(0), WC_INI, TPower, UNCERT(0), INTERINT(0), DATA_P_2_BP(0, 0), DATA_P_1_BP(0, 0), _
                      DATA_W(0, 0), IN_NH2, IN_NH1, IN_NW, Data.IN_MEANFLAG, EVATH_BP(0, 0), _
                          EVAK_BP(0, 0), Data.OUTINTERPOL(0, 0))

            Catch ex As Exception
                MsgBox("Fehler beim Aufruf 'HYPROPDLL'")
                Exit Function
            End Try
            EVATH = Data.EVATH.Clone()
            ' ReDim with the old row count as the new upper bound adds exactly one row. The old
            ' rows are copied back from the clone, and the new last row takes the last valid row
            ' of the second run (the row before its -99999 marker, or its final row when there is
            ' none).
            ReDim Data.EVATH(Data.EVATH.GetLength(0), 1)
            For i = 0 To EVATH.GetLength(0) - 1

                Data.EVATH(i, 0) = EVATH(i, 0)
                Data.EVATH(i, 1) = EVATH(i, 1)
            Next

            Dim NewSizeTension As Integer = EVATH_BP.GetLength(0)

            For i = 0 To EVATH_BP.GetLength(0) - 1

                If EVATH_BP(i, 0) = -99999 Then

                    CheckEVATH = True
                    NewSizeTension = i
                    Exit For
                End If
            Next
            Data.EVATH(Data.EVATH.GetLength(0) - 1, 0) = EVATH_BP(NewSizeTension - 1, 0)
            Data.EVATH(Data.EVATH.GetLength(0) - 1, 1) = EVATH_BP(NewSizeTension - 1, 1)

            ' Same one-row extension for the conductivity table.
            EVAK = Data.EVAK.Clone()
            ReDim Data.EVAK(Data.EVAK.GetLength(0), 1)
            For i = 0 To EVAK.GetLength(0) - 1
                Data.EVAK(i, 0) = EVAK(i, 0)
                Data.EVAK(i, 1) = EVAK(i, 1)
            Next
            NewSizeTension = EVAK_BP.GetLength(0)
            For i = 0 To EVAK_BP.GetLength(0) - 1

                If EVAK_BP(i, 0) = -99999 Then

                    CheckEVAK = True
                    NewSizeTension = i
                    Exit For
                End If
            Next
            ' If the second run's marker sits at row 0, index -1 throws here, the exception is
            ' ignored, and the appended conductivity row stays zero.
            Try
                Data.EVAK(Data.EVAK.GetLength(0) - 1, 0) = EVAK_BP(NewSizeTension - 1, 0)
                Data.EVAK(Data.EVAK.GetLength(0) - 1, 1) = EVAK_BP(NewSizeTension - 1, 1)
            Catch ex As Exception

            End Try

            ' One row more than the first run's output. After the For loop, EndIndex equals
            ' OUTINTERPOL.GetLength(0), so the last row of the second run's Data.OUTINTERPOL is
            ' written into the extra row.
            Dim UpdatedArray(OUTINTERPOL.GetLength(0), 3) As Double
            Dim EndIndex As Integer = 0
            For EndIndex = 0 To OUTINTERPOL.GetLength(0) - 1
                UpdatedArray(EndIndex, 0) = OUTINTERPOL(EndIndex, 0)
                UpdatedArray(EndIndex, 1) = OUTINTERPOL(EndIndex, 1)
                UpdatedArray(EndIndex, 2) = OUTINTERPOL(EndIndex, 2)
                UpdatedArray(EndIndex, 3) = OUTINTERPOL(EndIndex, 3)
            Next
            UpdatedArray(EndIndex, 0) = Data.OUTINTERPOL(Data.OUTINTERPOL.GetLength(0) - 1, 0)
            UpdatedArray(EndIndex, 1) = Data.OUTINTERPOL(Data.OUTINTERPOL.GetLength(0) - 1, 1)
            UpdatedArray(EndIndex, 2) = Data.OUTINTERPOL(Data.OUTINTERPOL.GetLength(0) - 1, 2)
            UpdatedArray(EndIndex, 3) = Data.OUTINTERPOL(Data.OUTINTERPOL.GetLength(0) - 1, 3)
            Data.OUTINTERPOL_Export = UpdatedArray
        Else
            ' Without an air-entry row, the export and stored output refer to the same array.
            Data.OUTINTERPOL_Export = OUTINTERPOL
            Data.OUTINTERPOL = OUTINTERPOL
        End If
        ' Or evaluates every operand; the checks here are on the local EVATH and EVAK.
        If EVATH Is Nothing Or EVAK Is Nothing Or EVATH.GetLength(0) = 0 Or EVAK.GetLength(0) = 0 Then
            Return False
        End If
        Return True

    End Function
#End Region

#Region "Fitting"
    ''' <summary>
    ''' Merges measured, manual and WP4 points into weighted retention and conductivity tables and
    ''' calls SHYFITDLL, which writes into HYDF, PARVEC, PARUNCERT, OUTKORR, AUTFUNCUNCERT and
    ''' STATARR on Data. It returns False when more than 12 parameters are selected or anything
    ''' throws.
    ''' </summary>
    Public Function Fitting(ByRef Data As HypropDataBase) As Boolean
        Dim RetenVF(,) As Double

        Try

            ' This local array fills the SCEPAR slot of SHYFITDLL and is separate from
            ' Data.IN_PARVECINI, which fills the IN_PARVECINI slot.
            Dim IN_PARVECINI(3) As Integer
            IN_PARVECINI(0) = 0
            IN_PARVECINI(1) = 20
            IN_PARVECINI(2) = 10
            IN_PARVECINI(3) = 0

            ' Fills the LMINTPAR slot.
            Dim IN_Weight(1) As Integer
            IN_Weight(0) = 4000
            IN_Weight(1) = 1000

            ' Fills the LMFLOATPAR slot.
            Dim IN_WEIGHT_FLOAT(1) As Double
            IN_WEIGHT_FLOAT(0) = 0.00000001
            IN_WEIGHT_FLOAT(1) = 0.000000000001


            'Minimize the weigthed dev of the retention and hydraulic conductivity'
            Dim IN_WHEIGHT_ThetaK(1) As Double
            ' These two weights fill the WFLOATPAR slot and also scale the per-point weights in
            ' column 2 of both tables.
            IN_WHEIGHT_ThetaK(0) = Data.wtheta
            IN_WHEIGHT_ThetaK(1) = Data.wk


            ' Output buffers are sized here because the native routine receives only their first
            ' elements: HYDF has IN_ANZ_HYDF rows of 4, PARVEC has IN_PARMAX entries, and STATARR
            ' has 15.
            ReDim Data.HYDF(Data.IN_ANZ_HYDF - 1, 3)
            ReDim Data.PARVEC(Data.IN_PARMAX - 1)
            ReDim Data.STATARR(14)
            Dim NRetenVF As Integer 'Length of the RetenVF arras'
            'Convert the power function to measured data for the fitting'
            Dim HydCondVF(,) As Double
            Dim NHydCondVF As Integer
            Dim i0 As Integer
            Dim i3 As Integer
            Dim i4 As Integer
            Dim i7 As Integer
            Dim i8 As Integer

            If Data.EVAK_MAN IsNot Nothing Then
                ' Measured rows get weight wk. Manual rows are stored as logs and are converted
                ' with 10^, so the manual row (2, -5, 0.5) with wk 1 becomes (-100, 1E-05, 0.5).
                ' Data.EVAK must also be present on this path.
                ReDim HydCondVF(Data.EVAK.GetLength(0) + Data.EVAK_MAN.GetLength(0) - 1, 2)
                'Hydraulic conductivity in original Hypropdata after sampling nonmeasured points'
                For i0 = 0 To Data.EVAK.GetLength(0) - 1
                    HydCondVF(i0, 0) = Data.EVAK(i0, 0)
                    HydCondVF(i0, 1) = Data.EVAK(i0, 1)
                    HydCondVF(i0, 2) = Data.wk     'wight in. error;
                Next
                'Manual Hydraulic conductivity'
                For i3 = Data.EVAK.GetLength(0) To HydCondVF.GetLength(0) - 1
                    HydCondVF(i3, 0) = -1 * 10 ^ Data.EVAK_MAN(i3 - Data.EVAK.GetLength(0), 0) 'potential in. error;
                    HydCondVF(i3, 1) = 10 ^ Data.EVAK_MAN(i3 - Data.EVAK.GetLength(0), 1)
                    HydCondVF(i3, 2) = Data.wk * Data.EVAK_MAN(i3 - Data.EVAK.GetLength(0), 2)       ' weigths for HydCondVF
                Next
                NHydCondVF = HydCondVF.GetLength(0)
            ElseIf Data.EVAK IsNot Nothing Then
                ReDim HydCondVF(Data.EVAK.GetLength(0) - 1, 2)
                'Add the hydraulic conductivity 
                For i0 = 0 To Data.EVAK.GetLength(0) - 1
                    HydCondVF(i0, 0) = Data.EVAK(i0, 0)
                    HydCondVF(i0, 1) = Data.EVAK(i0, 1)
                    HydCondVF(i0, 2) = Data.wk    'wight in. error;
                Next
                NHydCondVF = HydCondVF.GetLength(0)
            Else
                ' No conductivity data: a single zero row carrying only the weight, with count 0.
                ReDim HydCondVF(0, 2)
                HydCondVF(0, 2) = Data.wk
                NHydCondVF = 0
            End If


            Dim ThetaVF(,) As Double
            Dim i10 As Integer
            ' Watercontent and pF for the fitting
            If Data.EVATH_WP4 IsNot Nothing AndAlso Data.EVATH_MAN IsNot Nothing Then
                ' Manual retention rows come first, and qualifying WP4 rows are appended after
                ' them.
                RetenVF = Data.EVATH_MAN.Clone
                For i8 = 0 To Data.EVATH_WP4.GetUpperBound(0) Step 1
                    ' A WP4 row is used only when columns 0 and 6 are numeric and column 0 is not
                    ' NaN. Columns 0, 6 and 4 go into the potential, water content and weight
                    ' positions that the manual rows use.
                    If IsNumeric(Data.EVATH_WP4(i8, 0)) AndAlso IsNumeric(Data.EVATH_WP4(i8, 6)) AndAlso Not Double.IsNaN(Data.EVATH_WP4(i8, 0)) Then

                        If RetenVF Is Nothing Then
                            ReDim RetenVF(0, 2)
                        Else
                            Dim tmp(,) As Double
                            ' The table grows by one row per accepted WP4 row, copying all earlier
                            ' rows each time.
                            ReDim tmp(RetenVF.GetUpperBound(0) + 1, 2)
                            For i10 = 0 To RetenVF.GetUpperBound(0) Step 1

                                tmp(i10, 0) = RetenVF(i10, 0)
                                tmp(i10, 1) = RetenVF(i10, 1)
                                tmp(i10, 2) = RetenVF(i10, 2)
                            Next
                            RetenVF = tmp
                        End If

                        RetenVF(RetenVF.GetUpperBound(0), 0) = Data.EVATH_WP4(i8, 0)
                        RetenVF(RetenVF.GetUpperBound(0), 1) = Data.EVATH_WP4(i8, 6)
                        RetenVF(RetenVF.GetUpperBound(0), 2) = Data.EVATH_WP4(i8, 4)

                    End If
                Next
            ElseIf Data.EVATH_WP4 IsNot Nothing AndAlso Data.EVATH_MAN Is Nothing Then
                For i8 = 0 To Data.EVATH_WP4.GetUpperBound(0) Step 1
                    If IsNumeric(Data.EVATH_WP4(i8, 0)) AndAlso IsNumeric(Data.EVATH_WP4(i8, 6)) AndAlso Not Double.IsNaN(Data.EVATH_WP4(i8, 0)) Then

                        If RetenVF Is Nothing Then
                            ' Without manual rows, RetenVF starts as Nothing, so the first
                            ' accepted WP4 row creates a one-row table.
                            ReDim RetenVF(0, 2)
                        Else
                            Dim tmp(,) As Double
                            ReDim tmp(RetenVF.GetUpperBound(0) + 1, 2)
                            For i10 = 0 To RetenVF.GetUpperBound(0) Step 1

                                tmp(i10, 0) = RetenVF(i10, 0)
                                tmp(i10, 1) = RetenVF(i10, 1)
                                tmp(i10, 2) = RetenVF(i10, 2)
                            Next
                            RetenVF = tmp
                        End If

                        RetenVF(RetenVF.GetUpperBound(0), 0) = Data.EVATH_WP4(i8, 0)
                        RetenVF(RetenVF.GetUpperBound(0), 1) = Data.EVATH_WP4(i8, 6)
                        RetenVF(RetenVF.GetUpperBound(0), 2) = Data.EVATH_WP4(i8, 4)

                    End If
                Next
            ElseIf Data.EVATH_WP4 Is Nothing AndAlso Data.EVATH_MAN IsNot Nothing Then
                RetenVF = Data.EVATH_MAN.Clone
            End If

            If RetenVF IsNot Nothing Then
                ' Measured rows get weight wtheta. Extra rows are converted from log potential and
                ' from percent, so the row (3, 25, 2) with wtheta 1 becomes (-1000, 0.25, 2).
                ReDim ThetaVF(Data.EVATH.GetLength(0) + RetenVF.GetLength(0) - 1, 2)
                For i4 = 0 To Data.EVATH.GetLength(0) - 1
                    ThetaVF(i4, 0) = Data.EVATH(i4, 0)
                    ThetaVF(i4, 1) = Data.EVATH(i4, 1)
                    ThetaVF(i4, 2) = Data.wtheta
                Next
                For i7 = Data.EVATH.GetLength(0) To ThetaVF.GetLength(0) - 1
                    ThetaVF(i7, 0) = -1 * 10 ^ RetenVF(i7 - Data.EVATH.GetLength(0), 0) 'potential in. error;
                    ThetaVF(i7, 1) = RetenVF(i7 - Data.EVATH.GetLength(0), 1) / 100.0
                    ThetaVF(i7, 2) = Data.wtheta * RetenVF(i7 - Data.EVATH.GetLength(0), 2)       ' weigths for ThetaVF
                Next
                NRetenVF = ThetaVF.GetLength(0)
            ElseIf Data.EVATH IsNot Nothing Then
                ReDim ThetaVF(Data.EVATH.GetLength(0) - 1, 2)
                'Add the retentioncurves
                For i7 = 0 To Data.EVATH.GetLength(0) - 1
                    ThetaVF(i7, 0) = Data.EVATH(i7, 0)
                    ThetaVF(i7, 1) = Data.EVATH(i7, 1)
                    ThetaVF(i7, 2) = Data.wtheta
                Next
                NRetenVF = ThetaVF.GetLength(0)
            Else
                ' No retention data: a single zero row carrying only the weight, but with count 1.
                ReDim ThetaVF(0, 2)
                ThetaVF(0, 2) = Data.wtheta
                NRetenVF = 1
            End If

            ' 101 rows of 7 values for the AUTFUNCUNCERT output.
            ReDim Data.AUTFUNCUNCERT(100, 6)

            ReDim Data.PARUNCERT(Data.IN_PARMAX - 1, 2)
            Dim nNPARA As Integer = 0
            ' Every IFFIT entry equal to 1 counts as a fitted parameter, and that count sizes the
            ' square OUTKORR buffer.
            For i9 As Integer = 0 To Data.IFFIT.Length - 1
                If Data.IFFIT(i9) = 1 Then
                    nNPARA += 1
                End If
            Next


            ReDim Data.OUTKORR(nNPARA - 1, nNPARA - 1)
            Dim IN_UNCERTFLAG(1) As Integer
            IN_UNCERTFLAG(0) = 1
            IN_UNCERTFLAG(1) = 1

            If HydCondVF Is Nothing OrElse HydCondVF.Length < 2 Then
                ReDim HydCondVF(0, 2)
            End If

            ' More than 12 fitted parameters stops the fit before the native call: after a
            ' half-second pause on the calling thread, a topmost modal message is shown and False
            ' is returned.
            If nNPARA > 12 Then
                Thread.Sleep(500)

                Dim frm As New frmMessageBox()
                frm.lbMessage.Text = "You can't select more then 12 Parameter. Please modify your fitting Parameter."
                frm.TopMost = True
                frm.ShowDialog()
                frm.Dispose()

                Return False
            End If

            ' Positional mapping: ThetaVF and NRetenVF fill the EVATH and NTH slots, HydCondVF and
            ' NHydCondVF fill the EVAK and NK slots, and the local weights follow WEIGHTFLAG in
            ' the order WFLOATPAR, SCEPAR, LMINTPAR, LMFLOATPAR.
            SHYFITDLL(Data.Zcol, Data.FITINFO(0), Data.IN_FUNKTYP, Data.IN_PARVECINI(0), Data.LOWBON(0), Data.UPBON(0), _
                      Data.IFFIT(0), Data.IN_PARMAX, nNPARA _
                      , Data.WEIGHTFLAG, IN_WHEIGHT_ThetaK(0), IN_PARVECINI(0), IN_Weight(0), IN_WEIGHT_FLOAT(0), ThetaVF(0, 0), HydCondVF(0, 0),
                      NRetenVF, NHydCondVF, Data.IN_ANZ_HYDF, Data.PFBOUNS(0), IN_UNCERTFLAG(0), Data.HYDF(0, 0), Data.AUTFUNCUNCERT(0, 0),
                      Data.PARVEC(0), Data.PARUNCERT(0, 0), Data.OUTKORR(0, 0), Data.STATARR(0))

            If Data.STATARR.Length <> 15 Then
                ReDim Data.STATARR(14)
            End If
            ' Array assignment shares the reference. Because the next call re-creates PARVEC with
            ' ReDim, the following fit starts from these values while its results go into a fresh
            ' array.
            Data.IN_PARVECINI = Data.PARVEC
            Return True

        Catch ex As Exception

            ' Any exception is shown in an information box and reported as False.
            MsgBox(ex.Message, vbInformation)
            Return False
        End Try

    End Function
#End Region

    Delegate Sub AlertManCallbackDel(ByVal data As IntPtr)

    ''' <summary>
    ''' Enumerates obj through late binding and joins each item's text with a trailing semicolon, so
    ''' {1, 2} gives "1;2;". Output starts as Nothing, which &amp; treats as an empty string, and an
    ''' empty sequence returns Nothing.
    ''' </summary>
    Public Shared Function GetDebugInfo(obj As Object) As String
        Dim Output As String

        For Each Data As Object In obj
            Output &= Data & ";"
        Next

        Return Output
    End Function

    ''' <summary>
    ''' Same joining as GetDebugInfo: each item followed by a semicolon.
    ''' </summary>
    Public Shared Function GetDebugInfo_more(obj As Object) As String
        Dim Output As String

        For Each Data As Object In obj
            Output &= Data & ";"
        Next

        Return Output
    End Function

End Class
