''' <summary>
''' Holds one series of paired tensiometer readings as parallel arrays of time stamps, raw bottom
''' and top tensions and temperatures, all indexed together and sized by Length. Raw tensions are
''' stored without corrections. The indexed TensionBottom and TensionTop properties and the
''' GetTension functions add the offset, its correction and the transducer location correction on
''' read, and subtract them on write. Inserts and deletes go through helpers that rebuild every
''' array at the same index, so the arrays stay aligned. The peak and stop-point queries scan the
''' raw arrays.
''' </summary>
<Serializable()> Public Class Tensiometer
    Public DateTime() As Date
    ''' <summary>
    ''' Upper bound of the arrays rather than a count: Length = n gives each array n + 1 slots,
    ''' indexes 0 to n, and the scans below stop at _Length - 1.
    ''' </summary>
    Dim _Length As Integer
    Public _TensionBottom() As Single
    Public _TensionTop() As Single
    Private _Temperature() As Single
    Private _OffsetBottom As Single
    Private _OffsetTop As Single
    Private _OffsetBottomCorrection As Single
    Private _OffsetTopCorrection As Single
    Private _PressureTransducerLocationCorrection As Single

    ''' <summary>
    ''' Leaves all four arrays Nothing until Length is set; the offsets would already default to
    ''' zero.
    ''' </summary>
    Public Sub New()
        OffsetTop = 0
        OffsetBottom = 0
        OffsetTopCorrection = 0
        OffsetBottomCorrection = 0
        PressureTransducerLocationCorrection = 0
    End Sub

    Public Sub New(ByVal Length As Integer)
        Me.Length = Length
    End Sub

    ''' <summary>
    ''' Scans the raw bottom array, including the extra slot at _Length, from a floor of -10000, so
    ''' an empty array or all-lower values give -10000. The result is rounded to one decimal through
    ''' text, so 123.46 becomes "123.5" and then 123.5.
    ''' </summary>
    ReadOnly Property MaxValueBottom() As Single
        Get
            Dim m As Single
            Dim v As Single
            m = -10000
            For Each v In _TensionBottom
                If m < v Then m = v
            Next
            Return CSng(Format(m, "#0.0"))
        End Get
    End Property

    ReadOnly Property MaxValueTop() As Single
        Get
            Dim m As Single
            Dim v As Single
            m = -10000
            For Each v In _TensionTop
                If m < v Then m = v
            Next
            Return CSng(Format(m, "#0.0"))
        End Get
    End Property

    ''' <summary>
    ''' Finds the raw maximum again and returns the first time stamp among indexes 0 to _Length - 1
    ''' whose value equals it. If no index matches, the getter ends without a value and yields the
    ''' default Date.
    ''' </summary>
    ReadOnly Property MaxValueBottomDateTime() As Date
        Get
            Dim m As Single
            Dim v As Single
            Dim i As Integer
            m = -10000
            For Each v In _TensionBottom
                If m < v Then m = v
            Next
            For i = 0 To _Length - 1
                If _TensionBottom(i) = m Then Return DateTime(i)
            Next
        End Get
    End Property

    ReadOnly Property MaxValueTopDateTime() As Date
        Get
            Dim m As Single
            Dim v As Single
            Dim i As Integer
            m = -10000
            For Each v In _TensionTop
                If m < v Then m = v
            Next
            For i = 0 To _Length - 1
                If _TensionTop(i) = m Then Return DateTime(i)
            Next
        End Get
    End Property

    ''' <summary>
    ''' Finds the first highest value in indexes 0 to _Length - 1, with peakIndex 0 when Tension(0)
    ''' is already highest. A peak above 1000 is returned as is. Otherwise ex becomes the number of
    ''' samples spanning more than dat hours before the peak. Each step back then compares the slope
    ''' over the last ex samples with the slope over the ex samples before them.
    ''' </summary>
    Private Function DetectStopPoint(ByVal Tension() As Single) As Date
        Dim m As Single
        Dim DiffVal, M1, M2, M1M2val, Tens As Single
        Dim peakIndex, i, ex As Integer
        Dim dat As Single
        Dim dt As Date
        dat = 4
        m = Tension(0)
        dt = DateTime(0)
        For i = 0 To _Length - 1
            If Tension(i) > m Then
                m = Tension(i)
                peakIndex = i
                dt = DateTime(i)
            End If
        Next
        ' A peak above 1000 returns its time directly, so the slope search only runs for lower
        ' peaks.
        If m > 1000 Then Return dt
        If m <= 1000 Then
            For i = peakIndex To 1 Step -1
                ' DateDiff counts hour boundaries crossed. With hourly samples and the peak at
                ' index 20, the first match is i = 15, five hours earlier, so ex = 5.
                If DateDiff(DateInterval.Hour, DateTime(i), DateTime(peakIndex)) > dat Then
                    ex = peakIndex - i
                    Exit For
                End If
            Next
            'Change 07.06.2012
            If ex <= 0 Then Return Nothing
            ' Continuing the example, i runs from 20 down to 10, with M2 = i - 5 and M1 = i - 10.
            ' If peakIndex is below 2 * ex, the loop body never runs.
            For i = peakIndex To (2 * ex) Step -1
                M2 = i - ex
                M1 = M2 - ex
                ' Both slopes are tension per day, since ToOADate counts days. The first i whose
                ' recent slope is greater than the earlier slope is returned.
                DiffVal = (Tension(i) - Tension(M2)) / (DateTime(i).ToOADate - DateTime(M2).ToOADate)
                M1M2val = (Tension(M2) - Tension(M1)) / (DateTime(M2).ToOADate - DateTime(M1).ToOADate)
                dt = DateTime(i)
                Tens = Tension(i)
                If DiffVal > M1M2val Then Return dt
            Next
        End If
        'Change 07.06.2012
        Return Nothing
    End Function

    Public Function DetectStopPointTop() As Date
        DetectStopPointTop = DetectStopPoint(_TensionTop)
    End Function

    Public Function DetectStopPointBottom() As Date
        Return DetectStopPoint(_TensionBottom)
    End Function

    Public Function DetectAirEntryPoint() As Integer
        Dim i As Integer
        i = UBound(_TensionTop) - 1
        i = UBound(_TensionTop) - 1
        While (i >= 0)
            i -= 1
        End While
    End Function

    Property PressureTransducerLocationCorrection() As Single
        Get
            Return _PressureTransducerLocationCorrection
        End Get
        Set(ByVal value As Single)
            _PressureTransducerLocationCorrection = value
        End Set
    End Property

    Public Property OffsetBottom() As Single
        Get
            Return _OffsetBottom
        End Get
        Set(ByVal value As Single)
            _OffsetBottom = value
        End Set
    End Property

    Public Property OffsetBottomCorrection() As Single
        Get
            Return _OffsetBottomCorrection
        End Get
        Set(ByVal value As Single)
            _OffsetBottomCorrection = value
        End Set
    End Property


    Public Property OffsetTop() As Single
        Get
            Return _OffsetTop
        End Get
        Set(ByVal value As Single)
            _OffsetTop = value
        End Set
    End Property

    Public Property OffsetTopCorrection() As Single
        Get
            Return _OffsetTopCorrection
        End Get
        Set(ByVal value As Single)
            _OffsetTopCorrection = value
        End Set
    End Property

    ''' <summary>
    ''' Setting -1 clears the arrays, but the second ReDim block in the Length setter then leaves
    ''' them as empty arrays rather than Nothing.
    ''' </summary>
    Public Sub Clear()
        Length = -1
    End Sub

    Public Property Length() As Integer
        Get
            Return _Length
        End Get
        Set(ByVal value As Integer)
            _Length = value
            If value = -1 Then
                DateTime = Nothing
                _TensionBottom = Nothing
                _TensionTop = Nothing
                _Temperature = Nothing
            Else
                ' ReDim Preserve keeps the existing values and creates a new array when the field
                ' is Nothing.
                ReDim Preserve DateTime(_Length)
                ReDim Preserve _TensionBottom(_Length)
                ReDim Preserve _TensionTop(_Length)
                ReDim Preserve _Temperature(_Length)
            End If
            ReDim Preserve DateTime(_Length)
            ReDim Preserve _TensionBottom(_Length)
            ReDim Preserve _TensionTop(_Length)
            ReDim Preserve _Temperature(_Length)
        End Set
    End Property
    ''' <summary>
    ''' Removes index ind by shifting later items down one place and dropping the last slot. An
    ''' index outside the bounds, or a Nothing array, leaves the array untouched, and removing the
    ''' only element sets it to Nothing.
    ''' </summary>
    Public Sub DeleteDatetime(ByRef a() As Date, ByVal ind As Integer)
        Dim i, n As Integer
        If IsNothing(a) Then Exit Sub
        If ind > a.GetUpperBound(0) Or ind < a.GetLowerBound(0) Then Exit Sub

        ' Shift the array over the top of the element to be removed
        For i = ind + 1 To a.GetUpperBound(0)
            a(i - 1) = a(i)
        Next
        ' Now redimension the array to remove the top element
        n = a.GetUpperBound(0)
        If n = 0 Then
            a = Nothing
        Else
            ReDim Preserve a(n - 1)
        End If
    End Sub
    Public Sub Delete(ByRef a() As Single, ByVal ind As Integer)
        Dim i, n As Integer
        If IsNothing(a) Then Exit Sub
        If ind > a.GetUpperBound(0) Or ind < a.GetLowerBound(0) Then Exit Sub

        ' Shift the array over the top of the element to be removed
        For i = ind + 1 To a.GetUpperBound(0)
            a(i - 1) = a(i)
        Next
        ' Now redimension the array to remove the top element
        n = a.GetUpperBound(0)
        If n = 0 Then
            a = Nothing
        Else
            ReDim Preserve a(n - 1)
        End If
    End Sub
    ''' <summary>
    ''' With the arrays holding _Length + 1 slots, removing one from each and decrementing _Length
    ''' keeps that relation.
    ''' </summary>
    Public Sub Delete_element(ByVal ind As Integer)
        DeleteDatetime(DateTime, ind)
        Delete(_TensionBottom, ind)
        Delete(_TensionTop, ind)
        Delete(_Temperature, ind)
        _Length -= 1
    End Sub

    ''' <summary>
    ''' Builds an array one element longer, copies items before ind, places Value at ind and shifts
    ''' the rest up by one. ind must lie between 0 and original.Length.
    ''' </summary>
    Private Sub InsertArrayDatetime(ByRef original() As Date, ByVal ind As Integer, ByVal Value As Object)
        Dim newArr(original.Length) As Date
        Array.Copy(original, newArr, ind)
        newArr(ind) = CDate(Value)
        Array.Copy(original, ind, newArr, ind + 1, original.Length - ind)
        original = newArr
    End Sub

    Private Sub InsertArraySingle(ByRef original() As Single, ByVal ind As Integer, ByVal Value As Object)
        Dim newArr(original.Length) As Single
        Array.Copy(original, newArr, ind)
        newArr(ind) = CSng(Value)
        Array.Copy(original, ind, newArr, ind + 1, original.Length - ind)
        original = newArr
    End Sub

    ''' <summary>
    ''' ind is one-based; Value holds the time, bottom tension, top tension and temperature in that
    ''' order. For example, ind = 1 inserts at the front of every array.
    ''' </summary>
    Public Sub Add_element(ByVal ind As Integer, ByVal Value() As Object)
        InsertArrayDatetime(DateTime, ind - 1, Value(0))
        InsertArraySingle(_TensionBottom, ind - 1, Value(1))
        InsertArraySingle(_TensionTop, ind - 1, Value(2))
        InsertArraySingle(_Temperature, ind - 1, Value(3))
        _Length += 1
    End Sub

    ''' <summary>
    ''' Applies the same corrections as the TensionBottom getter to a value that is not stored in
    ''' this object.
    ''' </summary>
    Public Function GetTensionBottom(ByVal RawTensionBottom As Single) As Single
        Return RawTensionBottom + OffsetBottom + OffsetBottomCorrection + _PressureTransducerLocationCorrection
    End Function

    Public Function GetTensionTop(ByVal RawTensionTop As Single) As Single
        Return RawTensionTop + OffsetTop + OffsetTopCorrection + _PressureTransducerLocationCorrection
    End Function

    ''' <summary>
    ''' Round trip: with offset 2, correction 0.5 and location correction 1, writing 10 stores 6.5,
    ''' and reading gives 10 again. Being Default, it is what t(i) refers to.
    ''' </summary>
    Default Public Property TensionBottom(ByVal i As Integer) As Single
        Get
            Return _TensionBottom(i) + OffsetBottom + OffsetBottomCorrection + _PressureTransducerLocationCorrection
        End Get
        Set(ByVal value As Single)
            _TensionBottom(i) = value - OffsetBottom - OffsetBottomCorrection - _PressureTransducerLocationCorrection
        End Set
    End Property

    Public Property TensionTop(ByVal i As Integer) As Single
        Get
            Return _TensionTop(i) + OffsetTop + OffsetTopCorrection + _PressureTransducerLocationCorrection
        End Get
        Set(ByVal value As Single)
            _TensionTop(i) = value - OffsetTop - OffsetTopCorrection - _PressureTransducerLocationCorrection
        End Set
    End Property

    ''' <summary>
    ''' Temperature is stored and returned with no correction.
    ''' </summary>
    Public Property Temperature(ByVal i As Integer) As Single
        Get
            Return _Temperature(i)
        End Get
        Set(ByVal value As Single)
            _Temperature(i) = value
        End Set
    End Property

End Class
