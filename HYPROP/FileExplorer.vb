' Builds a lazily filled file tree in a WinForms TreeView. CreateTree adds a Desktop node and one
' node per ready drive, each with a blank child so it shows an expand button. EnumerateDirectory
' turns a node's FullPath back into a disk folder and replaces that blank with the real subfolders
' and the files ending in tvp, bhd, bhdx, bhdi or fit. SelectFile walks a file's path one part at
' a time through SelectFolder, which selects each matching node and fills it before going deeper.
' ShowCheckBox sets a node's state image through a Win32 message, so only the Desktop node and
' .bhdi files show a checkbox.
Imports System.IO, _
    System.Text, _
    System.Runtime.InteropServices
Imports System.IO.Directory
Friend Class FileExplorer
    ''' <summary>
    ''' Mirrors the native tree-view item layout so it can be copied to unmanaged memory and sent
    ''' with the message. Field order and types must match that layout. Only hItem, mask, stateMask
    ''' and state are set here.
    ''' </summary>
    Public Structure TVITEM
        Public mask As Integer
        Public hItem As IntPtr
        Public state As Integer
        Public stateMask As Integer
        <MarshalAs(UnmanagedType.LPTStr)> _
        Public lpszText As String
        Public cchTextMax As Integer
        Public iImage As Integer
        Public iSelectedImage As Integer
        Public cChildren As Integer
        Public lParam As IntPtr
    End Structure


    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
  Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function


    Public Shared Sub ShowCheckBox(ByVal TreeView As TreeView, ByVal TreeNode As TreeNode, ByVal Checked As Boolean)
        Dim tv As New TVITEM
        With tv
            .hItem = TreeNode.Handle

            .mask = &H8
            ' The state mask limits the change to the state-image bits, so the node's other state
            ' bits are left as they are.
            .stateMask = &HF000
            ' The state-image bits are 0xF000, so a state of 0 removes the state image, which
            ' hides the checkbox, and 0x1000 selects state image 1, the unchecked box.
            .state = If(Checked, &H1000, 0)

        End With
        ' The message takes a pointer, so the structure is copied to unmanaged memory. SendMessage
        ' returns only after the tree view has handled it, so the buffer can be freed at once.
        Dim ptv As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(tv))
        Marshal.StructureToPtr(tv, ptv, False)
        SendMessage(TreeView.Handle, &H113F, IntPtr.Zero, ptv)
        Marshal.FreeHGlobal(ptv)
    End Sub

    ''' <summary>
    ''' Returns True only when at least one ready drive was added. A tree with just the Desktop
    ''' node, or any exception, gives False. Nodes are appended, so a second call duplicates the
    ''' roots.
    ''' </summary>
    Public Shared Function CreateTree(ByVal treeView As TreeView) As Boolean
        Dim retVal As Boolean = False
        Try


#Region "Desktop"
            'Create the Desktop Node
            Dim mRoot As New TreeNode
            mRoot.Text = "Desktop"
            mRoot.Tag = "<Desktop>"
            'Add a blank so it will popup to expand
            mRoot.Nodes.Add("")
            'Add root to treeview
            treeView.Nodes.Add(mRoot)
            ' The Desktop root is the only top-level node with a checkbox, since drives pass
            ' False, which hides it.
            ShowCheckBox(treeView, mRoot, True)
#End Region

#Region "For each drive found on the system"
            Dim mDriveInfo As DriveInfo
            Dim mDriveNode As TreeNode
            For Each mDriveInfo In DriveInfo.GetDrives
                'Set the icon depending upon drive type(floppy, hard disk, network, ...)
                If mDriveInfo.IsReady Then


                    ' Images are 5 for CD, 2 for fixed, 3 for removable and 4 for network. Other
                    ' drive types keep the default index. The text is the drive name with its
                    ' separator, e.g. C:\, which is what SelectFile matches as the first path
                    ' part.
                    mDriveNode = New TreeNode
                    If mDriveInfo.DriveType = DriveType.CDRom Then
                        mDriveNode.ImageIndex = 5
                        mDriveNode.SelectedImageIndex = 5
                    ElseIf mDriveInfo.DriveType = DriveType.Fixed Then
                        mDriveNode.ImageIndex = 2
                        mDriveNode.SelectedImageIndex = 2
                    ElseIf mDriveInfo.DriveType = DriveType.Removable Then
                        mDriveNode.ImageIndex = 3
                        mDriveNode.SelectedImageIndex = 3
                    ElseIf mDriveInfo.DriveType = DriveType.Network Then
                        mDriveNode.ImageIndex = 4
                        mDriveNode.SelectedImageIndex = 4
                    End If
                    'Set the text in the treeview for the drive
                    mDriveNode.Text = mDriveInfo.Name
                    'Add a blank so it will popup to expand
                    mDriveNode.Nodes.Add("")
                    'Add the Drive root
                    treeView.Nodes.Add(mDriveNode)
                    ShowCheckBox(treeView, mDriveNode, False)
                    retVal = True
                End If
            Next
#End Region
        Catch ex As Exception
            retVal = False
        End Try
        Return retVal

    End Function


    ''' <summary>
    ''' For example, C:\Data\run.bhd splits into C:, Data and run.bhd, and the first part becomes
    ''' the root C:\ so it matches the drive node's text. Returns True only when every part matched
    ''' a node. On a miss, the selection stays on the deepest node that did match.
    ''' </summary>
    Public Shared Function SelectFile(ByRef treeView As TreeView, ByVal File As FileInfo) As Boolean
        Dim Folder As DirectoryInfo
        Dim parts() As String
        Dim node As TreeNodeCollection


        Folder = File.Directory
        Dim i As Integer
        parts = Split(File.FullName, "\")
        parts(0) = Replace(Folder.Root.ToString, "\\", "\")

        node = treeView.Nodes
        i = 0
        ' Each pass goes down one level: the collection passed next is the child list of the node
        ' just matched.
        Do
            node = SelectFolder(treeView, node, parts(i))
            If node Is Nothing Then
                Exit Do
            End If
            i += 1
        Loop Until i > parts.Length - 1
        Return i > parts.Length - 1

    End Function


    ''' <summary>
    ''' Takes the first node whose text equals Folder and returns Nothing when none does. Folder
    ''' nodes are filled before their children are returned. Names matching .bhdi skip the fill, and
    ''' other file nodes have no blank child, so the fill leaves them unchanged.
    ''' </summary>
    Public Shared Function SelectFolder(ByRef treeView As TreeView, ByVal nodes As TreeNodeCollection, ByVal Folder As String) As TreeNodeCollection
        Dim node As TreeNode


        For Each node In nodes
            If Folder = node.Text Then
                treeView.SelectedNode = node

                If Not Folder Like "*.bhdi" Then
                    EnumerateDirectory(treeView, treeView.SelectedNode)
                End If


                Return treeView.SelectedNode.Nodes
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Under Desktop, a FullPath such as Desktop\Work\Runs becomes the user's desktop path plus
    ''' \Work\Runs\. Any other node uses its FullPath plus a trailing backslash. The node is filled
    ''' once and returned as is. Errors from reading the folder are not caught here.
    ''' </summary>
    Public Shared Function EnumerateDirectory(ByVal TreeView As TreeView, ByVal parentNode As TreeNode) As TreeNode
        Dim slash() As Char = {"\"c}
        Dim folders As String()
        Dim i As Integer
        folders = parentNode.FullPath.Split(slash)
        Dim path As String = ""
        Dim theFolder As DirectoryInfo
        If folders.GetValue(0).ToString = "Desktop" Then
            path = FileIO.SpecialDirectories.Desktop & "\"
            For i = 1 To folders.Length - 1
                path &= folders(i) & "\"
            Next
            theFolder = New DirectoryInfo(path)
        Else
            theFolder = New DirectoryInfo(parentNode.FullPath & "\")
        End If
       

        Dim pathDirInfo As DirectoryInfo
        Dim pathFileInfo As FileInfo
        Dim ChildNode As TreeNode
        If parentNode.Nodes.Count > 0 AndAlso parentNode.Nodes(0).Text = "" Then

            ' The node is filled only while its first child is the blank placeholder. A node with no
            ' children is not filled.
            parentNode.Nodes(0).Remove()
            ' Subfolders come first, each with its own blank child so it can be filled on demand.
            ' They use image 0 normally and image 1 when selected.
            For Each pathDirInfo In theFolder.GetDirectories()
                ChildNode = New TreeNode()
                ChildNode.Text = pathDirInfo.Name
                ChildNode.Nodes.Add("")
                ChildNode.ImageIndex = 0
                ChildNode.SelectedImageIndex = 1
                parentNode.Nodes.Add(ChildNode)
                ' ShowCheckBox comes after Add, so the node already belongs to this tree when its
                ' state is set.
                ShowCheckBox(TreeView, ChildNode, False)
            Next
            ' Extension includes the dot, e.g. .bhdx, so each pattern matches only its own
            ' extension. That is why .bhdx needs its own test beside *.bhd. Files with other
            ' extensions get no node, and only .bhdi files show a checkbox.
            For Each pathFileInfo In theFolder.GetFiles()
                If pathFileInfo.Extension Like "*.tvp" Then
                    Dim aFile As New TreeNode
                    aFile.Text = pathFileInfo.Name
                    aFile.ImageIndex = 7
                    aFile.SelectedImageIndex = 7
                    parentNode.Nodes.Add(aFile)
                    ShowCheckBox(TreeView, aFile, False)
                ElseIf (pathFileInfo.Extension Like "*.bhd") Or (pathFileInfo.Extension Like "*.bhdx") Then
                    Dim aFile As New TreeNode
                    aFile.Text = pathFileInfo.Name
                    aFile.ImageIndex = 6
                    aFile.SelectedImageIndex = 6
                    parentNode.Nodes.Add(aFile)
                    ShowCheckBox(TreeView, aFile, False)
                ElseIf (pathFileInfo.Extension Like "*.bhdi") Then
                    Dim aFile As New TreeNode
                    aFile.Text = pathFileInfo.Name
                    aFile.ImageIndex = 6
                    aFile.SelectedImageIndex = 6
                    parentNode.Nodes.Add(aFile)
                    ShowCheckBox(TreeView, aFile, True)


                ElseIf (pathFileInfo.Extension Like "*.fit") Then
                    Dim aFile As New TreeNode
                    aFile.Text = pathFileInfo.Name
                    aFile.ImageIndex = 6
                    aFile.SelectedImageIndex = 6
                    parentNode.Nodes.Add(aFile)
                    ShowCheckBox(TreeView, aFile, False)
                End If
            Next


        End If
        Return parentNode
    End Function

End Class
