''' <summary>
''' A form whose shown code adds nothing; its Load handler is empty.
''' </summary>
Public Class frmWait
    Private Sub frmWait_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
