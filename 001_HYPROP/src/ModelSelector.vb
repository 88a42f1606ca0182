''' <summary>
''' Lists the hydraulic models that can be fitted and their parameters.
''' </summary>
Public Class ModelSelector

    Public Class Model
    End Class

End Class
