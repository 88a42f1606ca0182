' Stand-ins for the update checkers ELDANOR_AutoUpdate.ELDANORAutoUpdate and DorviZo (not served by any registry).
Namespace Global.ELDANOR_AutoUpdate

    Public Class ELDANORAutoUpdate
    End Class

End Namespace

Public Class DorviZo
End Class
