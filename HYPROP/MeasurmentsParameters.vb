' Holds a count, time offsets and a deviation threshold for the steps grouped as 'Find Stop Point'
' and 'Find Ait Entry Point', exposed as properties for a component-model browser. Each property
' wraps a field that is itself Public, so callers can also change a value directly without going
' through the property.
Imports System.ComponentModel
Public Class MeasurmentsParameters
    Public m_BoilingRetardation As Integer

    Public m_DeltaT As Single
    ''' <summary>
    ''' DeltaT1 and DeltaT2 are separate offsets, one for each plateau value, and this class does
    ''' not order them against each other.
    ''' </summary>
    Public m_DeltaT1 As Single
    Public m_DeltaT2 As Single
    Public m_DELTA As Single

    ''' <summary>
    ''' The empty Description leaves BoilingRetardation and DeltaT without help text in the browser.
    ''' </summary>
    <System.ComponentModel.Description("")> _
        <System.ComponentModel.Category("Find Stop Point")> _
    Public Property BoilingRetardation() As Integer
        Get
            Return m_BoilingRetardation
        End Get
        Set(ByVal value As Integer)
            m_BoilingRetardation = value
        End Set
    End Property

    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Find Stop Point")> _
    Public Property DeltaT() As Single
        Get
            Return m_DeltaT
        End Get
        Set(value As Single)
            m_DeltaT = value
        End Set
    End Property

    <System.ComponentModel.Description("Delta t, um zum ersten Wert auf dem Plateau zurück zu gehe")> _
       <System.ComponentModel.Category("Find Ait Entry Point")> _
    Public Property DeltaT1() As Single
        Get
            Return m_DeltaT1
        End Get
        Set(value As Single)
            m_DeltaT1 = value
        End Set
    End Property

    <System.ComponentModel.Description("Delta t, um zum zweiten Wert auf dem Plateau zurück zu gehen")> _
        <System.ComponentModel.Category("Find Ait Entry Point")> _
    Public Property DeltaT2() As Single
        Get
            Return m_DeltaT2
        End Get
        Set(value As Single)
            m_DeltaT2 = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Single with no sign or range check, so a negative threshold is kept as given.
    ''' </summary>
    <System.ComponentModel.Description("Value are used as threshold deviation")> _
       <System.ComponentModel.Category("Find Ait Entry Point")> _
    Public Property Delta() As Single
        Get
            Return m_DELTA
        End Get
        Set(value As Single)
            m_DELTA = value
        End Set
    End Property

End Class
