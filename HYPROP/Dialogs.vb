''' <summary>
''' File dialogs used by the menus of the main window.
''' </summary>
Public Module Dialogs

    ''' <summary>
    ''' Returns the chosen files, or Nothing when the dialog is cancelled.
    ''' </summary>
    Public Function OpenDialog(ByVal Filter As String, ByVal MultiSelect As Boolean, ByVal Title As String) As String()
        Dim dlg As New OpenFileDialog
        dlg.Filter = Filter
        dlg.Multiselect = MultiSelect
        If Title <> "" Then dlg.Title = Title
        If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileNames
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the chosen file name, or Nothing when the dialog is cancelled. Folder is the start
    ''' folder when it exists, otherwise, if given, the dialog's title.
    ''' </summary>
    Public Function SaveDialog(ByVal Filter As String, ByVal FileName As String, ByVal Folder As String) As String
        Dim dlg As New SaveFileDialog
        dlg.Filter = Filter
        If FileName <> "" Then
            dlg.FileName = IO.Path.GetFileName(FileName)
            If IO.Path.IsPathRooted(FileName) Then dlg.InitialDirectory = IO.Path.GetDirectoryName(FileName)
        End If
        If Folder <> "" AndAlso IO.Directory.Exists(Folder) Then
            dlg.InitialDirectory = Folder
        ElseIf Folder <> "" Then
            dlg.Title = Folder
        End If
        If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens a web address or a file with the system's program for it. On Unix that is xdg-open,
    ''' since Mono's Process.Start opens neither; a backslash in a path is given as the system's
    ''' separator there.
    ''' </summary>
    Public Sub OpenWithSystem(ByVal Target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & Target.Replace("\"c, IO.Path.DirectorySeparatorChar) & """")
        Else
            Process.Start(Target)
        End If
    End Sub

End Module
