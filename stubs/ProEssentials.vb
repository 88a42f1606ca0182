' Stand-in for Gigasoft ProEssentials' Pesgo chart control (not served by any registry).
Namespace Global.Gigasoft.ProEssentials

    Public Class Pesgo
        Inherits System.Windows.Forms.UserControl

        Public Event PeCustomMenu As EventHandler(Of EventArg.CustomMenuEventArgs)
        Public Event PeZoomIn As EventHandler
        Public Event PeZoomOut As EventHandler
        Public Event PeDataHotSpot As EventHandler(Of EventArg.DataHotSpotEventArgs)
        Public Event PeVertLineAnnotHotSpot As EventHandler(Of EventArg.GraphAnnotHotSpotEventArgs)
    End Class

End Namespace

Namespace Global.Gigasoft.ProEssentials.EventArg

    Public Class CustomMenuEventArgs
        Inherits EventArgs
        Public MenuIndex As Integer
        Public SubmenuIndex As Integer
    End Class

    Public Class DataHotSpotEventArgs
        Inherits EventArgs
        Public SubsetIndex As Integer
        Public PointIndex As Integer
    End Class

    Public Class GraphAnnotHotSpotEventArgs
        Inherits EventArgs
        Public AnnotationIndex As Integer
    End Class

End Namespace

Namespace Global.Gigasoft.ProEssentials.Enums
End Namespace
