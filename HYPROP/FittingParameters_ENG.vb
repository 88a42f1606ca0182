' English version of the fitting settings. They cover the weighting mode and class weights for the
' residuals of retention and conductivity data, the count and pF range of support points for
' drawing the hydraulic functions, and a switch for uncertainty bands. Each property reads or
' writes one private field, with Description and Category attributes supplying text and grouping
' for a component-model browser. The pF limits live together in one two-element array, addressed
' by index in their two properties.
Imports System.ComponentModel
Public Class FittingParameters_ENG
#Region " parameters "
    ''' <summary>
    ''' Described as taking 0, 1 or 2, but stored as a plain Integer, so the setter accepts any
    ''' number and leaves interpreting it to the code that reads it.
    ''' </summary>
    Private m_WEIGHTFLAG As Integer
    ''' <summary>
    ''' According to the descriptions, wk and wtheta only take part when WEIGHT_FLAG is 0 or 1; with
    ''' the stated default flag of 2 they are not used, yet their setters still store them.
    ''' </summary>
    Private m_wk As Double
    Private m_wtheta As Double
    Private m_IN_ANZ_HYDF As Integer
    ''' <summary>
    ''' Upper bound 1 gives two elements: index 0 holds the lower pF limit and index 1 the upper,
    ''' for example -3 and 7 for the described defaults.
    ''' </summary>
    Private m_PFBOUNS(1) As Double
    ''' <summary>
    ''' Not initialised here, so a new instance starts with False.
    ''' </summary>
    Private m_ShowAUTFUNCUNCERT As Boolean

#End Region

#Region " Control parameters for multiobjective estimation"

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
         System.ComponentModel.Description("Parameter for weighting residuals of retention and conductivity data in the object function (default: 2):" + _
                                           vbNewLine + "WEIGHT_FLAG = 0: weights for data classes as specified by user (parameters wk and wtheta), internal weights in each class are scaled by distance to neighbouring data points." + _
                                           vbNewLine + "WEIGHT_FLAG = 1: as 0, but weights for data classes are calculated automatically as described by Peters and Durner (2008)." + _
                                           vbNewLine + "WEIGHT_FLAG = 2: as 0, but data of same type have all the same weight (= default).")> _
    Public Property WEIGHT_FLAG() As Integer
        Get
            Return m_WEIGHTFLAG
        End Get
        Set(ByVal value As Integer)
            ' Stored unchecked; for example, 3 is kept even though the description names only 0 to
            ' 2.
            m_WEIGHTFLAG = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
       System.ComponentModel.Description("Weight of the conductivity  data class (default = 0.001). (only, if WEIGHT_FLAG = 0 or 1)")> _
    Public Property wk() As Double
        Get
            Return m_wk
        End Get
        Set(ByVal value As Double)
            m_wk = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
     System.ComponentModel.Description("Weight of the retention data class. (default = 1.0). (only, if WEIGHT_FLAG = 0 or 1)")> _
    Public Property wtheta() As Double
        Get
            Return m_wtheta
        End Get
        Set(ByVal value As Double)
            m_wtheta = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
   System.ComponentModel.Description("Number of supporting data points to depict the hydraulic functions (default = 500).")> _
    Public Property Number_HYDFUNC() As Integer
        Get
            Return m_IN_ANZ_HYDF
        End Get
        Set(ByVal value As Integer)
            m_IN_ANZ_HYDF = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
      System.ComponentModel.Description("Lower limit of pF range to calculate the hydraulic functions (default = -3).")> _
    Public Property pF_lowerbound() As Double
        Get
            ' Index 0 of the shared array; the matching upper limit is index 1 in pF_upperbound.
            Return m_PFBOUNS(0)
        End Get
        Set(ByVal value As Double)
            m_PFBOUNS(0) = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
           System.ComponentModel.Description("Upper limit of pF range to calculate the hydraulic functions (default = 7).")> _
    Public Property pF_upperbound() As Double
        Get
            Return m_PFBOUNS(1)
        End Get
        Set(ByVal value As Double)
            ' No check against the lower limit is made, so swapped or equal bounds are stored as
            ' given.
            m_PFBOUNS(1) = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
      System.ComponentModel.Description("Flag for showing uncertainty bands (default = False).")> _
   Public Property Show_Uncertainty_Bands() As Boolean
        Get
            Return m_ShowAUTFUNCUNCERT
        End Get
        Set(ByVal value As Boolean)
            m_ShowAUTFUNCUNCERT = value
        End Set
    End Property

#End Region


End Class
