''' <summary>
''' Form whose OK button click handler closes it, dismissing the message.
''' </summary>
Public Class frmMessageBox

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Close()
    End Sub

End Class
