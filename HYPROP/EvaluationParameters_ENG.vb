' English counterpart of the raw-data interpolation settings. Every value sits in a private field
' exposed by a property whose Description and Category attributes give the text and group shown in
' a component-model browser. Unlike EvaluationParameters_DEU, Interpol and Polynomial_degree are
' visible there, and the mean mode has a fourth member. Nothing is computed or validated; the
' class only carries values between the editor and the code that reads them.
Imports System.ComponentModel

Public Class EvaluationParameters_ENG

#Region " parameters "
    Private m_INTERPOL As Integer
    Private m_nbt As Integer
    Private m_NDEG As Integer
    Private m_TPower As Double
    ''' <summary>
    ''' Holds the enum as an Integer, so a value outside IN_MEANFLAG_ENUM is not rejected; a new
    ''' instance holds 0, which no member uses.
    ''' </summary>
    Private m_IN_MEANFLAG As Integer
#End Region

#Region " Parameters for raw data interpolation "

    <System.ComponentModel.Description("Determines the calculation mode for the mean tension for the calculation of the water retention curve points (default = mixed). For details see Peters et al. (2015).")> _
      <System.ComponentModel.Category("Parameters for raw data interpolation")> _
      Public Property Tensiometer_Mean() As IN_MEANFLAG_ENUM
        Get
            Return CType(m_IN_MEANFLAG, IN_MEANFLAG_ENUM)
        End Get
        Set(ByVal value As IN_MEANFLAG_ENUM)
            m_IN_MEANFLAG = value
        End Set
    End Property

    <CategoryAttribute("Parameters for raw data interpolation"), _
         System.ComponentModel.Description("Determines the interpolation mode for the measured data (default = hermitian splines).")> _
    Public Property Interpol() As Interpol_ENUM
        Get
            ' The cast keeps any stored number, so for example 5 reads back as Interpol_ENUM 5
            ' rather than raising an error.
            Return CType(m_INTERPOL, Interpol_ENUM)
        End Get
        Set(ByVal value As Interpol_ENUM)
            m_INTERPOL = value
        End Set
    End Property

    <CategoryAttribute("Parameters for raw data interpolation"), _
            System.ComponentModel.Description("Number of support points for hydraulic functions (default = 100).")> _
    Public Property Number_of_RETC_data() As Integer
        Get
            Return m_nbt
        End Get
        Set(ByVal value As Integer)
            m_nbt = value
        End Set
    End Property

    ''' <summary>
    ''' Belongs with Interpol, since the description ties it to the polynomial mode; the setter
    ''' accepts any integer.
    ''' </summary>
    <CategoryAttribute("Parameters for raw data interpolation"), _
    System.ComponentModel.Description("If 'Interpol' is 'polynomial', then the degree of the polynomial is used (default = 5).")> _
   Public Property Polynomial_degree() As Integer
        Get
            Return m_NDEG
        End Get
        Set(ByVal value As Integer)
            m_NDEG = value
        End Set
    End Property

    ''' <summary>
    ''' Under time^(TPower), times 1, 4 and 9 map to 1, 2 and 3 when TPower is 0.5 and stay 1, 4 and
    ''' 9 when it is 1.0; the property itself only stores the exponent unchanged.
    ''' </summary>
    <CategoryAttribute("Parameters for raw data interpolation"), _
   System.ComponentModel.Description("Spline data points are calculated proportional to time^(TPower)." + _
                                     vbNewLine + "TPower = 0.5 gives points that are proportional to the square root of time." + _
                                     vbNewLine + "TPower 0 = 1.0 gives equidistant measurements." + _
                                     vbNewLine + "(default: 0.5)")> _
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
    ''' Numbers start at 1 and mixed takes 3, so a value of 3 copied from EvaluationParameters_DEU,
    ''' where 3 is harmonisch, names a different mode here.
    ''' </summary>
    Public Enum IN_MEANFLAG_ENUM
        arithmetic = 1
        geometric = 2
        mixed = 3
        harmonic = 4
    End Enum


    Public Enum Interpol_ENUM
        polynomial = 0
        picewise_linear = 1
        ''' <summary>
        ''' picewise_linear keeps its declared spelling; renaming it changes the entry shown in the
        ''' browser's value list and any code that refers to it.
        ''' </summary>
        hermitian_splines = 2
    End Enum
#End Region

End Class
