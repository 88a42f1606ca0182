Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
''' <summary>
''' Serializable base that holds one measurement's evaluated data arrays and its fitting setup.
''' BinaryFormatter writes every field not marked NonSerialized, so renaming or retyping a field
''' changes what older files load into.
''' </summary>
<Serializable()> _
Public MustInherit Class HypropDataBase

    ''' <summary>
    ''' The order of these steps matters. The optimisation defaults are set before
    ''' ResetModel_Fitting reads wk, and that call runs while EVAK is still Nothing, so model 1100's
    ''' conductivity parameters start at their defaults and unchecked. In a HypropDataIteration the
    ''' call reaches the overridden EVAK, which returns Nothing while its HypropData array is unset.
    ''' </summary>
    Public Sub New()

        Me.FITINFO = {2, 1}

        ' Two slots, a lower and an upper bound, filled after the model reset below.
        ReDim PFBOUNS(1)
        ResetOptimizationparameter_Fitting()
        ResetModel_Fitting(1100)
        ' LoadBinary restores this same value when a loaded file holds 5 or less.
        IN_ANZ_HYDF = 500
        PFBOUNS(0) = -3
        PFBOUNS(1) = 7
    End Sub

    Const latestversion As Single = 1.4

    ''' <summary>
    ''' Serialized with every object; LoadBinary treats 1.3 or lower as the old format that needs
    ''' migration.
    ''' </summary>
    Public Version As Single = latestversion

    Public Note As Object = ""
    Public Notes(,) As Object

    Public SampleName As String

    Private _FileName As String
    ''' <summary>
    ''' Keeps the stored name ending in "x". A setter value "a.dat" is stored as "a.datx", a value
    ''' already ending in x is kept as it is, and Nothing stays Nothing. The getter also appends the
    ''' suffix and stores it if the field lacks it.
    ''' </summary>
    Public Property FileName() As String
        Get
            If _FileName Like "*x" Then
                Return _FileName
            Else
                If _FileName IsNot Nothing Then _FileName = _FileName + "x"
                Return _FileName
            End If
        End Get
        Set(ByVal value As String)
            If value Like "*x" Then
                _FileName = value
            ElseIf value IsNot Nothing Then
                _FileName = value + "x"
            ElseIf value Is Nothing Then
                _FileName = value
            End If
        End Set
    End Property

    Public Method As Int32 = 0 '0 mal, 1 mAK
    ''' <summary>
    ''' NonSerialized, so after deserialization it reads False until LoadBinary sets it.
    ''' </summary>
    <NonSerialized()> Private _IsSaved As Boolean
    Public Overridable Property IsSaved() As Boolean
        Get
            Return _IsSaved
        End Get
        Set(value As Boolean)
            _IsSaved = value
        End Set
    End Property

    Private _Zcol As Double
    Public Overridable Property Zcol() As Double
        Get
            Return _Zcol
        End Get
        Set(value As Double)
            _Zcol = value
        End Set
    End Property

    ''' <summary>
    ''' True only when the weighting, both weights, the curve point count, both PFBOUNS entries and
    ''' the uncertainty flag equal those of a freshly constructed HypropData. The comparison
    ''' therefore follows whatever that constructor sets, not numbers fixed here.
    ''' </summary>
    Public ReadOnly Property IsOptimizationparameterFittingDefault() As Boolean
        Get
            Dim D As New HypropData
            If WEIGHTFLAG <> D.WEIGHTFLAG Then Return False
            If wk <> D.wk Then Return False
            If wtheta <> D.wtheta Then Return False
            If IN_ANZ_HYDF <> D.IN_ANZ_HYDF Then Return False
            If PFBOUNS(0) <> D.PFBOUNS(0) Then Return False
            If PFBOUNS(1) <> D.PFBOUNS(1) Then Return False
            If ShowAUTFUNCUNCERT <> D.ShowAUTFUNCUNCERT Then Return False
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Rows are data points. The min/max properties below read column 1 and assume two columns,
    ''' taking Length/2 as the row count.
    ''' </summary>
    Private _EVATH(,) As Double
    Public Overridable Property EVATH() As Double(,)
        Get
            Return _EVATH
        End Get
        Set(value As Double(,))
            _EVATH = value
        End Set
    End Property

    Private _EVAK(,) As Double
    Public Overridable Property EVAK() As Double(,)
        Get
            Return _EVAK
        End Get
        Set(value As Double(,))
            _EVAK = value
        End Set
    End Property


    Private _EVATHK(,) As Double
    Public Overridable Property EVATHK() As Double(,)
        Get
            Return _EVATHK
        End Get
        Set(value As Double(,))
            _EVATHK = value
        End Set
    End Property

    ''' <summary>
    ''' Manual point arrays are walked as three columns (Length/3 rows). LoadBinary fills the third
    ''' column with 1 when it widens older two-column data.
    ''' </summary>
    Private _EVATH_MAN(,) As Double
    Public Overridable Property EVATH_MAN() As Double(,)
        Get
            Return _EVATH_MAN
        End Get
        Set(value As Double(,))
            _EVATH_MAN = value
        End Set
    End Property

    ''' <summary>
    ''' Seven columns per row, the width the HypropDataIteration override uses when it resizes.
    ''' </summary>
    Private _EVATH_WP4(,) As Double
    Public Overridable Property EVATH_WP4() As Double(,)
        Get
            Return _EVATH_WP4
        End Get
        Set(value As Double(,))
            _EVATH_WP4 = value
        End Set
    End Property

    Private _EVAK_MAN(,) As Double
    Public Overridable Property EVAK_MAN() As Double(,)
        Get
            Return _EVAK_MAN
        End Get
        Set(value As Double(,))
            _EVAK_MAN = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the largest column-1 value of EVATH, or NaN when EVATH is absent or empty. The bound
    ''' Length/2 - 1 is the last row index: 5 rows give Length 10, so rows 1 to 4 are compared after
    ''' row 0. Manual points are not included here, unlike in EVATH_MIN.
    ''' </summary>
    Public ReadOnly Property EVATH_MAX() As Double
        Get
            If EVATH Is Nothing OrElse EVATH.Length = 0 Then Return Double.NaN

            Dim res As Double = EVATH(0, 1) 'Initialize the return value
            For i As Integer = 1 To EVATH.Length / 2 - 1 'Loop through the rest of the array
                If res < EVATH(i, 1) Then res = EVATH(i, 1)
            Next
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Returns the smallest column-1 value over the EVATH rows and also over the manual retention
    ''' points in EVATH_MAN column 1. Both are compared directly, with no conversion.
    ''' </summary>
    Public ReadOnly Property EVATH_MIN() As Double
        Get
            If EVATH Is Nothing OrElse EVATH.Length = 0 Then Return Double.NaN

            Dim res As Double = EVATH(0, 1) 'Initialize the return value
            For i As Integer = 1 To EVATH.Length / 2 - 1 'Loop through the rest of the array
                If res > EVATH(i, 1) Then res = EVATH(i, 1)
            Next
            If EVATH_MAN IsNot Nothing Then
                For i As Integer = 0 To EVATH_MAN.Length / 3 - 1 'Loop through the rest of the array
                    If res > EVATH_MAN(i, 1) Then res = EVATH_MAN(i, 1)
                Next
            End If
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Returns the largest conductivity value. Manual points in EVAK_MAN column 1 are compared as
    ''' 10 raised to that value, so a stored -2 counts as 0.01 against the EVAK values.
    ''' </summary>
    Public ReadOnly Property EVAK_MAX() As Double
        Get
            If EVAK Is Nothing OrElse EVAK.Length = 0 Then Return Double.NaN

            Dim res As Double = EVAK(0, 1) 'Initialize the return value
            For i As Integer = 1 To EVAK.Length / 2 - 1 'Loop through the rest of the array
                If res < EVAK(i, 1) Then res = EVAK(i, 1)
            Next
            If EVAK_MAN IsNot Nothing Then
                For i As Integer = 0 To EVAK_MAN.Length / 3 - 1 'Loop through the rest of the array
                    If res < 10 ^ EVAK_MAN(i, 1) Then res = 10 ^ EVAK_MAN(i, 1)
                Next
            End If
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Same as EVAK_MAX but keeps the minimum, again converting manual points with 10 ^.
    ''' </summary>
    Public ReadOnly Property EVAK_MIN() As Double
        Get
            If EVAK Is Nothing OrElse EVAK.Length = 0 Then Return Double.NaN

            Dim res As Double = EVAK(0, 1) 'Initialize the return value
            For i As Integer = 1 To EVAK.Length / 2 - 1 'Loop through the rest of the array
                If res > EVAK(i, 1) Then res = EVAK(i, 1)
            Next
            If EVAK_MAN IsNot Nothing Then
                For i As Integer = 0 To EVAK_MAN.Length / 3 - 1 'Loop through the rest of the array
                    If res > 10 ^ EVAK_MAN(i, 1) Then res = 10 ^ EVAK_MAN(i, 1)
                Next
            End If
            Return res
        End Get
    End Property

#Region "Fitting"
    Public FITINFO() As Integer

    ''' <summary>
    ''' NonSerialized, so it is not written to file and reads False after loading.
    ''' </summary>
    <NonSerialized> Public IN_WEIGHTFLAG As Boolean

    Public WEIGHTFLAG As Int32
    Public INTERPOL As Int32
    Public nbt As Int32
    Public NDEG As Int32
    Public wk As Double
    Public wtheta As Double
    Public IN_ANZ_HYDF As Int32
    Public PFBOUNS() As Double

    ' Input für Fitting
    Public IN_FUNKTYP As Int32
    ''' <summary>
    ''' These per-parameter arrays have length IN_PARMAX and are indexed by parameter ID minus 1 in
    ''' ResetModel_Fitting.
    ''' </summary>
    Public IN_PARVECINI() As Double
    Public DefaultValues() As Double
    Public LOWBON() As Double
    Public UPBON() As Double
    ''' <summary>
    ''' Holds 1 where the parameter is Checked and 0 otherwise.
    ''' </summary>
    Public IFFIT() As Integer
    Public IN_PARMAX As Int32

    ' Output Fitting
    Public HYDF(,) As Double
    Public PARVEC() As Double
    Public STATARR() As Double
    Public AUTFUNCUNCERT(,) As Double
    Private _ShowAUTFUNCUNCERT As Boolean
    Public Property ShowAUTFUNCUNCERT() As Boolean
        Get
            Return _ShowAUTFUNCUNCERT
        End Get
        Set(value As Boolean)
            _ShowAUTFUNCUNCERT = value
        End Set
    End Property
    Public PARUNCERT(,) As Double ' Lower and upper 95% confidence interval for optimized parameter values
    Public OUTKORR(,) As Double

#End Region

    ''' <summary>
    ''' Clears the results first, then rebuilds the parameter arrays for ModelCode. Returns Nothing
    ''' if the selected model has no k.
    ''' </summary>
    Public Function Reset_Fitting(ByVal ModelCode As Integer) As ModelSelector.Model
        ResetData_Fitting()
        Return ResetModel_Fitting(ModelCode)
    End Function

    ''' <summary>
    ''' Clears only the output arrays; inputs and optimisation settings are kept.
    ''' </summary>
    Public Sub ResetData_Fitting()
        HYDF = Nothing
        PARVEC = Nothing
        STATARR = Nothing
        AUTFUNCUNCERT = Nothing
        PARUNCERT = Nothing
        OUTKORR = Nothing
    End Sub

    ''' <summary>
    ''' The constructor calls this before ResetModel_Fitting, so wk already holds its default when
    ''' that method tests it.
    ''' </summary>
    Public Sub ResetOptimizationparameter_Fitting()
        WEIGHTFLAG = 2
        wk = 1 / 1000
        wtheta = 1
    End Sub

    ''' <summary>
    ''' Builds the input arrays from the selected model's parameter lists and returns that model
    ''' object. ModelCode is not modified despite ByRef.
    ''' </summary>
    Public Function ResetModel_Fitting(ByRef ModelCode As Integer) As ModelSelector.Model
        Dim sel As New ModelSelector()
        Dim FIT As ModelSelector.Model = sel.SelectModel(ModelCode)
        ' Returns early and leaves every field unchanged.
        If FIT.k Is Nothing Then Return Nothing
        Me.IN_FUNKTYP = FIT.Code
        ' With no retention parameters, IN_PARMAX keeps its earlier value and the arrays below are
        ' sized from it.
        If FIT.RetentionModelParameter IsNot Nothing Then
            If FIT.DummyParameter Is Nothing Then
                Me.IN_PARMAX = FIT.RetentionModelParameter.Length + FIT.ConductivityModelParameter.Length
            Else
                Me.IN_PARMAX = FIT.RetentionModelParameter.Length + FIT.ConductivityModelParameter.Length + FIT.DummyParameter.Length
            End If
        End If
        ' Without conductivity data, or with a zero conductivity weight, the conductivity
        ' parameters are set to their defaults and unchecked, so they are held fixed instead of
        ' fitted. This writes into the FIT object that is returned to the caller.
        If Me.EVAK Is Nothing OrElse Me.wk = 0 Then
            For i As Integer = 0 To FIT.ConductivityModelParameter.Length - 1
                FIT.ConductivityModelParameter(i).Value = FIT.ConductivityModelParameter(i).DefaultValue
                FIT.ConductivityModelParameter(i).Checked = False
            Next
        End If

        ' ReDim discards earlier contents, so all five arrays start fresh at length IN_PARMAX.
        ' Slots not set by the loops below, such as dummy parameters, keep NaN in IN_PARVECINI and
        ' 0 in the other arrays.
        ReDim Me.IN_PARVECINI(Me.IN_PARMAX - 1)
        ReDim Me.LOWBON(Me.IN_PARMAX - 1)
        ReDim Me.UPBON(Me.IN_PARMAX - 1)
        ReDim Me.IFFIT(Me.IN_PARMAX - 1)
        ReDim Me.DefaultValues(Me.IN_PARMAX - 1)

        For i As Integer = 0 To Me.IN_PARVECINI.Length - 1
            Me.IN_PARVECINI(i) = Double.NaN 'siehe hypropdata
        Next
        For i As Integer = 0 To FIT.RetentionModelParameter.Length - 1
            ' IDs are 1-based, so ID 1 maps to slot 0. A checked parameter gets IFFIT 1 and a NaN
            ' start value. An unchecked one gets IFFIT 0 and its default, e.g. an unchecked
            ' parameter with default 0.4 yields IFFIT 0 and IN_PARVECINI 0.4.
            Me.IFFIT(FIT.RetentionModelParameter(i).ID - 1) = CInt(IIf(FIT.RetentionModelParameter(i).Checked, 1, 0))
            If FIT.RetentionModelParameter(i).Checked Then
                Me.IN_PARVECINI(FIT.RetentionModelParameter(i).ID - 1) = Double.NaN
            Else
                Me.IN_PARVECINI(FIT.RetentionModelParameter(i).ID - 1) = FIT.RetentionModelParameter(i).DefaultValue
            End If
            Me.DefaultValues(FIT.RetentionModelParameter(i).ID - 1) = FIT.RetentionModelParameter(i).DefaultValue
            Me.UPBON(FIT.RetentionModelParameter(i).ID - 1) = FIT.RetentionModelParameter(i).MaximumValue
            Me.LOWBON(FIT.RetentionModelParameter(i).ID - 1) = FIT.RetentionModelParameter(i).MinimumValue
        Next
        ' Same mapping for the conductivity parameters, which share the index space through their
        ' IDs.
        For i As Integer = 0 To FIT.ConductivityModelParameter.Length - 1
            Me.IFFIT(FIT.ConductivityModelParameter(i).ID - 1) = CInt(IIf(FIT.ConductivityModelParameter(i).Checked, 1, 0))
            If FIT.ConductivityModelParameter(i).Checked Then
                Me.IN_PARVECINI(FIT.ConductivityModelParameter(i).ID - 1) = Double.NaN
            Else
                Me.IN_PARVECINI(FIT.ConductivityModelParameter(i).ID - 1) = FIT.ConductivityModelParameter(i).DefaultValue
            End If
            Me.DefaultValues(FIT.ConductivityModelParameter(i).ID - 1) = FIT.ConductivityModelParameter(i).DefaultValue
            Me.UPBON(FIT.ConductivityModelParameter(i).ID - 1) = FIT.ConductivityModelParameter(i).MaximumValue
            Me.LOWBON(FIT.ConductivityModelParameter(i).ID - 1) = FIT.ConductivityModelParameter(i).MinimumValue
        Next

        Return FIT
    End Function
    ''' <summary>
    ''' Returns the factor that turns a value in hPa into the chosen unit, with hPa itself as 1. For
    ''' kPa the factor is 0.1, so 500 hPa becomes 50 kPa. An enum value not listed falls through and
    ''' returns the Single default, 0.
    ''' </summary>
    Public Shared Function GetTensionUnitFactor(ByVal TensionUnits As TensionUnits) As Single
        Select Case TensionUnits
            Case TensionUnits.cm : Return 1.0193679
            Case TensionUnits.hPa : Return 1
            Case TensionUnits.kPa : Return 0.1
            Case TensionUnits.bar : Return 0.001
        End Select
    End Function
    ''' <summary>
    ''' Format strings for number display, with more decimals for coarser units. An unlisted unit
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function GetTensionDecimalPlaces(ByVal TensionUnits As TensionUnits) As String
        Select Case TensionUnits
            Case TensionUnits.cm : Return "0.0"
            Case TensionUnits.hPa : Return "0.0"
            Case TensionUnits.kPa : Return "0.00"
            Case TensionUnits.bar : Return "0.000"
        End Select
    End Function
    ''' <summary>
    ''' Gives one decimal fewer than GetTensionDecimalPlaces for each unit; an unlisted unit returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetTensionDecimalPlacesShort(ByVal TensionUnits As TensionUnits) As String
        Select Case TensionUnits
            Case TensionUnits.cm : Return "0"
            Case TensionUnits.hPa : Return "0"
            Case TensionUnits.kPa : Return "0.0"
            Case TensionUnits.bar : Return "0.00"
        End Select
    End Function


End Class

'---------------------------------------------------------------------------
<Serializable()> _
Public Class HypropDataIteration
    Inherits HypropDataBase

    Const latestversion As Single = 1.4

    ''' <summary>
    ''' Shadows the base Version field. H.Version in LoadBinary and data.Version in SaveBinary use
    ''' this one, and both fields are serialized.
    ''' </summary>
    Public Version As Single = latestversion
    ''' <summary>
    ''' The empty constructor still runs the base constructor, so the fitting defaults apply.
    ''' </summary>
    Public Sub New()
    End Sub

    <NonSerialized> Private _IsSaved As Boolean
    ''' <summary>
    ''' Reports saved only when its own flag and every child HypropData report saved; one unsaved
    ''' child makes the result False.
    ''' </summary>
    Public Overrides Property IsSaved() As Boolean
        Get
            If Not _IsSaved Then Return False
            For Each H As HypropData In Me.HypropData
                If Not H.IsSaved Then Return False
            Next
            Return True
        End Get
        Set(value As Boolean)
            _IsSaved = value
        End Set
    End Property

    ''' <summary>
    ''' Child measurements; the overrides below aggregate their arrays.
    ''' </summary>
    Public HypropData() As HypropData
    ''' <summary>
    ''' These shadow the base Note and Notes. Note here has no "" initializer, and LoadBinary fills
    ''' Notes with a template when it is empty.
    ''' </summary>
    Public Note As Object
    Public Notes(,) As Object

    ''' <summary>
    ''' Returns the mean of the children's Zcol, e.g. 2 and 4 give 3. With zero children, 0/0 gives
    ''' NaN. The setter discards its value.
    ''' </summary>
    Public Overrides Property Zcol() As Double
        Get
            Dim real As Double = 0
            For Each H As HypropData In Me.HypropData
                real += H.Zcol
            Next
            Return real / Me.HypropData.Length
        End Get
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Builds a new rows-by-cols array and copies the original's elements in row-major order.
    ''' Because the column count is unchanged, existing rows land in the same rows and the extra
    ''' rows at the end stay zero. Callers pass the combined row count.
    ''' </summary>
    Private Sub ResizeArray(ByRef original As Double(,), ByVal cols As Integer, ByVal rows As Integer)
        Dim newArray As Double(,) = New Double(rows - 1, cols - 1) {}
        Array.Copy(original, newArray, original.Length)
        original = newArray
    End Sub

    ''' <summary>
    ''' Concatenates the EVATH rows of children not flagged NotUseHYPROPData, in array order, and
    ''' returns Nothing when none qualifies. The first array is held by reference, but ResizeArray
    ''' copies into a new array before anything is appended. Example: 3 rows then 2 rows give
    ''' lengths 6 and 4, a resize to 10/2 = 5 rows, and a copy starting at flat offset 10-4 = 6,
    ''' which is row 3.
    ''' </summary>
    Overrides Property EVATH() As Double(,)
        Get
            Dim i As Integer = 0
            Dim _EVATH(,) As Double
            For i = 0 To HypropData.Length - 1
                If Not HypropData(i).NotUseHYPROPData Then
                    If _EVATH Is Nothing Then
                        _EVATH = HypropData(i).EVATH
                    Else
                        ResizeArray(_EVATH, 2, (_EVATH.Length + HypropData(i).EVATH.Length) / 2)
                        Array.Copy(HypropData(i).EVATH, 0, _EVATH, _EVATH.Length - HypropData(i).EVATH.Length, HypropData(i).EVATH.Length)
                    End If
                End If
            Next
            Return _EVATH
        End Get
        Set(value As Double(,))

        End Set
    End Property

    ''' <summary>
    ''' Same concatenation for EVAK, plus a guard that returns Nothing when the child array is
    ''' unset.
    ''' </summary>
    Overrides Property EVAK() As Double(,)
        Get
            If HypropData Is Nothing Then Return Nothing
            Dim _EVAK(,) As Double

            For Each H In HypropData
                If Not H.NotUseHYPROPData Then
                    If _EVAK Is Nothing Then
                        _EVAK = H.EVAK
                    Else
                        ResizeArray(_EVAK, 2, (_EVAK.Length + H.EVAK.Length) / 2)
                        Array.Copy(H.EVAK, 0, _EVAK, _EVAK.Length - H.EVAK.Length, H.EVAK.Length)
                    End If
                End If
            Next
            Return _EVAK

        End Get
        Set(value As Double(,))

        End Set
    End Property

    ''' <summary>
    ''' Same two-column concatenation for EVATHK.
    ''' </summary>
    Overrides Property EVATHK() As Double(,)
        Get
            Dim _EVATHK(,) As Double
            For Each H In HypropData
                If Not H.NotUseHYPROPData Then
                    If _EVATHK Is Nothing Then
                        _EVATHK = H.EVATHK
                    Else
                        ResizeArray(_EVATHK, 2, (_EVATHK.Length + H.EVATHK.Length) / 2)
                        Array.Copy(H.EVATHK, 0, _EVATHK, _EVATHK.Length - H.EVATHK.Length, H.EVATHK.Length)
                    End If
                End If
            Next
            Return _EVATHK
        End Get
        Set(value As Double(,))

        End Set
    End Property

    ''' <summary>
    ''' Three-column concatenation. Later children without manual points are skipped, and if the
    ''' first used child has none, the next child's array becomes the start.
    ''' </summary>
    Overrides Property EVATH_MAN() As Double(,)
        Get
            Dim _EVATH_MAN(,) As Double
            For Each H In HypropData
                If Not H.NotUseHYPROPData Then
                    If _EVATH_MAN Is Nothing Then
                        _EVATH_MAN = H.EVATH_MAN
                    Else
                        If H.EVATH_MAN IsNot Nothing Then
                            ResizeArray(_EVATH_MAN, 3, (_EVATH_MAN.Length + H.EVATH_MAN.Length) / 3)
                            Array.Copy(H.EVATH_MAN, 0, _EVATH_MAN, _EVATH_MAN.Length - H.EVATH_MAN.Length, H.EVATH_MAN.Length)
                        End If
                    End If
                End If
            Next
            Return _EVATH_MAN
        End Get
        Set(value As Double(,))

        End Set
    End Property

    ''' <summary>
    ''' Same three-column concatenation for the manual conductivity points.
    ''' </summary>
    Overrides Property EVAK_MAN() As Double(,)
        Get
            Dim _EVAK_MAN(,) As Double
            For Each H In HypropData
                If Not H.NotUseHYPROPData Then
                    If _EVAK_MAN Is Nothing Then
                        _EVAK_MAN = H.EVAK_MAN
                    Else
                        If H.EVAK_MAN IsNot Nothing Then
                            ResizeArray(_EVAK_MAN, 3, (_EVAK_MAN.Length + H.EVAK_MAN.Length) / 3)
                            Array.Copy(H.EVAK_MAN, 0, _EVAK_MAN, _EVAK_MAN.Length - H.EVAK_MAN.Length, H.EVAK_MAN.Length)
                        End If
                    End If
                End If
            Next
            Return _EVAK_MAN
        End Get
        Set(value As Double(,))

        End Set
    End Property

    ''' <summary>
    ''' Same pattern with seven columns per row.
    ''' </summary>
    Overrides Property EVATH_WP4() As Double(,)
        Get
            Dim _EVATH_WP4(,) As Double
            For Each H In HypropData
                If Not H.NotUseHYPROPData Then
                    If _EVATH_WP4 Is Nothing Then
                        _EVATH_WP4 = H.EVATH_WP4
                    Else
                        If H.EVATH_WP4 IsNot Nothing Then
                            ResizeArray(_EVATH_WP4, 7, (_EVATH_WP4.Length + H.EVATH_WP4.Length) / 7)
                            Array.Copy(H.EVATH_WP4, 0, _EVATH_WP4, _EVATH_WP4.Length - H.EVATH_WP4.Length, H.EVATH_WP4.Length)
                        End If
                    End If
                End If
            Next
            Return _EVATH_WP4
        End Get
        Set(value As Double(,))

        End Set
    End Property

    ''' <summary>
    ''' Deserializes through HypropSerializationBinder, then migrates the result. It corrects small
    ''' point counts, moves version 1.3 or lower to model 1100 with three-column manual arrays,
    ''' fills per-child defaults, and adds a notes template and PFBOUNS. On any exception it closes
    ''' the stream, shows a message with the file name and returns Nothing.
    ''' </summary>
    Public Shared Function LoadBinary(ByVal File As String) As HypropDataIteration
        Dim B As BinaryFormatter
        Dim H As HypropDataIteration
        Dim aFileStream As FileStream = Nothing
        Dim NoMan1100 As Boolean
        Try

            aFileStream = New FileStream(File, FileMode.Open)
            B = New BinaryFormatter With {.Binder = New HypropSerializationBinder}
            H = DirectCast(B.Deserialize(aFileStream), HypropDataIteration)
            aFileStream.Close()
            ' The FileName setter appends "x" when the name does not end in x.
            H.FileName = File
            ' Set after deserialization because the flag is NonSerialized.
            H.IsSaved = True

            If H.IN_ANZ_HYDF <= 5 Then H.IN_ANZ_HYDF = 500

            ' NoMan1100 carries the old-format decision into the per-child loop below.
            If H.Version <= 1.3F Then
                NoMan1100 = True
                H.Reset_Fitting(1100)
                H.IN_FUNKTYP = 1100
                If H.EVATH_MAN IsNot Nothing Then
                    ' Copies the first two columns of each row into a three-column array whose
                    ' third column is 1, then assigns it through the EVATH_MAN property.
                    Dim MAN(H.EVATH_MAN.Length / 3 - 1, 3 - 1) As Double
                    For i As Integer = 0 To H.EVATH_MAN.Length / 3 - 1 '1stdim
                        MAN(i, 0) = H.EVATH_MAN(i, 0)
                        MAN(i, 1) = H.EVATH_MAN(i, 1)
                        MAN(i, 2) = 1
                    Next
                    H.EVATH_MAN = MAN
                End If
                If H.EVAK_MAN IsNot Nothing Then
                    Dim MAN(H.EVAK_MAN.Length / 3 - 1, 3 - 1) As Double
                    For i As Integer = 0 To H.EVAK_MAN.Length / 3 - 1
                        MAN(i, 0) = H.EVAK_MAN(i, 0)
                        MAN(i, 1) = H.EVAK_MAN(i, 1)
                        MAN(i, 2) = 1
                    Next
                    H.EVAK_MAN = MAN
                End If
            End If

            For Each D As HypropData In H.HypropData
                ' A stored 0 is replaced by 3.
                If D.IN_MEANFLAG = 0 Then D.IN_MEANFLAG = 3

                If D.IN_ANZ_HYDF <= 5 Then D.IN_ANZ_HYDF = 500

                ' Old-format children get A = 50, a reset to model 1100 and manual arrays widened
                ' to three columns.
                If NoMan1100 Then
                    D.A = 50
                    D.Reset_Fitting(1100)
                    If D.EVATH_MAN IsNot Nothing Then
                        With D
                            ' ReDim Preserve may only change the last dimension. Rows stay at
                            ' Length/2 (two old columns) and columns grow from 2 to 3, e.g. 4
                            ' rows: Length 8 becomes (3, 2). The new column is then set to 1.
                            ReDim Preserve .EVATH_MAN(.EVATH_MAN.Length / 2 - 1, 3 - 1)
                            For i As Integer = 0 To .EVATH_MAN.Length / 3 - 1 '1stdim
                                .EVATH_MAN(i, 2) = 1
                            Next
                        End With
                    End If
                    If D.EVAK_MAN IsNot Nothing Then
                        With D
                            ReDim Preserve .EVAK_MAN(.EVAK_MAN.Length / 2 - 1, 3 - 1)
                            For i As Integer = 0 To .EVAK_MAN.Length / 3 - 1
                                .EVAK_MAN(i, 2) = 1
                            Next
                        End With
                    End If
                End If

                ' Fills the source value that matches the chosen water content method when it is
                ' still 0, and sets the other one to NaN. If neither method matches and both are
                ' 0, both become NaN.
                If D.Watercontent = HYPROP.HypropData.WaterContentCalcualtion.DetermineInitialWatercontent AndAlso D.FromSoilDryWeight = 0 Then
                    D.FromSoilDryWeight = D.SoilDryWeight
                    D.FromGivenInitialWaterContent = Double.NaN
                ElseIf D.Watercontent = HYPROP.HypropData.WaterContentCalcualtion.WatercontentFixed AndAlso D.FromGivenInitialWaterContent = 0 Then
                    D.FromGivenInitialWaterContent = D.InitialWatercontent
                    D.FromSoilDryWeight = Double.NaN
                ElseIf D.FromGivenInitialWaterContent = 0 AndAlso D.FromSoilDryWeight = 0 Then
                    D.FromGivenInitialWaterContent = Double.NaN
                    D.FromSoilDryWeight = Double.NaN
                End If

                ' Same default bounds as the base constructor.
                If D.PFBOUNS Is Nothing Then

                    ReDim D.PFBOUNS(1)
                    D.PFBOUNS(0) = -3
                    D.PFBOUNS(1) = 7

                End If
                ' Overwritten on every load, whatever value was stored.
                D.Tension.PressureTransducerLocationCorrection = 1.91295
                ' Marks each child saved after migration, so the loader's own changes do not flag
                ' the file as unsaved.
                D.IsSaved = True
            Next
            ' The template is added only when Notes is missing or empty. Column 0 holds the
            ' headings and column 1 is left empty. The non-short-circuit And is reached only when
            ' Notes is not Nothing.
            If H.Notes Is Nothing OrElse (Not H.Notes Is Nothing And H.Notes.Length = 0) Then
                ReDim H.Notes(14 - 1, 2 - 1)
                H.Notes(0, 0) = "General data"
                H.Notes(1, 0) = "- Site coordinates"
                H.Notes(2, 0) = "- Sampling date"
                H.Notes(3, 0) = "- Site description"
                H.Notes(4, 0) = "- Soil type"
                H.Notes(5, 0) = "- Land use"
                H.Notes(6, 0) = "Soil physical data"
                H.Notes(7, 0) = "- Texture (%clay, %silt, %sand)"
                H.Notes(8, 0) = "- Soil texture class"
                H.Notes(9, 0) = "- Sampling depth"
                H.Notes(10, 0) = "- Organic carbon content"
                H.Notes(11, 0) = "Sample preparation and handling"
                H.Notes(12, 0) = "- Initial saturation procedure"
                H.Notes(13, 0) = "- Swelling handling (suppressed, not suppressed, under load)"
            End If
            ' Repeats the guard after migration, so the returned object has more than 5 points.
            If H.IN_ANZ_HYDF <= 5 Then H.IN_ANZ_HYDF = 500
            If H.PFBOUNS Is Nothing Then

                ReDim H.PFBOUNS(1)
                H.PFBOUNS(0) = -3
                H.PFBOUNS(1) = 7
            End If
            Return H
        Catch ex As Exception
            If aFileStream IsNot Nothing Then aFileStream.Close()
            MsgBox(Replace("Fehler bei Öffnen der Datei '<NAME>'", "<NAME>", File) & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Serializes data to File, and FileMode.Create replaces any existing file. It marks Me's
    ''' children saved and stamps data with the current version. FileName changes only after a
    ''' successful write. On failure it closes the stream, shows a message, sets data.IsSaved to
    ''' False and returns False.
    ''' </summary>
    Public Function SaveBinary(ByVal File As String, ByRef data As HypropDataIteration) As Boolean
        Dim B As BinaryFormatter
        Dim aFileStream As FileStream = Nothing
        Try
            aFileStream = New FileStream(File, FileMode.Create)
            B = New BinaryFormatter
            For Each H As HypropData In Me.HypropData
                H.IsSaved = True
            Next
            ' A fresh instance's Version is latestversion, so the file records the current format
            ' and LoadBinary skips migration next time.
            data.Version = (New HypropDataIteration).Version
            ' IsSaved is backed by a NonSerialized field, so setting it before Serialize does not
            ' write it to the file.
            data.IsSaved = True
            B.Serialize(aFileStream, data)
            aFileStream.Close()
            data.FileName = File
            Return True
        Catch ex As Exception
            If aFileStream IsNot Nothing Then aFileStream.Close()
            MsgBox(Replace("Fehler bei Speichern der Datei '<NAME>'", "<NAME>", File) & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            data.IsSaved = False
            Return False
        End Try
    End Function


End Class
