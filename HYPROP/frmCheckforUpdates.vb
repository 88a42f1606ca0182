' Checks whether a newer build of the running application exists and shows the answer in this
' form. Load hides the form, sets its icon from the resource bitmap, attaches the two result
' events of the auto-update component and starts the check with the assembly name and version.
' Whichever handler runs fills in the labels, hides the progress bar and only then shows the form.
' The newer-version handler stores the update address in HTMLLink, which the download button later
' hands to OpenWithSystem.
#Region " Imports "

Imports ELDANOR_AutoUpdate

#End Region

Public Class frmCheckforUpdates

#Region " Declarations "

    ''' <summary>
    ''' Raises the result events; the handlers are attached with AddHandler in Load rather than
    ''' through Handles clauses.
    ''' </summary>
    Private WithEvents AutoUpdate As New ELDANORAutoUpdate
    ''' <summary>
    ''' Empty until NewerSoftwareVersion runs, so a click before then fails the URI check and opens
    ''' nothing.
    ''' </summary>
    Private HTMLLink As String

    ''' <summary>
    ''' Frees the native icon handle that GetHicon creates, which Icon.FromHandle does not take
    ''' ownership of.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

#End Region

#Region " Load "

    Private Sub frmCheckforUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Visible = False

        Using IconBitmap As New Bitmap(My.Resources.HYPROP)
            Dim IconHandle As IntPtr = IconBitmap.GetHicon
            Using TempIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(IconHandle)
                ' The clone gives the form its own icon, so disposing TempIcon and destroying the
                ' handle afterwards leave the form's icon intact.
                Me.Icon = CType(TempIcon.Clone, System.Drawing.Icon)
            End Using
            ' Only Windows has user32's DestroyIcon; elsewhere the icon object owns the handle.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(IconHandle)
        End Using

        ' Attached before the check starts so that a result raised straight away is not missed.
        AddHandler AutoUpdate.NewerVersion, AddressOf NewerSoftwareVersion
        AddHandler AutoUpdate.www_ELDANOR_MUC_DE, AddressOf NoNewerSoftwareVersion

        Dim CurrentVersion As System.Version = My.Application.Info.Version

        AutoUpdate.IsCurrentVersion(My.Application.Info.AssemblyName, CurrentVersion)

    End Sub

#End Region

#Region " Versionsabfragen "

    Delegate Sub NewerSoftwareVersion_AddCallback(ByVal Version As System.Version, ByVal UpdateUri As String, ByVal UrgentUpdate As Boolean, ByVal Description As String)
    Delegate Sub NoNewerSoftwareVersion_AddCallback()
    Public Sub NewerSoftwareVersion(ByVal Version As System.Version, ByVal UpdateUri As String, ByVal UrgentUpdate As Boolean, ByVal Description As String)

        ' The result events may arrive on a worker thread, and controls may only be changed on the
        ' UI thread, so the call re-enters itself through Invoke with the same arguments.
        If Me.InvokeRequired Then

            Dim AddCallback As New NewerSoftwareVersion_AddCallback(AddressOf NewerSoftwareVersion)
            Me.Invoke(AddCallback, Version, UpdateUri, UrgentUpdate, Description)

        Else

            lblNewSoftwareVersion.Text &= vbNewLine & Version.ToString
            lblNewSoftwareVersion.Text = Replace(lblNewSoftwareVersion.Text, "<Application>", My.Application.Info.AssemblyName)
            lblNewSoftwareVersion.Visible = True
            cmdDownloadNewVersion.Visible = True

            HTMLLink = UpdateUri

            pbProgress.Visible = False

            Me.Visible = True

        End If

    End Sub

    Public Sub NoNewerSoftwareVersion()
        If Me.InvokeRequired Then
            Dim AddCallback As New NoNewerSoftwareVersion_AddCallback(AddressOf NoNewerSoftwareVersion)
            Me.Invoke(AddCallback)
        Else

            lblNewSoftwareVersion.Visible = False
            lblNoNewSoftwareVersion.Visible = True
            lblNoNewSoftwareVersion.Text = Replace(lblNoNewSoftwareVersion.Text, "<Application>", My.Application.Info.AssemblyName)
            cmdDownloadNewVersion.Visible = False

            pbProgress.Visible = False

            Me.Visible = True
        End If

    End Sub

#End Region

#Region " Download new version "

    Private Sub cmdDownloadNewVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadNewVersion.Click

        ' Disabling the form blocks repeated clicks, and DoEvents lets the wait cursor appear
        ' before the link is opened.
        Me.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Dim DownloadUri As Uri = Nothing
        ' Only absolute http or https addresses are passed on; other schemes or relative text from
        ' UpdateUri are ignored.
        If Uri.TryCreate(HTMLLink, UriKind.Absolute, DownloadUri) AndAlso _
           (DownloadUri.Scheme = Uri.UriSchemeHttp OrElse DownloadUri.Scheme = Uri.UriSchemeHttps) Then
            OpenWithSystem(DownloadUri.AbsoluteUri)
        End If

        Cursor.Current = Cursors.Default
        Me.Enabled = True

    End Sub

#End Region

End Class
