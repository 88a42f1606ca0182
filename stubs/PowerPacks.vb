' Stand-in for Microsoft.VisualBasic.PowerPacks' line shapes (not served by any registry).
' The shapes are kept as data only; they are not drawn.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control

        Public ReadOnly Property Shapes As New System.Collections.Generic.List(Of Shape)
    End Class

    Public Class Shape
        Public Property Name As String
        Public Property Anchor As System.Windows.Forms.AnchorStyles = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
        Public Property BorderColor As System.Drawing.Color = System.Drawing.SystemColors.WindowText
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer
    End Class

End Namespace
