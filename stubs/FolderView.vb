' Stand-in for LogicNP's FolderView control (not served by any registry).
Namespace Global.LogicNP.FolderViewControl

    Public Class FolderView
        Inherits System.Windows.Forms.UserControl

        Public Event NodeAdd As EventHandler(Of FolderViewEventArgs)
        Public Event BeforeSelect As EventHandler(Of FolderViewCancelEventArgs)
        Public Event AfterSelect As EventHandler(Of FolderViewEventArgs)
        Public Event AfterCheck As EventHandler(Of FolderViewEventArgs)
    End Class

    Public Class FOVTreeNode
    End Class

    Public Class FolderViewEventArgs
        Inherits EventArgs
        Public Node As FOVTreeNode
    End Class

    Public Class FolderViewCancelEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public Node As FOVTreeNode
    End Class

End Namespace
