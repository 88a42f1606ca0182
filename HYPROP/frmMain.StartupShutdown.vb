' Runs the main form's startup and shutdown. The constructor unpacks two demo files on first start
' and sets the UI culture. The Load handler restores the window, builds folder icons, starts the
' update check, applies command-line and saved settings, and opens a file. FormClosing saves
' pending data and the window state. The saved ErrorOpenFile flag links load and close: it is set
' before a file is opened at start and cleared only on a normal close, so a crash in between makes
' the next start drop that file from the recent list instead of reopening it.
Imports System
Imports System.Drawing
Imports System.Globalization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private blnIsCopyPaste As Boolean = False
    ''' <summary>
    ''' Defaults to True; Load replaces it with the first command-line argument that converts to
    ''' Boolean, and mirrors it in mnuDoSpline.
    ''' </summary>
    Private blnDoFittingEva As Boolean = True
    Private HomURL As String = "http:\\www.soilvendor.example"
    Private WithEvents AutoUpdate As New DorviZo
    Private blnOpenedHypropDataIteration As Boolean = False
    Private blnIsChangedbyUser As Boolean = True
    Private blnCellClick As Boolean = False
    Public tuTensionUnit As TensionUnits = TensionUnits.hPa
    Private FlagZoom As Boolean = False

    ''' <summary>
    ''' Restores the saved location, and either the saved size or the maximized state, but only when
    ''' the saved top-left corner lies on a current screen or the window was closed maximized;
    ''' otherwise the form keeps its default start position.
    ''' </summary>
    Private Sub LoadWindowsPosition()

        ' restore windows position if window visible on desktop

        Dim pos As Point = My.Settings.WindowLocation
        Dim blnOnscreen As Boolean

        ' check if valid coordinates are stored
        If pos.X = -1 And pos.Y = -1 Then
            Return
        End If

        ' check if rectangle is partially on screen
        blnOnscreen = False

        ' check if any screen overlapps with window
        For Each s As Screen In Screen.AllScreens()
            ' Only the top-left point is tested; for example, a saved location of (2500, 100) on a
            ' single 1920-pixel-wide screen is off-screen and is ignored unless the state is
            ' maximized.
            If s.Bounds.Contains(pos) Then
                ' at least one corner of window in a screen? yes, activate
                blnOnscreen = True
                Exit For
            End If
        Next

        ' if window not found on any screen and state is normal render on default position
        If Not blnOnscreen AndAlso Not My.Settings.WindowState = FormWindowState.Maximized Then
            Return
        End If

        ' set to manual positioning
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = pos
        If Not My.Settings.WindowState = FormWindowState.Maximized Then
            Me.Size = My.Settings.WindowSize
        Else
            Me.WindowState = My.Settings.WindowState
        End If

    End Sub

    ''' <summary>
    ''' The UI culture must be set before InitializeComponent, because the form's localized
    ''' resources are loaded in that call using the current UI culture.
    ''' </summary>
    Public Sub New()
        ' On the first start only, writes the two embedded demo files into a folder under My
        ' Documents and adds both to the recent-file list. The flag is cleared and saved so this
        ' runs once.
        If My.Settings.FirstStart Then

            Dim strFolderName As String
            Dim strFileName As String

            strFolderName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\"
            strFileName = strFolderName & "Demo2.bhdix"

            'set settings to false so that this does not happen the next time
            My.Settings.FirstStart = False
            If My.Application.Culture.TwoLetterISOLanguageName = "de" Then
                My.Settings.Language = My.Application.Culture.TwoLetterISOLanguageName
            End If

            If Not System.IO.File.Exists(strFileName) Then

                Try

                    System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\")

                    ' OpenOrCreate writes over an existing file from offset 0; this branch runs
                    ' only when the file does not exist.
                    Dim fsDemo2File As New System.IO.FileStream(strFileName, System.IO.FileMode.OpenOrCreate)
                    fsDemo2File.Write(My.Resources.Demo2, 0, My.Resources.Demo2.Length)
                    fsDemo2File.Close()
                    AddLastOpenFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\Demo2.bhdix")
                Catch ex As Exception

                End Try
            Else

                Try
                    AddLastOpenFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\Demo2.bhdix")
                Catch ex As Exception

                End Try
            End If

            strFileName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\Demo1.bhdx"

            If Not System.IO.File.Exists(strFileName) Then

                Try
                    System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\")

                    Dim fsDemo1File As New System.IO.FileStream(strFileName, System.IO.FileMode.OpenOrCreate)
                    fsDemo1File.Write(My.Resources.Demo1, 0, My.Resources.Demo1.Length)
                    fsDemo1File.Close()

                    AddLastOpenFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\Demo1.bhdx")
                Catch ex As Exception

                End Try
            Else

                Try
                    AddLastOpenFile(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\HYPROP\Demo1.bhdx")
                Catch ex As Exception

                End Try

            End If

            ' save settings
            My.Settings.Save()
        End If
        ' English als Standard
        My.Settings.Language = "en"
        My.Application.ChangeUICulture(New System.Globalization.CultureInfo(My.Settings.Language).TwoLetterISOLanguageName)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' May be raised on the update checker's thread, so it re-invokes itself on the UI thread
    ''' through the menu's InvokeRequired check. It then shows the right-aligned update link and
    ''' stores the download address in Tag for mnuAutoUpdate_Click.
    ''' </summary>
    Sub NewerSoftwareVersion_Add(ByVal Version As System.Version, ByVal UpdateUri As String, ByVal UrgentUpdate As Boolean, ByVal Description As String)
        ' Right thread?
        If Me.msMenu.InvokeRequired Then
            Dim d As New NewerSoftwareVersion_AddCallback(AddressOf NewerSoftwareVersion_Add)
            Dim args() As Object = New Object() {Version, UpdateUri, UrgentUpdate, Description}
            Me.Invoke(d, args)
        Else

            ' Show the menu item on the main menu
            With Me.mnuAutoUpdate
                .Alignment = ToolStripItemAlignment.Right
                .Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                .ForeColor = System.Drawing.Color.Blue
                .RightToLeft = System.Windows.Forms.RightToLeft.No
                .Size = New System.Drawing.Size(146, 20)
                .Text = "New HYPROP-FIT version available!"
                .ToolTipText = Description
                .Tag = UpdateUri
                .Visible = True
            End With
        End If
    End Sub

    Private Sub mnuAutoUpdate_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles mnuAutoUpdate.Click
        ' Tag is set only by NewerSoftwareVersion_Add, so a click before any update was found does
        ' nothing.
        If sender.Tag Is Nothing Then
            Return
        End If

        Dim uriUpdate As Uri = Nothing
        ' Only absolute http or https addresses are opened. Anything else in Tag, such as a
        ' relative path or a file: URI, is silently ignored.
        If Not Uri.TryCreate(Convert.ToString(sender.Tag), UriKind.Absolute, uriUpdate) OrElse _
            (uriUpdate.Scheme <> Uri.UriSchemeHttp AndAlso uriUpdate.Scheme <> Uri.UriSchemeHttps) Then
            Return
        End If

        ' The form is disabled and DoEvents is pumped so the wait cursor shows while the browser
        ' is started. The form is enabled again afterwards.
        Me.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Show download webpage
        OpenWithSystem(uriUpdate.AbsoluteUri)

        System.Windows.Forms.Cursor.Current = Cursors.Default

        Me.Enabled = True

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden through all setup and becomes visible only at the end of this
        ' handler.
        Visible = False
        Dim blnErrorNoConnection As Boolean = False

        Dim t As Date = Now

        LoadWindowsPosition()

        ' BEGIN check for new MSF version
        ' Add folder icon:
        For i As Integer = 0 To 19
            ' Create 48 x 48 bitmap
            Dim bm48x48 As New Bitmap(48, 48)
            Using g As Graphics = Graphics.FromImage(bm48x48)
                g.Clear(Color.White)
                Using myPen As New Pen(Charts.ColorTable(i), 6)
                    g.DrawEllipse(myPen, 10, 10, 28, 28)
                End Using
            End Using
            If i = 0 Then
                ' Add bitmap as custom icon to the folder viewer, remember first icon index
                hdiChildIconIndex = FolderViewer.AddCustomIcon(System.Drawing.Icon.FromHandle(bm48x48.GetHicon()))
            Else
                FolderViewer.AddCustomIcon(System.Drawing.Icon.FromHandle(bm48x48.GetHicon()))
            End If
            bm48x48.Dispose()
        Next


        ' Get version and check update
        AddHandler Me.AutoUpdate.NewerVersion, AddressOf Me.NewerSoftwareVersion_Add
        Dim v As System.Version = My.Application.Info.Version
        Me.AutoUpdate.IsCurrentVersion(My.Application.Info.AssemblyName, v)
        ' END check for new MSF version

        DisplayLastOpenFiles()

        tsInformation.Visible = True
        tsMeasurements.Visible = True
        tsEvaluation.Visible = False
        tsFitting.Visible = False
        tsFittingCharts.Visible = True

        Load()

        InitFittingModel()

        hd = New HypropData
        SaveStatusChanged(hd)

        ' GetCommandLineArgs puts the executable path at index 0, so index 1 is the first real
        ' argument. My.Application.CommandLineArgs, used in Load, leaves the executable out.
        Dim strArgs() As String = System.Environment.GetCommandLineArgs()
        Dim list As New ArrayList
        Dim strBhdFile As String

        ' command line called with properties
        Dim IsFile As Boolean

        If strArgs IsNot Nothing AndAlso strArgs.Length > 1 Then
            IsFile = System.IO.File.Exists(strArgs(1))
        End If

        ' A True flag here means the previous run never reached FormClosing, so the last file is
        ' treated as the probable cause and is not opened.
        If Not My.Settings.ErrorOpenFile Then
            Try
                ' The flag is saved before the file is opened, so a crash while opening leaves it
                ' True on disk for the next start.
                My.Settings.ErrorOpenFile = True
                My.Settings.Save()

                If (My.Settings.OpenLastFile And System.IO.File.Exists(My.Settings.LastFile1)) Or _
                    (strArgs IsNot Nothing _
                    AndAlso strArgs.Length > 1 _
                    AndAlso System.IO.File.Exists(strArgs(1)) _
                    ) Then


                    ' A file named on the command line takes precedence over the last-opened file.
                    If strArgs IsNot Nothing _
                        AndAlso strArgs.Length > 1 _
                        AndAlso System.IO.File.Exists(strArgs(1)) _
                        Then
                        ' add file to last open files
                        strBhdFile = strArgs(1)
                    Else
                        strBhdFile = My.Settings.LastFile1
                    End If
                    Filebrowser_New(strBhdFile)

                End If
            Catch ex As Exception

            End Try
        Else
            RemoveLastOpenFile(My.Settings.LastFile1)
            ' last crash try to load last file
            Main_New()
            Filebrowser_New()
            Me.Refresh()
        End If

        LoadExportTemplates()

        If Not blnErrorNoConnection Then
            ' Spins until the Seconds part of the elapsed time exceeds 2, so the hidden form waits
            ' about three seconds from the start of load before it is shown.
            Do Until (Now.Subtract(t).Seconds > 2)
            Loop
        End If

        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Applies command-line and saved settings to the controls. It fills the language menu, falls
    ''' back to language-based date and number separators when none are saved, and selects the saved
    ''' export format.
    ''' </summary>
    Sub Load()
        Dim commandArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        commandArgs = My.Application.CommandLineArgs
        Dim value As Boolean

        ' command line is called with properties
        For i As Integer = 0 To commandArgs.Count - 1
            Try
                ' The implicit String-to-Boolean conversion throws for text such as a file path,
                ' which skips to the next argument. For arguments "data.bhdx False", the first
                ' fails and the second sets the value to False.
                value = commandArgs(i)
                blnDoFittingEva = value
                mnuDoSpline.Checked = blnDoFittingEva
                mnuDoSpline.Visible = True
                Exit For
            Catch ex As Exception
                Continue For
            End Try
        Next

        ' set statusbar text to empty
        stbpnlMessage.Text = ""

        Dim mnuLanguageItem As New ToolStripMenuItem

        SetUserAccess(CType(My.Settings.AccessRights, Access))


        ' See which cultures we have to offer and add them to the menu
        stbpnlLocalization.DropDownItems.Clear()

        Dim cultures() As CultureInfo
        Dim newculture As CultureInfo
        ReDim cultures(1)
        cultures(0) = New CultureInfo("de")
        cultures(1) = New CultureInfo("en")

        ' The culture matching the current UI culture is checked, and its native name is shown on
        ' the status panel. Clicks go to Language_Click, which receives the culture through Tag.
        For i As Integer = 0 To UBound(cultures)
            newculture = cultures(i)
            mnuLanguageItem = New ToolStripMenuItem(newculture.NativeName, Nothing, AddressOf Language_Click)
            mnuLanguageItem.Tag = newculture
            If My.Application.UICulture.TwoLetterISOLanguageName = newculture.TwoLetterISOLanguageName Then
                mnuLanguageItem.Checked = True
                stbpnlLocalization.Text = newculture.NativeName
            End If
            Me.stbpnlLocalization.DropDownItems.Add(mnuLanguageItem)
        Next

        ' These defaults apply only when no date format or decimal separator is saved; German uses
        ' "," and ";", every other language "." and ",".
        If My.Settings.DateFormat = "" Then

            If My.Settings.Language = "de" Then
                strDateTime = "dd.MM.yy HH:mm:ss"
            Else
                strDateTime = "dd/MM/yy HH:mm:ss"
            End If
        End If

        FolderViewer.ShowContextMenus = False

        Me.scFileExplorer.Panel1Collapsed = True
        Me.tooFileExplorer.Image = My.Resources.FileExplorerClose

        If My.Settings.DecimalSeparator = "" Then
            If My.Settings.Language = "de" Then
                strDecimalSeparator = ","
                strListSeparator = ";"
            Else
                strDecimalSeparator = "."
                strListSeparator = ","
            End If
        End If

        Dim ind As Integer = -1

        For i As Integer = 0 To cboSelectExportFormat.Items.Count - 1
            ' Each combo item's text is used as a Like pattern against the saved format, and the
            ' first match wins. With no match, ind stays -1 and the selection is left unchanged.
            If My.Settings.ExportFormat Like cboSelectExportFormat.Items(i).ToString Then
                ind = i
                Exit For
            End If
        Next

        If ind <> -1 Then
            cboSelectExportFormat.SelectedIndex = ind
        End If


    End Sub

    ''' <summary>
    ''' Checks the first of hd, hdi and fit that is set. Save's return value becomes Cancel, so the
    ''' close is stopped when Save reports it should be.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim dbs As HypropDataBase
        If hd IsNot Nothing Then
            dbs = hd
        ElseIf hdi IsNot Nothing Then
            dbs = hdi
        ElseIf fit IsNot Nothing Then
            dbs = fit
        End If

        If dbs.IsSaved = False Then
            e.Cancel = Me.Save(dbs)
        End If

        ' Clearing the flag here marks a normal shutdown, so the next start may reopen the last
        ' file.
        My.Settings.ErrorOpenFile = False

        My.Settings.WindowState = Me.WindowState()
        ' Position and size are kept only from a normal window, so a maximized or minimized close
        ' leaves the last normal ones for the next start.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.WindowLocation = Me.Location
            My.Settings.WindowSize = Me.Size
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Restores the saved splitter width and collapsed state of the file browser, and picks the
    ''' toggle button's image to match that state.
    ''' </summary>
    Public Sub Filebrowser_New()
        Me.scFileExplorer.SplitterDistance = My.Settings.FileBrowserWidth
        Me.scFileExplorer.Panel1Collapsed = My.Settings.FileBrowserCollapsed
        If Me.scFileExplorer.Panel1Collapsed Then
            Me.tooFileExplorer.Image = My.Resources.FileExplorerOpen
        Else
            Me.tooFileExplorer.Image = My.Resources.FileExplorerClose
        End If
    End Sub

    Public Sub Filebrowser_New(ByVal Filename As String)
        ' The tree is reset to the desktop first, so selecting the file expands a fresh path to
        ' it. Any failure, such as an invalid path, is swallowed and leaves the browser layout
        ' unchanged.
        FolderViewer.ResetToDesktop()
        Try
            Dim fi As New System.IO.FileInfo(Filename)
            If fi.Exists Then
                FolderViewer.SelectNode(Filename, True)
            End If
            Me.scFileExplorer.SplitterDistance = My.Settings.FileBrowserWidth
            Me.scFileExplorer.Panel1Collapsed = My.Settings.FileBrowserCollapsed
            If Me.scFileExplorer.Panel1Collapsed Then
                Me.tooFileExplorer.Image = My.Resources.FileExplorerOpen
            Else
                Me.tooFileExplorer.Image = My.Resources.FileExplorerClose
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects an existing file in the tree without resetting it first; a missing file or a
    ''' selection error is ignored.
    ''' </summary>
    Public Sub Filebrowser_Refresh(ByVal Filename As String)
        Try
            If System.IO.File.Exists(Filename) Then
                FolderViewer.SelectNode(Filename, True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ' FolderViewer Event ...
    Private Sub FolderView_NodeAdd(ByVal sender As Object, ByVal e As LogicNP.FolderViewControl.FolderViewEventArgs) Handles FolderViewer.NodeAdd
        Try
            ' Keep folders and supported files, remove all others
            If (e.Node.GetAttributes(LogicNP.FolderViewControl.NodeAttributes.SFGAO_FOLDER) And LogicNP.FolderViewControl.NodeAttributes.SFGAO_FOLDER) <> 0 Then
            ElseIf Not (e.Node.Path.EndsWith(".tvp") Or e.Node.Path Like "*.fit" Or e.Node.Path Like "*.fitx" Or e.Node.Path Like "*.bhd" Or e.Node.Path Like "*.bhdx" Or e.Node.Path Like "*.bhdi" Or e.Node.Path Like "*.bhdix") Then
                e.Node.Delete()
                Return
            End If

            ' A plain .zip file was already deleted above, so this removes only .zip nodes that
            ' report the folder attribute.
            If e.Node.Path Like "*.zip" Then
                e.Node.Delete()
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
