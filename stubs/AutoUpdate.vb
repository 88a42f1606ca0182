' Stand-ins for the update checkers ELDANOR_AutoUpdate.ELDANORAutoUpdate and DorviZo (not served by any registry).
' No network: the newest version comes from a local file named by the appSettings key
' "UpdateInfoFile" of the program's .exe.config (a relative path counts from the program's
' folder; no key or an empty value means no newer version). The file holds key=value lines:
'   version=2.1.0.0
'   address=https://example.org/download
'   description=What the new version brings
'   urgent=false   (optional)
Imports System.IO

Namespace Global.ELDANOR_AutoUpdate

    Public Class ELDANORAutoUpdate
        Public Event NewerVersion(ByVal Version As System.Version, ByVal UpdateUri As String, ByVal Urgent As Boolean, ByVal Description As String)
        ' Raised when no newer version exists.
        Public Event www_ELDANOR_MUC_DE()

        Public Function IsCurrentVersion(ByVal appName As String, ByVal currentVersion As System.Version) As Boolean
            Dim info As UpdateInfo = UpdateInfo.Read()
            If info IsNot Nothing AndAlso info.Version > currentVersion Then
                RaiseEvent NewerVersion(info.Version, info.Address, info.Urgent, info.Description)
                Return False
            End If
            RaiseEvent www_ELDANOR_MUC_DE()
            Return True
        End Function
    End Class

    ''' <summary>The newest version as the update information file states it.</summary>
    Friend Class UpdateInfo
        Public Version As System.Version
        Public Address As String = ""
        Public Description As String = ""
        Public Urgent As Boolean

        ''' <summary>Nothing when no file is set, it is missing, or it holds no valid version.</summary>
        Public Shared Function Read() As UpdateInfo
            Try
                Dim fileName As String = System.Configuration.ConfigurationManager.AppSettings("UpdateInfoFile")
                If String.IsNullOrEmpty(fileName) Then Return Nothing
                If Path.DirectorySeparatorChar = "/"c Then fileName = fileName.Replace("\"c, "/"c)
                fileName = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName)
                If Not File.Exists(fileName) Then Return Nothing

                Dim info As New UpdateInfo
                For Each line As String In File.ReadAllLines(fileName)
                    Dim pos As Integer = line.IndexOf("="c)
                    If pos <= 0 Then Continue For
                    Dim value As String = line.Substring(pos + 1).Trim()
                    Select Case line.Substring(0, pos).Trim().ToLowerInvariant()
                        Case "version"
                            System.Version.TryParse(value, info.Version)
                        Case "address"
                            info.Address = value
                        Case "description"
                            info.Description = value
                        Case "urgent"
                            info.Urgent = (value.ToLowerInvariant() = "true" OrElse value = "1")
                    End Select
                Next
                If info.Version Is Nothing Then Return Nothing
                Return info
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

End Namespace

' The silent check at the start: raises NewerVersion only when a newer version exists.
Public Class DorviZo
    Public Event NewerVersion(ByVal Version As System.Version, ByVal UpdateUri As String, ByVal Urgent As Boolean, ByVal Description As String)

    Public Function IsCurrentVersion(ByVal appName As String, ByVal currentVersion As System.Version) As Boolean
        Dim info As Global.ELDANOR_AutoUpdate.UpdateInfo = Global.ELDANOR_AutoUpdate.UpdateInfo.Read()
        If info IsNot Nothing AndAlso info.Version > currentVersion Then
            RaiseEvent NewerVersion(info.Version, info.Address, info.Urgent, info.Description)
            Return False
        End If
        Return True
    End Function
End Class
