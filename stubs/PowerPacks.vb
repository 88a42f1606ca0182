' Stand-in for Microsoft.VisualBasic.PowerPacks' line shapes (not served by any registry).
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control
    End Class

    Public Class Shape
    End Class

    Public Class LineShape
        Inherits Shape
    End Class

End Namespace
