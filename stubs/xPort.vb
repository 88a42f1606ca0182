' Stand-in for VM.xPort's DS2XL exporter (not served by any registry).
Namespace Global.VM.xPort

    Public Class DS2XL
    End Class

    Public Class Style
    End Class

End Namespace

