Imports System.Data.SqlTypes
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.IO
Imports tensioVIEW

''' <summary>
''' Serializable record that BinaryFormatter writes field by field, including private backing fields
''' but not NonSerialized ones. The set of fields is therefore the file layout. LoadBinary is where
''' values that older files lack or hold in an outdated form are filled in after reading.
''' </summary>
<Serializable()> _
Public Class HypropData
    Inherits HypropDataBase

    ''' <summary>
    ''' Written into every file. LoadBinary treats files stored at 1.3 or below as old and migrates
    ''' them. SaveBinary overwrites it with the value a new instance carries, so changing this
    ''' initializer is what marks newly saved files as current.
    ''' </summary>
    Public Version As Single = 1.4
    ''' <summary>
    ''' Serialized with the object, so a file saved read-only reopens read-only; SaveBinary refuses
    ''' to write such an object unless Override is True.
    ''' </summary>
    Private _Readonly As Boolean
    Private _blnFromHDIteration As Boolean = False

    Property [Readonly] As Boolean
        Get
            Return _Readonly
        End Get
        Set(value As Boolean)
            _Readonly = value
        End Set
    End Property

    Property blnFromHDIteration As Boolean
        Get
            Return _blnFromHDIteration
        End Get
        Set(value As Boolean)
            _blnFromHDIteration = value
        End Set
    End Property

#Region "Constructor"
    ''' <summary>
    ''' Both water-content sources start as NaN, the same marker LoadBinary uses for a source not in
    ''' use. IsSaved is True so a freshly built record does not report unsaved changes.
    ''' </summary>
    Public Sub New()
        ResetOptimizationparameter_Evaluation()

        DensitySoildSubstance = 2.65
        BoilingRetardation = 1000
        DeltaT = 4.0
        DeltaT1 = 2.0
        DeltaT2 = 4.0
        DELTA = 4.0

        NotUseHYPROPData = False

        FromSoilDryWeight = Single.NaN
        FromGivenInitialWaterContent = Single.NaN
        VolumeCorrection = 0.0F

        IsSaved = True
    End Sub

    Public Sub New(Origin As OriginValue)
        ' Chains to the parameterless constructor so every default is in place before Origin is
        ' assigned.
        Me.New()
        Me.Origin = Origin
    End Sub
#End Region

    ''' <summary>
    ''' Restores the evaluation parameters to their defaults; the IN_MEANFLAG value 3 set here is
    ''' also what LoadBinary substitutes when a file holds 0.
    ''' </summary>
    Sub ResetOptimizationparameter_Evaluation()
        INTERPOL = 2
        IN_MEANFLAG = 3
        nbt = 100
        NDEG = 5
        TPower = 0.5
    End Sub

#Region "Properties"

    'Date and time of
    ReadOnly Property StartMeasurement As DateTime
        Get
            ' LoadBinary uses this as the default start of the calculation window when
            ' StartCalcualtion is unset.
            Return Tension.DateTime(0)
        End Get
    End Property
    ReadOnly Property StopMeasurement As DateTime
        Get
            Return Tension.DateTime(Tension.Length - 1)
        End Get
    End Property
    ReadOnly Property DurationMeasurement As String
        Get
            ' Takes the DateDiff day count between the first and last Tension timestamps. Only a
            ' count above 1 takes the plural resource, so 2 gives "2 " plus Days while 1 and 0
            ' both take the singular Day.
            If DateDiff(DateInterval.Day, Tension.DateTime(0), Tension.DateTime(Tension.Length - 1)) > 1 Then
                Return DateDiff(DateInterval.Day, Tension.DateTime(0), Tension.DateTime(Tension.Length - 1)) & " " & My.Resources.Resources.Days
            Else
                Return DateDiff(DateInterval.Day, Tension.DateTime(0), Tension.DateTime(Tension.Length - 1)) & " " & My.Resources.Resources.Day
            End If
        End Get
    End Property

    Public NotUseHYPROPData As Boolean = False

    ''' <summary>
    ''' NonSerialized, so it is never written to a file; after loading it holds False because
    ''' deserialization does not run field initializers.
    ''' </summary>
    <NonSerialized()> _
    Public ShowCurl As Boolean = False
    Public Origin As OriginValue = OriginValue.None

    Public IsMeasuring As Boolean = False
    ''' <summary>
    ''' Together with Subaddress it is folded into DeviceID by GetAddress.
    ''' </summary>
    Public Busnumber As Byte
    Public Subaddress As Byte
    Public TypeSampleRing As Byte

    Public MKSerialNumber As Integer
    Public MKName As String
    Public TensiometerVersion As Single
    Public FirmwareVersion As Single
    Public HardwareVersion As String

    Public ScaleSerialnumber As String
    Public ScaleName As String


    ''' <summary>
    ''' Folds Busnumber and Subaddress into one running number through GetAddress, then converts the
    ''' Integer result to UInt32.
    ''' </summary>
    Public ReadOnly Property DeviceID As UInt32
        Get
            Return GetAddress(Busnumber, Subaddress)
        End Get
    End Property


    'Measured Values -----
    Public V As Double 'total volume in cubic centimeters
    ''' <summary>
    ''' Used with Zcol in Veffective and in the density volume in frmMain. LoadBinary sets it back
    ''' to 50 when a file holds 0 or was stored at version 1.3 or below.
    ''' </summary>
    Public A As Double = 50.0 '100cm2 area (or 50cm2)
    Public Z1 As Double 'column height between tensiometer height of 0 and MK rim
    Public Z2 As Double  'column height over cylinder
    Public ReadOnly Property Veffective As Double 'effective volume of the sample. Also called Vmax.
        Get
            ' A times Zcol plus both corrections. With A = 50, Zcol = 5 and VolumeCorrection = 0
            ' this gives 250 + 0 - 1 = 249. frmMain writes the same sum out inline for its density
            ' step, so both must change together.
            Return A * Zcol + VolumeCorrection + VolumeCorrectionTensiometer
        End Get
    End Property
    Public BubbelPointTop As Single
    Public BubbelPointBottom As Single
    ''' <summary>
    ''' Holds nothing itself and forwards to the Weight Scales object. There the value lives as a
    ''' Double but passes through Single here, and it is the Scales copy that is saved and
    ''' subtracted in NetWeight.
    ''' </summary>
    Property MK_Weight As Single 'Gewicht des leeren Meßrings
        Get
            Return Weight.MK_Weight
        End Get
        Set(value As Single)
            Weight.MK_Weight = value
        End Set
    End Property
    ''' <summary>
    ''' Forwards to Weight like MK_Weight; the value is subtracted in Scales.NetWeight and starts
    ''' there as NaN.
    ''' </summary>
    Property Soilsamplering_Weight As Single 'Gewicht des leeren Meßrings
        Get
            Return Weight.Soilsamplering_Weight
        End Get
        Set(value As Single)
            Weight.Soilsamplering_Weight = value
        End Set
    End Property
    Public DensitySoildSubstance As Single 'Dichte der Festsubstanz in g/cm3; Defaultwert = 2.65 g/cm3
    Public sigma_h As Single
    Public sigma_w As Single
    Public VolumeCorrection As Single
    ''' <summary>
    ''' A constant, so it is not stored in files. Its -1 enters Veffective, and the inline volume
    ''' sum in frmMain writes the same -1 literally.
    ''' </summary>
    Public Const VolumeCorrectionTensiometer As Single = -1.0
    Public Note As Object
    ''' <summary>
    ''' Note headings go in column 0 and user text in column 1; LoadBinary installs a 14 by 2
    ''' template when a file has none.
    ''' </summary>
    Public Notes As Object(,)

    'End Measurement Values ----
    Public Weight As New Scales
    ''' <summary>
    ''' Weight is built with the parameterless Scales constructor, so its Soilsamplering_Weight is
    ''' NaN until set and NetWeight yields NaN until then.
    ''' </summary>
    Public Tension As New Tensiometer
#End Region

    Public AdditionalDatas As New Datas


    Public TensionBottomBubblePoint As DateTime
    Public TensionTopBubblePoint As DateTime

    ''' <summary>
    ''' Start of the calculation window; LoadBinary copies StartMeasurement into it when it still
    ''' holds the DateTime default.
    ''' </summary>
    Public StartCalcualtion As DateTime
    Public UseAirEntryPoint As Boolean = False
    ''' <summary>
    ''' Nothing for a DateTime is its default value; LoadBinary tests for exactly that and then uses
    ''' StopMeasurement.
    ''' </summary>
    Public StopCalculation As DateTime = Nothing
    Public StopCalculationBottom As DateTime = Nothing
    Public StopCalculationTop As DateTime = Nothing
    Public BoilingRetardation As Integer
    Public DeltaT As Single
    Public DeltaT1 As Single
    Public DeltaT2 As Single
    Public DELTA As Single
    Public TPower As Double

    ''' <summary>
    ''' LoadBinary replaces a stored 0 with the default 3.
    ''' </summary>
    Public IN_MEANFLAG As Integer 'Flag, that taggles the averaging: IN_MEANFLAG  = 1 --> arithmetisches mitteln
    ' IN_MEANFLAG  = 2 --> assuming exponential behavior of tensiometer reading

    'Calculation of the Water fraction
    <Flags()> _
    Enum WaterContentCalcualtion
        ''' <summary>
        ''' Members are numbered 0, 1 and 2 implicitly, so Automatically is 0 and the code compares
        ''' modes by equality rather than as bit flags.
        ''' </summary>
        Automatically
        WatercontentFixed
        DetermineInitialWatercontent
    End Enum
    ''' <summary>
    ''' Selects which of FromSoilDryWeight and FromGivenInitialWaterContent LoadBinary fills from
    ''' the older fields; the other one is set to NaN.
    ''' </summary>
    Public Watercontent As WaterContentCalcualtion = WaterContentCalcualtion.Automatically

    Public FromSoilDryWeight As Double
    Public FromGivenInitialWaterContent As Double
    Public InitialWatercontent As Double

    Public SoilDryWeight As Single

#Region "Results"

    Public Retention, Conductivity As values

    <Serializable()> _
    Public Structure values
        Public pF As Single
        Public Value As Single
    End Structure


    ''' <summary>
    ''' Shadows hides the base member of the same name, so code holding this object as
    ''' HypropDataBase reads the base member and not these arrays.
    ''' </summary>
    Public Shadows OUTINTERPOL(,) As Double
    Public Shadows OUTINTERPOL_Export(,) As Double

#End Region

#Region "Loading & Saving"

    ''' <summary>
    ''' Deserializes through HypropSerializationBinder and then repairs the result step by step. The
    ''' repairs cover A, the weighted point arrays, EVAK, the calculation window, IN_MEANFLAG,
    ''' IN_ANZ_HYDF, the water-content sources, PFBOUNS and Notes. Any exception returns Nothing, so
    ''' callers must test the result.
    ''' </summary>
    Public Shared Function LoadBinary(ByVal File As String) As HypropData
        Try
            'loading data
            Dim data As HypropData
            Using stream As New FileStream(File, FileMode.Open)
                Dim formatter As New Binary.BinaryFormatter With {.Binder = New HypropSerializationBinder}
                ' Deserialize returns Object, and the assignment converts it to HypropData, so a
                ' file holding a different root type fails here and lands in the Catch.
                data = formatter.Deserialize(stream)
            End Using
            data.FileName = File

            ' Files at version 1.3 or below, or with an area of 0, get area 50 and a fitting reset
            ' with 1100. The same value is written to IN_FUNKTYP so the two agree.
            If data.Version <= 1.3F OrElse data.A = 0.0 Then
                data.A = 50
                data.Reset_Fitting(1100)
                data.IN_FUNKTYP = 1100
            End If
            ' Two-column EVATH_MAN arrays are widened to three. ReDim Preserve may change only the
            ' last dimension, so the row bound is recomputed from Length / 2 and kept while only
            ' the column bound grows. For example, 4 rows of 2 (Length 8) become temp(3, 2), and
            ' the loop sets column 2 of rows 0 to 3 to 1.
            If data.EVATH_MAN IsNot Nothing AndAlso data.EVATH_MAN.GetLength(1) < 3 Then
                Dim temp As Double(,) = data.EVATH_MAN
                ReDim Preserve temp(CInt(data.EVATH_MAN.Length / 2 - 1), 2)
                data.EVATH_MAN = temp
                For k As Integer = 0 To data.EVATH_MAN.Length / 3 - 1
                    data.EVATH_MAN(k, 2) = 1
                Next
            End If

            ' Same widening for EVAK_MAN. The import code in frmMain also writes 1 into column 2
            ' of each new row, so old and new rows match.
            If data.EVAK_MAN IsNot Nothing AndAlso data.EVAK_MAN.GetLength(1) < 3 Then
                Dim temp As Double(,) = data.EVAK_MAN
                ReDim Preserve temp(CInt(data.EVAK_MAN.Length / 2 - 1), 2)
                data.EVAK_MAN = temp
                For k As Integer = 0 To data.EVAK_MAN.Length / 3 - 1
                    data.EVAK_MAN(k, 2) = 1
                Next
            End If

            ' A missing EVAK, or one with fewer than 2 elements, becomes one row of three zeros,
            ' so readers always get a non-Nothing 1 by 3 array.
            If data.EVAK Is Nothing OrElse data.EVAK.Length < 2 Then
                data.EVAK = Nothing
                Dim temp(0, 2) As Double
                data.EVAK = temp
            End If

            ' When Tension.Length is above -1, the transducer correction is overwritten with a
            ' fixed value on every load, whatever the file held. An unset calculation window is
            ' then widened to the full measurement span.
            If data.Tension.Length > -1 Then
                data.Tension.PressureTransducerLocationCorrection = 1.91295
                With data
                    If .StartCalcualtion = Nothing Then .StartCalcualtion = .StartMeasurement
                    If .StopCalculation = Nothing Then .StopCalculation = .StopMeasurement
                End With
            End If

            With data
                ' IN_MEANFLAG 0 becomes the constructor default 3, and IN_ANZ_HYDF values of 5 or
                ' less are raised to 500.
                If .IN_MEANFLAG = 0 Then .IN_MEANFLAG = 3
                If .IN_ANZ_HYDF <= 5 Then .IN_ANZ_HYDF = 500
            End With

            ' Fills the source fields from the older ones while they still hold 0.
            ' DetermineInitialWatercontent copies SoilDryWeight, and WatercontentFixed copies
            ' InitialWatercontent; the other source becomes NaN. Both become NaN when both are 0
            ' under any other mode. NaN = 0 is False, so a source already NaN is left alone.
            If data.Watercontent = WaterContentCalcualtion.DetermineInitialWatercontent AndAlso data.FromSoilDryWeight = 0 Then
                data.FromSoilDryWeight = data.SoilDryWeight
                data.FromGivenInitialWaterContent = Single.NaN
            ElseIf data.Watercontent = WaterContentCalcualtion.WatercontentFixed AndAlso data.FromGivenInitialWaterContent = 0 Then
                data.FromGivenInitialWaterContent = data.InitialWatercontent
                data.FromSoilDryWeight = Single.NaN
            ElseIf data.FromGivenInitialWaterContent = 0 AndAlso data.FromSoilDryWeight = 0 Then
                data.FromGivenInitialWaterContent = Single.NaN
                data.FromSoilDryWeight = Single.NaN
            End If

            ' Default two-element array {-3, 7} when the file has none; FittingData.LoadBinary
            ' applies the same default.
            If data.PFBOUNS Is Nothing Then
                data.PFBOUNS = New Double(1) {-3, 7}
            End If

            ' And binds tighter than OrElse, so this reads as Nothing OrElse (not Nothing And
            ' empty), and Length is read only after OrElse has ruled out Nothing. Column 0 gets
            ' fixed headings and column 1 stays Nothing for user entries.
            If data.Notes Is Nothing OrElse data.Notes IsNot Nothing And data.Notes.Length = 0 Then
                data.Notes = New Object(13, 1) {}
                data.Notes(0, 0) = "General data"
                data.Notes(1, 0) = "- Site coordinates"
                data.Notes(2, 0) = "- Sampling date"
                data.Notes(3, 0) = "- Site description"
                data.Notes(4, 0) = "- Soil type"
                data.Notes(5, 0) = "- Land use"
                data.Notes(6, 0) = "Soil physical data"
                data.Notes(7, 0) = "- Texture (%clay, %silt, %sand)"
                data.Notes(8, 0) = "- Soil texture class"
                data.Notes(9, 0) = "- Sampling depth"
                data.Notes(10, 0) = "- Organic carbon content"
                data.Notes(11, 0) = "Sample preparation and handling"
                data.Notes(12, 0) = "- Initial saturation procedure"
                data.Notes(13, 0) = "- Swelling handling (suppressed, not suppressed, under load)"
            End If

            ' Set last so the repairs above do not count as unsaved changes.
            data.IsSaved = True

            Return data
        Catch ex As Exception
            ' With AccessRights 255 the failure is silent; either way the caller only sees
            ' Nothing.
            If My.Settings.AccessRights <> 255 Then
                MsgBox(Replace("Fehler bei Öffnen der Datei '<NAME>'", "<NAME>", File) & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes only when data is not read-only or Override is True. A read-only object without
    ''' Override gets a warning and False, with nothing written. Any exception marks the object
    ''' unsaved and returns False after a message.
    ''' </summary>
    Public Shared Function SaveBinary(ByVal File As String, ByRef data As HypropData, Optional ByVal Override As Boolean = False) As Boolean
        Try
            If data.Readonly And Override OrElse Not data.Readonly Then
                'Speichern der Datei
                Using stream As New FileStream(File, FileMode.Create)
                    Dim formatter As New Binary.BinaryFormatter
                    ' Builds a throwaway instance only to read the current Version initializer, so
                    ' the stored file does not trigger the old-version migration in LoadBinary.
                    data.Version = New HypropData().Version
                    ' Set before Serialize so the stored copy carries IsSaved True; the Catch
                    ' reverts it if writing fails.
                    data.IsSaved = True
                    formatter.Serialize(stream, data)
                End Using
                ' Reached only after the stream closed without error, so FileName names the last
                ' successful save.
                data.FileName = File
            ElseIf data.Readonly AndAlso Not Override Then
                MsgBox("The file is in read only mode. Edits can be done but not saved." & vbNewLine & vbNewLine &
                        "For saving please finish the measurement in HYPROP-VIEW. " &
                        "If the measurement is already finished please save the file with a new name by using 'Save as' to remove the read only mode.",
                        MsgBoxStyle.Exclamation)
                Return False
            End If
            Return True

        Catch ex As Exception
            data.IsSaved = False
            MsgBox(Replace("Fehler bei Speichern der Datei '<NAME>'", "<NAME>", File) & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
#End Region

#Region "Lokale Funktionen"

    ''' <summary>
    ''' Counts pairs in the order bus 1 to 32, address 0 to 8, nine per bus, so the result is (bus -
    ''' 1) * 9 + address + 1. Bus 2 with address 3 gives 9 + 4 = 13, and bus 32 with address 8 gives
    ''' 288. Bus 0 with address 0 returns 0, and a pair outside those ranges leaves the loops
    ''' unmatched, so the function returns the Integer default 0.
    ''' </summary>
    Public Shared Function GetAddress(ByVal Busnumber As Byte, ByVal Subaddress As Byte) As Integer
        Dim AddressID As Integer = 0
        'Determining the AddressID based on Bus and Address
        If Busnumber = 0 And Subaddress = 0 Then Return 0
        If Busnumber = 255 And Subaddress = 255 Then '-1 = Bus And Address with 8 bit FF

        End If
        For bus As Byte = 1 To 32 '1 And 2 are the internal ports #1 and #2 of the USB-Hub
            For address As Byte = 0 To 8
                AddressID += 1
                If Busnumber = bus AndAlso Subaddress = address Then
                    Return AddressID
                End If
            Next
        Next

    End Function

#End Region


    ''' <summary>
    ''' Each override is backed by a private field of this class, so the arrays are serialized as
    ''' HypropData fields. The getters hand out the stored array itself, so writing into the result
    ''' changes this object.
    ''' </summary>
    Public Overrides Property EVATH() As Double(,)
        Get
            Return Me._EVATH
        End Get
        Set(ByVal value As Double(,))
            Me._EVATH = value
        End Set
    End Property

    Public Overrides Property EVAK() As Double(,)
        Get
            Return Me._EVAK
        End Get
        Set(ByVal value As Double(,))
            Me._EVAK = value
        End Set
    End Property

    Public Overrides Property EVATHK() As Double(,)
        Get
            Return Me._EVATHK
        End Get
        Set(ByVal value As Double(,))
            Me._EVATHK = value
        End Set
    End Property

    Public Overrides Property EVATH_MAN() As Double(,)
        Get
            Return Me._EVATH_MAN
        End Get
        Set(ByVal value As Double(,))
            Me._EVATH_MAN = value
        End Set
    End Property

    Public Overrides Property EVATH_WP4() As Double(,)
        Get
            Return Me._EVATH_WP4
        End Get
        Set(ByVal value As Double(,))
            Me._EVATH_WP4 = value
        End Set
    End Property

    Public Overrides Property EVAK_MAN() As Double(,)
        Get
            Return Me._EVAK_MAN
        End Get
        Set(ByVal value As Double(,))
            Me._EVAK_MAN = value
        End Set
    End Property

    Private _EVATH(,) As Double
    Private _EVAK(,) As Double
    Private _EVATHK(,) As Double
    Private _EVATH_MAN(,) As Double
    Private _EVATH_WP4(,) As Double
    Private _EVAK_MAN(,) As Double

End Class

''' <summary>
''' Fitting-only record on the same base class and file format. Its LoadBinary performs only the
''' PFBOUNS and Notes repairs, not the version and measurement migration of HypropData.
''' </summary>
<Serializable()> _
Public Class FittingData
    Inherits HypropDataBase


    ''' <summary>
    ''' Serialized, but neither checked nor updated by this class's load and save.
    ''' </summary>
    Public Version As Single = 1.4

    Public Sub New()
        Zcol = 1
    End Sub

#Region "Loading"

    ''' <summary>
    ''' Same binder and repair pattern as HypropData.LoadBinary, limited to PFBOUNS and Notes;
    ''' failures return Nothing after an optional message.
    ''' </summary>
    Public Shared Function LoadBinary(ByVal File As String) As FittingData
        Try
            'loading data
            Dim data As FittingData
            Using stream As New FileStream(File, FileMode.Open)
                Dim formatter As New Binary.BinaryFormatter With {.Binder = New HypropSerializationBinder}
                data = formatter.Deserialize(stream)
            End Using
            data.FileName = File

            If data.PFBOUNS Is Nothing Then
                data.PFBOUNS = New Double(1) {-3, 7}
            End If

            If data.Notes Is Nothing OrElse data.Notes IsNot Nothing And data.Notes.Length = 0 Then
                data.Notes = New Object(13, 1) {}
                data.Notes(0, 0) = "General data"
                data.Notes(1, 0) = "- Site coordinates"
                data.Notes(2, 0) = "- Sampling date"
                data.Notes(3, 0) = "- Site description"
                data.Notes(4, 0) = "- Soil type"
                data.Notes(5, 0) = "- Land use"
                data.Notes(6, 0) = "Soil physical data"
                data.Notes(7, 0) = "- Texture (%clay, %silt, %sand)"
                data.Notes(8, 0) = "- Soil texture class"
                data.Notes(9, 0) = "- Sampling depth"
                data.Notes(10, 0) = "- Organic carbon content"
                data.Notes(11, 0) = "Sample preparation and handling"
                data.Notes(12, 0) = "- Initial saturation procedure"
                data.Notes(13, 0) = "- Swelling handling (suppressed, not suppressed, under load)"
            End If

            data.IsSaved = True

            Return data
        Catch ex As Exception
            If My.Settings.AccessRights <> 255 Then
                MsgBox(Replace("Fehler bei Öffnen der Datei '<NAME>'", "<NAME>", File) & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' An instance method that writes the data argument rather than Me. Unlike
    ''' HypropData.SaveBinary it has no read-only check and leaves Version unchanged.
    ''' </summary>
    Public Function SaveBinary(ByVal File As String, ByRef data As FittingData) As Boolean
        Try
            'speichern der Datei
            Using stream As New FileStream(File, FileMode.Create)
                Dim formatter As New Binary.BinaryFormatter
                data.IsSaved = True
                formatter.Serialize(stream, data)
            End Using
            data.FileName = File
            Return True
        Catch ex As Exception
            data.IsSaved = False
            MsgBox(Replace("Fehler bei Speichern der Datei '<NAME>'", "<NAME>", File) & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
#End Region

End Class

<Serializable()> _
Public Class Datas

    Public DateTime As DateTime()
    Public ValueName As String()
    Public Value As Double(,)

End Class

''' <summary>
''' Weighing series kept as the parallel arrays DateTime and _GrossWeight, whose upper bound is
''' Length, with -1 meaning empty. Length, Delete_element and Add_element change the arrays and the
''' bound together, so edit them together. NetWeight and DiffWeight derive values from the gross
''' readings and the tare fields.
''' </summary>
<Serializable()> _
Public Class Scales

    ''' <summary>
    ''' Soilsamplering_Weight starts as NaN, so NetWeight and DiffWeight yield NaN until it is set.
    ''' </summary>
    Public Sub New()
        MK_Weight = 0
        Soilsamplering_Weight = Single.NaN
        WeightCorrection = 0
    End Sub

    ''' <summary>
    ''' Does not chain to the parameterless constructor, so Soilsamplering_Weight stays 0 rather
    ''' than NaN. Setting Length allocates both arrays with Length + 1 slots.
    ''' </summary>
    Public Sub New(ByVal Length As Integer)
        Me.Length = Length
    End Sub

#Region "Properties"

    Public DateTime As DateTime()
    ''' <summary>
    ''' Highest valid index, not a count: -1 means empty and 0 means one entry.
    ''' </summary>
    Private _Length As Integer = -1
    Private _GrossWeight As Double()
    ''' <summary>
    ''' Held as Double but exposed as Single, so values pass through Single precision.
    ''' </summary>
    Private _MK_Weight As Double
    Property MK_Weight As Single 'Gewicht des leeren Meßrings
        Get
            Return _MK_Weight
        End Get
        Set(value As Single)
            _MK_Weight = value
        End Set
    End Property
    Private _Soilsamplering_Weight As Double
    Property Soilsamplering_Weight As Single 'Gewicht des leeren Meßrings
        Get
            Return _Soilsamplering_Weight
        End Get
        Set(value As Single)
            _Soilsamplering_Weight = value
        End Set
    End Property
    Public WeightCorrection As Single

#End Region

#Region "Functions"

    Public Sub Clear()
        ' Going through the Length setter releases both arrays.
        Length = -1
    End Sub

    Public Property Length() As Integer
        Get
            Return Me._Length
        End Get
        Set(ByVal Value As Integer)
            ' Acts only when the value changes. -1 drops both arrays; any other value resizes them
            ' to upper bound Value and keeps existing entries, so Length 9 gives 10 slots.
            If (Value > Me._Length) Or (Value < Me._Length) Then
                Me._Length = Value
                If Value = -1 Then
                    Me.DateTime = Nothing
                    Me._GrossWeight = Nothing
                Else
                    ReDim Preserve Me.DateTime(Me._Length)
                    ReDim Preserve Me._GrossWeight(Me._Length)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Removes a(ind) by shifting later items down and trimming one slot, so {t0, t1, t2} with ind
    ''' 1 becomes {t0, t2}. A Nothing array or an index outside the bounds leaves a untouched.
    ''' Removing the only item sets a to Nothing, not to an empty array. ByRef is needed because
    ''' ReDim and that assignment replace the array.
    ''' </summary>
    Public Sub DeleteDatetime(ByRef a() As DateTime, ByVal ind As Integer)

        If IsNothing(a) Then Exit Sub

        If ind > a.GetUpperBound(0) Or ind < a.GetLowerBound(0) Then
            Exit Sub
        End If

        ' Move all elements after ind up one position, overwriting the element at ind.
        Dim i As Integer
        For i = ind + 1 To a.GetUpperBound(0)
            a(i - 1) = a(i)
        Next

        ' All elements of the original array except for the last one are now
        ' in the correct positions in the new array.

        ' Resize the original array.
        i = a.GetUpperBound(0)
        If i = 0 Then
            a = Nothing
        Else
            ReDim Preserve a(i - 1)
        End If

    End Sub


    ''' <summary>
    ''' Same removal for Double arrays, used on _GrossWeight.
    ''' </summary>
    Public Sub Delete(ByRef a() As Double, ByVal ind As Integer)

        If IsNothing(a) Then Exit Sub

        If ind > a.GetUpperBound(0) Or ind < a.GetLowerBound(0) Then
            Exit Sub
        End If

        ' Move all elements after ind up one position, overwriting the element at ind.
        Dim i As Integer
        For i = ind + 1 To a.GetUpperBound(0)
            a(i - 1) = a(i)
        Next

        ' All elements of the original array except for the last one are now
        ' in the correct positions in the new array.

        ' Resize the original array.
        i = a.GetUpperBound(0)
        If i = 0 Then
            a = Nothing
        Else
            ReDim Preserve a(i - 1)
        End If

    End Sub

    ''' <summary>
    ''' Shrinks both arrays through DeleteDatetime and Delete, then lowers _Length directly since
    ''' the arrays already have their new size. Removing the last entry leaves Nothing arrays and
    ''' _Length -1, the same empty state the setter produces.
    ''' </summary>
    Public Sub Delete_element(ByVal ind As Integer)
        With Me
            DeleteDatetime(.DateTime, ind)
            Delete(._GrossWeight, ind)
            ._Length -= 1
        End With
    End Sub

    ''' <summary>
    ''' Builds an array one longer, copies the items before ind, puts Value at ind and copies the
    ''' rest behind it, so {t0, t1} with ind 1 gives {t0, Value, t1}. ind may range from 0 to
    ''' original.Length, and original must not be Nothing because its Length is read first.
    ''' </summary>
    Private Sub InsertArrayDatetime(ByRef original() As DateTime, ind As Integer, ByVal Value As Object)
        Dim newArray(original.Length) As DateTime
        Array.Copy(original, newArray, ind)
        newArray(ind) = CDate(Value)
        Array.Copy(original, ind, newArray, ind + 1, original.Length - ind)
        original = newArray
    End Sub

    Private Sub InsertArrayDouble(ByRef original() As Double, ind As Integer, ByVal Value As Object)
        Dim newArray(original.Length) As Double
        Array.Copy(original, newArray, ind)
        newArray(ind) = CDbl(Value)
        Array.Copy(original, ind, newArray, ind + 1, original.Length - ind)
        original = newArray
    End Sub

    ''' <summary>
    ''' ind is one-based: 1 inserts before the first entry and Length + 2 appends. Value(0) must
    ''' convert to a date and Value(1) to a number. _Length rises directly because the arrays are
    ''' already one longer.
    ''' </summary>
    Public Sub Add_element(ByVal ind As Integer, ByVal Value() As Object)
        With Me
            InsertArrayDatetime(.DateTime, ind - 1, Value(0))
            InsertArrayDouble(._GrossWeight, ind - 1, Value(1))
            ._Length += 1
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Default property, so indexing a Scales instance as Weight(i) returns the gross reading at i.
    ''' </summary>
    Default Property GrossWeight(ByVal i As Integer) As Double
        Get
            Return Me._GrossWeight(i)
        End Get
        Set(ByVal Value As Double)
            Me._GrossWeight(i) = Value
        End Set
    End Property

    ReadOnly Property NetWeight(ByVal i As Integer) As Double
        Get
            ' Gross reading minus both tares and WeightCorrection, for example 520 - 120 - 150 - 0
            ' = 250.
            Return Me.GrossWeight(i) - Soilsamplering_Weight - MK_Weight - WeightCorrection
        End Get
    End Property

    ReadOnly Property DiffWeight(ByVal i As Integer) As Double
        Get
            ' Change since the first reading: if NetWeight(0) is 260 and NetWeight(i) is 250 the
            ' result is -10.
            Return Me.NetWeight(i) - Me.NetWeight(0)
        End Get
    End Property

End Class
