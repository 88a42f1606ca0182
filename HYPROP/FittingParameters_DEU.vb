' German-described settings for the multiobjective fit of hydraulic functions. They cover the
' weighting of retention and conductivity residuals, the number of support points and the pF range
' used to draw the functions, and whether uncertainty bands are shown. Each property simply reads
' or writes a private field, and Category groups them all under one heading in a component-model
' browser. The two pF bounds share one two-element array rather than having separate fields.
Imports System.ComponentModel

Public Class FittingParameters_DEU

#Region " parameters "
    ''' <summary>
    ''' Kept as an Integer; the setter stores any number without mapping it to a fixed set of
    ''' values.
    ''' </summary>
    Private m_WEIGHTFLAG As Integer
    ''' <summary>
    ''' wk and wtheta are stored independently; nothing in this class relates them to WEIGHT_FLAG,
    ''' so they keep their values whatever the flag holds.
    ''' </summary>
    Private m_wk As Double
    Private m_wtheta As Double
    Private m_IN_ANZ_HYDF As Integer
    ''' <summary>
    ''' Declared with upper bound 1, so the array has exactly two slots: index 0 is the lower pF
    ''' bound and index 1 the upper.
    ''' </summary>
    Private m_PFBOUNS(1) As Double
    ''' <summary>
    ''' No constructor sets this, so it is False when the object is created.
    ''' </summary>
    Private m_ShowAUTFUNCUNCERT As Boolean

#End Region

#Region " Control parameters for multiobjective estimation"


    <CategoryAttribute("Control parameters for multiobjective estimation"), _
         System.ComponentModel.Description("Flag für den Wichtungsmodus der Residuen der Datenklassen (Standardwert = False) " + _
                       "(False: Wichtung wird vom User vorgegeben. True: Wichtung wird automatisch ermittelt, wie im Kapitel " + _
                       "'Fit of parametric expressions to the Theta(h) and K(h) data' in Peters und Durner (2008) beschrieben)")> _
    Public Property WEIGHT_FLAG() As Integer
        Get
            Return m_WEIGHTFLAG
        End Get
        Set(ByVal value As Integer)
            m_WEIGHTFLAG = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
       System.ComponentModel.Description("Wichtung für Leitfähigkeitsdaten (Standardwert = 0.001). (Wird nur berücksichtigt, wenn WEIGHT_FLAG = False)")> _
    Public Property wk() As Double
        Get
            Return m_wk
        End Get
        Set(ByVal value As Double)
            m_wk = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
     System.ComponentModel.Description("Wichtung für Retentionsdaten (Standardwert = 1.0). (Wird nur berücksichtigt, wenn WEIGHT_FLAG = False)")> _
    Public Property wtheta() As Double
        Get
            Return m_wtheta
        End Get
        Set(ByVal value As Double)
            m_wtheta = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
   System.ComponentModel.Description("Number of supporting data points to depict the hydraulic functions (Standardwert = 500).")> _
    Public Property Number_HYDFUNC() As Integer
        Get
            ' No range check; 0 or a negative count is stored as given.
            Return m_IN_ANZ_HYDF
        End Get
        Set(ByVal value As Integer)
            m_IN_ANZ_HYDF = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
      System.ComponentModel.Description("Lower limit of pF range to calculate the hydraulic functions (Standardwert = -3).")> _
    Public Property pF_lowerbound() As Double
        Get
            ' Reads slot 0 of the shared array; pF_upperbound uses slot 1, so the two properties
            ' never overwrite each other.
            Return m_PFBOUNS(0)
        End Get
        Set(ByVal value As Double)
            ' No comparison with slot 1 is made, so a lower bound above the upper bound is kept as
            ' assigned.
            m_PFBOUNS(0) = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
           System.ComponentModel.Description("Upper limit of pF range to calculate the hydraulic functions (Standardwert = -7).")> _
    Public Property pF_upperbound() As Double
        Get
            Return m_PFBOUNS(1)
        End Get
        Set(ByVal value As Double)
            ' Writes slot 1 without checking it against slot 0.
            m_PFBOUNS(1) = value
        End Set
    End Property

    <CategoryAttribute("Control parameters for multiobjective estimation"), _
      System.ComponentModel.Description("Flag for showing uncertainty bands (Standardwert = False).")> _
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
