''' <summary>
''' Draws a stretched start-screen image with the application version in one of two modes chosen by
''' constructor. One mode is a progress-bar splash without an OK button. The other is a dismissable
''' screen that the OK button or a click on the form or its labels closes.
''' </summary>
Public Class frmSplashScreen

    Public Sub New()
        InitializeComponent()
        cmdOK.Visible = False
    End Sub
    ''' <summary>
    ''' The Close argument's value is never read; choosing this overload alone selects the
    ''' dismissable mode.
    ''' </summary>
    Public Sub New(ByVal Close As Boolean)
        InitializeComponent()
        cmdOK.Visible = True
        pbProgress.Visible = False
    End Sub
    Private _Status As String
    Public Property Status As String
        Get
            Return _Status
        End Get
        Set(value As String)
            _Status = value
        End Set
    End Property
    Private Sub frmSplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set version number as label
        lblVersion.Text = "Version: " & My.Application.Info.Version.ToString
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(pevent As System.Windows.Forms.PaintEventArgs)
        Dim g As Drawing.Graphics = pevent.Graphics
        Using img As Drawing.Image = My.Resources.Resources.StartScreen_Hyprop_Fit
            g.DrawImage(img, New Drawing.Rectangle(0, 0, Me.Width, Me.Height))
        End Using
    End Sub

    Private Sub frmSplashScreen_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick, _
     lblHaftung.Click, lblCopyright.Click, lblVersion.Click
        ' Clicks close the form only in the dismissable mode, so the progress splash stays until
        ' code closes it.
        If Me.cmdOK.Visible = True Then
            Me.Close()
        End If
    End Sub
End Class
