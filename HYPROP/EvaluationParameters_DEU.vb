' Holds the German-labelled settings for interpolating raw measurement data. Each value sits in a
' private field behind a property, and the property's Description and Category attributes give it
' a label and a group in a component-model browser such as a property grid. Enum-typed properties
' are stored as plain integers and cast back on read. The class places no validation or call order
' on its users.
Imports System.ComponentModel
Public Class EvaluationParameters_DEU

#Region " parameters "
    ''' <summary>
    ''' Backs Interpol as an Integer; a fresh instance starts at 0, which reads back as polynomisch.
    ''' </summary>
    Private m_INTERPOL As Integer
    Private m_nbt As Integer
    Private m_NDEG As Integer
    Private m_TPower As Double
    ''' <summary>
    ''' Stored as an Integer rather than the enum; until it is set it holds 0, which no
    ''' IN_MEANFLAG_ENUM member uses, so the getter returns an unnamed enum value.
    ''' </summary>
    Private m_IN_MEANFLAG As Integer
#End Region

#Region " Parameters for raw data interpolation "

    <System.ComponentModel.Description("Art der Berechnung des Mittelwerts der Tensionen für die Retentionspunkte (Standard = geometrisch).")> _
      <System.ComponentModel.Category("Parameters for raw data interpolation")> _
      Public Property Tensiometer_Mean() As IN_MEANFLAG_ENUM
        Get
            ' CType from Integer to an enum does not check membership, so any stored number comes
            ' back unchanged; for example, 7 reads as IN_MEANFLAG_ENUM 7.
            Return CType(m_IN_MEANFLAG, IN_MEANFLAG_ENUM)
        End Get
        Set(ByVal value As IN_MEANFLAG_ENUM)
            m_IN_MEANFLAG = value
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides this property from the browser, so it can only be changed in code;
    ''' the same applies to Polynomial_degree.
    ''' </summary>
    <CategoryAttribute("Parameters for raw data interpolation"), _
        System.ComponentModel.Browsable(False), _
         System.ComponentModel.Description("Art der Messdateninterpolation (Standard = hermitsche Splines).")> _
    Public Property Interpol() As Interpol_ENUM
        Get
            Return CType(m_INTERPOL, Interpol_ENUM)
        End Get
        Set(ByVal value As Interpol_ENUM)
            m_INTERPOL = value
        End Set
    End Property

    <CategoryAttribute("Parameters for raw data interpolation"), _
            System.ComponentModel.Description("Anzahl an Datenpunkten für die hydr. Funktionen (Standard = 100).")> _
    Public Property Number_of_RETC_data() As Integer
        Get
            Return m_nbt
        End Get
        Set(ByVal value As Integer)
            ' Accepted without a range check; zero or a negative count is stored as given.
            m_nbt = value
        End Set
    End Property

    <CategoryAttribute("Parameters for raw data interpolation"), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.Description("Wenn 'Interpol' = 'polynomial', dann wird die Ordnung des Polynoms (Standard = 5) festgelegt.")> _
   Public Property Polynomial_degree() As Integer
        Get
            Return m_NDEG
        End Get
        Set(ByVal value As Integer)
            m_NDEG = value
        End Set
    End Property


    ''' <summary>
    ''' The empty Description leaves this property without help text in the browser.
    ''' </summary>
    <System.ComponentModel.Description("")> _
    <CategoryAttribute("Parameters for raw data interpolation")> _
    Public Property TPower() As Double
        Get
            Return m_TPower
        End Get
        Set(ByVal value As Double)
            m_TPower = value
        End Set
    End Property

#End Region

#Region " ENUMERATIONS"


    ''' <summary>
    ''' Numbering starts at 1, and the same stored integer does not name the same mode in both
    ''' classes: 3 is harmonisch here but mixed in EvaluationParameters_ENG.
    ''' </summary>
    Public Enum IN_MEANFLAG_ENUM
        arithmetisch = 1
        geometrisch = 2
        harmonisch = 3
    End Enum


    Public Enum Interpol_ENUM
        polynomisch = 0
        stückweise_linear = 1
        hermitsche_Splines = 2
    End Enum
#End Region


End Class
