' Stand-in for LogicNP's FolderView control (not served by any registry).
' A TreeView of the file system: the user's home folder and the file system roots, folders
' filled when first expanded, files shown with ShowFiles. Every file system node added raises
' NodeAdd, whose handler may remove it with Delete(). Custom nodes carry no path.
Imports System.IO

Namespace Global.LogicNP.FolderViewControl

    <Flags>
    Public Enum NodeAttributes As Integer
        SFGAO_FOLDER = &H20000000
        SFGAO_FILESYSTEM = &H40000000
    End Enum

    Public Enum NodeAddRelationTypes
        Child
    End Enum

    <Flags>
    Public Enum DragOverEffects
        None = 0
        Copy = 1
        Move = 2
        Link = 4
    End Enum

    Public Enum StandardSystemIcon
        ClosedFolderDefault
        OpenFolderDefault
        DocumentDefault
    End Enum

    Public Class FolderView
        Inherits System.Windows.Forms.UserControl

        Public Event NodeAdd As EventHandler(Of FolderViewEventArgs)
        Public Event BeforeSelect As EventHandler(Of FolderViewCancelEventArgs)
        Public Event AfterSelect As EventHandler(Of FolderViewEventArgs)
        Public Event AfterCheck As EventHandler(Of FolderViewEventArgs)

        Private WithEvents mTree As New TreeView
        ' The selection as the events report it. The tree may apply a selection late (before its
        ' handle exists it only keeps it), so its events for this node are not passed on.
        Private mSelected As FOVTreeNode
        ' While set, the tree's own selection events are not passed on.
        Private mSilent As Boolean
        Private mLoaded As Boolean
        Private ReadOnly mUtilities As FolderViewUtilities

        ''' <summary>
        ''' These settings are only stored. Nothing in this stub reads AllowDragDrop,
        ''' AllowNodeRenaming, DefaultKeyHandling, ShowSpecialFolders, ShowUIDialogs,
        ''' ShowContextMenus or DragOverEffects, so the tree offers no drag and drop, no renaming,
        ''' no shell context menus and no special folders. The real control provides these when they
        ''' are set.
        ''' </summary>
        Public Property AllowDragDrop As Boolean
        Public Property AllowNodeRenaming As Boolean
        Public Property DefaultKeyHandling As Boolean = True
        Public Property ShowFiles As Boolean = True
        Public Property ShowHiddenObjects As Boolean
        Public Property ShowSpecialFolders As Boolean = True
        Public Property ShowUIDialogs As Boolean = True
        Public Property ShowContextMenus As Boolean = True
        Public Property DragOverEffects As DragOverEffects

        Public Sub New()
            mUtilities = New FolderViewUtilities()
            mTree.Dock = DockStyle.Fill
            mTree.HideSelection = False
            mTree.ImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
            ' Indexes as StandardSystemIcon: closed folder, open folder, document.
            For i As Integer = 0 To 2
                mTree.ImageList.Images.Add(DrawStandardIcon(i))
            Next
            ' Check boxes are state images, shown only for nodes with ShowCheckBox.
            mTree.StateImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
            mTree.StateImageList.Images.Add(DrawCheckBox(False))
            mTree.StateImageList.Images.Add(DrawCheckBox(True))
            Controls.Add(mTree)
            ResetToDesktop()
        End Sub

        Public ReadOnly Property Utilities As FolderViewUtilities
            Get
                Return mUtilities
            End Get
        End Property

        Public ReadOnly Property SelectedNode As FOVTreeNode
            Get
                Return mSelected
            End Get
        End Property

        Public Function AddCustomIcon(ByVal icon As Icon) As Integer
            mTree.ImageList.Images.Add(icon.ToBitmap())
            Return mTree.ImageList.Images.Count - 1
        End Function

        ''' <summary>Rebuilds the tree from its roots and selects the first root without events.</summary>
        Public Sub ResetToDesktop()
            ' The real control roots the tree at the shell's Desktop with its virtual folders.
            ' This stub lists only the user's home folder and the file system roots as top-level
            ' nodes, and selects the first of them.
            mSilent = True
            Try
                mTree.BeginUpdate()
                mTree.Nodes.Clear()
                Dim roots As New List(Of String)
                Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
                If home <> "" AndAlso Directory.Exists(home) Then roots.Add(home)
                If Path.DirectorySeparatorChar = "/"c Then
                    roots.Add("/")
                Else
                    roots.AddRange(Directory.GetLogicalDrives())
                End If
                For Each root As String In roots
                    Dim node As FOVTreeNode = CreateFileNode(Nothing, root, True)
                    If node IsNot Nothing Then mTree.Nodes.Add(node)
                Next
                mSelected = Nothing
                If mTree.Nodes.Count > 0 Then
                    mSelected = DirectCast(mTree.Nodes(0), FOVTreeNode)
                    mTree.SelectedNode = mSelected
                End If
            Finally
                mTree.EndUpdate()
                mSilent = False
            End Try
            If mLoaded AndAlso mTree.Nodes.Count > 0 Then mTree.Nodes(0).Expand()
        End Sub

        ''' <summary>Selects the node of a file or folder, filling and expanding the folders on the way.</summary>
        Public Function SelectNode(ByVal path As String, ByVal ensureVisible As Boolean) As Boolean
            Dim node As FOVTreeNode = FindNode(path)
            If node Is Nothing Then Return False
            If ensureVisible Then node.EnsureVisible()
            Return SelectNodeInternal(node)
        End Function

        Public Function AddCustomNode(ByVal parent As FOVTreeNode, ByVal relation As NodeAddRelationTypes, ByVal name As String, ByVal iconIndex As Integer, ByVal selectedIconIndex As Integer) As FOVTreeNode
            Dim node As New FOVTreeNode(Me, "", False, name)
            node.ImageIndex = iconIndex
            node.SelectedImageIndex = selectedIconIndex
            If parent Is Nothing Then
                mTree.Nodes.Add(node)
            Else
                parent.Nodes.Add(node)
            End If
            Return node
        End Function

        ' Raises BeforeSelect and, unless cancelled, selects the node and raises AfterSelect.
        Friend Function SelectNodeInternal(ByVal node As FOVTreeNode) As Boolean
            If node Is mSelected Then Return True
            Dim args As New FolderViewCancelEventArgs(node)
            RaiseEvent BeforeSelect(Me, args)
            If args.Cancel Then Return False
            mSelected = node
            mTree.SelectedNode = node
            RaiseEvent AfterSelect(Me, New FolderViewEventArgs(node))
            Return True
        End Function

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            mLoaded = True
            If mTree.Nodes.Count > 0 Then mTree.Nodes(0).Expand()
        End Sub

        Private Function FindNode(ByVal filePath As String) As FOVTreeNode
            If String.IsNullOrEmpty(filePath) Then Return Nothing
            Dim sep As Char = Path.DirectorySeparatorChar
            Dim comparison As StringComparison = If(sep = "/"c, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim full As String = filePath
            If sep = "/"c Then full = full.Replace("\"c, "/"c)
            Try
                full = Path.GetFullPath(full)
            Catch ex As Exception
                Return Nothing
            End Try
            full = full.TrimEnd(sep)

            ' The root with the longest path that contains the target.
            Dim node As FOVTreeNode = Nothing
            Dim rootPath As String = ""
            For Each n As TreeNode In mTree.Nodes
                Dim root As FOVTreeNode = TryCast(n, FOVTreeNode)
                If root Is Nothing OrElse Not root.IsFolder Then Continue For
                Dim rp As String = root.Path.TrimEnd(sep)
                If (String.Equals(full, rp, comparison) OrElse full.StartsWith(rp & sep, comparison)) AndAlso
                   (node Is Nothing OrElse rp.Length > rootPath.Length) Then
                    node = root
                    rootPath = rp
                End If
            Next
            If node Is Nothing Then Return Nothing

            For Each part As String In full.Substring(rootPath.Length).Split(New Char() {sep}, StringSplitOptions.RemoveEmptyEntries)
                Populate(node)
                Dim found As FOVTreeNode = Nothing
                For Each child As FOVTreeNode In node.GetChildNodes(True)
                    If child.Path <> "" AndAlso String.Equals(child.DisplayName, part, comparison) Then
                        found = child
                        Exit For
                    End If
                Next
                If found Is Nothing Then
                    For Each child As FOVTreeNode In node.GetChildNodes(True)
                        If child.Path <> "" AndAlso String.Equals(child.DisplayName, part, StringComparison.OrdinalIgnoreCase) Then
                            found = child
                            Exit For
                        End If
                    Next
                End If
                If found Is Nothing Then Return Nothing
                node = found
            Next
            Return node
        End Function

        ' Creates the node of a file or folder and raises NodeAdd; Nothing when the handler deleted it.
        Private Function CreateFileNode(ByVal parent As FOVTreeNode, ByVal fullPath As String, ByVal isFolder As Boolean) As FOVTreeNode
            Dim name As String = Path.GetFileName(fullPath.TrimEnd(Path.DirectorySeparatorChar))
            If name = "" Then name = fullPath
            Dim node As New FOVTreeNode(Me, fullPath, isFolder, name)
            node.PendingParent = parent
            RaiseEvent NodeAdd(Me, New FolderViewEventArgs(node))
            node.PendingParent = Nothing
            If node.IsDeleted Then Return Nothing
            Return node
        End Function

        ''' <summary>Adds the folder's entries not yet in the tree, in name order, folders first.</summary>
        Friend Sub Populate(ByVal folder As FOVTreeNode)
            If Not folder.IsFolder Then Return
            Dim entries As New List(Of KeyValuePair(Of String, Boolean))
            Try
                Dim dirs() As String = Directory.GetDirectories(folder.Path)
                Array.Sort(dirs, StringComparer.CurrentCultureIgnoreCase)
                For Each d As String In dirs
                    entries.Add(New KeyValuePair(Of String, Boolean)(d, True))
                Next
                If ShowFiles Then
                    Dim files() As String = Directory.GetFiles(folder.Path)
                    Array.Sort(files, StringComparer.CurrentCultureIgnoreCase)
                    For Each f As String In files
                        entries.Add(New KeyValuePair(Of String, Boolean)(f, False))
                    Next
                End If
            Catch ex As Exception
                ' An unreadable folder shows no entries.
            End Try

            mTree.BeginUpdate()
            Try
                ' The placeholder that gave the folder its expand sign.
                For i As Integer = folder.Nodes.Count - 1 To 0 Step -1
                    If TypeOf folder.Nodes(i) IsNot FOVTreeNode Then folder.Nodes.RemoveAt(i)
                Next
                Dim existing As New Dictionary(Of String, FOVTreeNode)
                For Each child As FOVTreeNode In folder.Nodes
                    If child.Path <> "" Then existing(child.Path) = child
                Next
                Dim index As Integer = 0
                For Each entry In entries
                    Dim known As FOVTreeNode = Nothing
                    If existing.TryGetValue(entry.Key, known) Then
                        index = known.Index + 1
                        Continue For
                    End If
                    If Not ShowHiddenObjects AndAlso IsHidden(entry.Key) Then Continue For
                    Dim node As FOVTreeNode = CreateFileNode(folder, entry.Key, entry.Value)
                    If node IsNot Nothing Then
                        folder.Nodes.Insert(index, node)
                        index += 1
                    End If
                Next
            Finally
                mTree.EndUpdate()
            End Try
            folder.Populated = True
        End Sub

        Private Shared Function IsHidden(ByVal fullPath As String) As Boolean
            If Path.GetFileName(fullPath).StartsWith(".") Then Return True
            Try
                Return (File.GetAttributes(fullPath) And FileAttributes.Hidden) <> 0
            Catch ex As Exception
                Return True
            End Try
        End Function

        Private Sub mTree_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles mTree.BeforeExpand
            Dim node As FOVTreeNode = TryCast(e.Node, FOVTreeNode)
            If node IsNot Nothing AndAlso node.IsFolder Then Populate(node)
        End Sub

        Private Sub mTree_BeforeSelect(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles mTree.BeforeSelect
            If mSilent OrElse e.Node Is Nothing OrElse e.Node Is mSelected Then Return
            Dim node As FOVTreeNode = TryCast(e.Node, FOVTreeNode)
            If node Is Nothing Then
                e.Cancel = True
                Return
            End If
            Dim args As New FolderViewCancelEventArgs(node)
            RaiseEvent BeforeSelect(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Private Sub mTree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles mTree.AfterSelect
            If mSilent OrElse e.Node Is mSelected Then Return
            Dim node As FOVTreeNode = TryCast(e.Node, FOVTreeNode)
            If node Is Nothing Then Return
            mSelected = node
            RaiseEvent AfterSelect(Me, New FolderViewEventArgs(node))
        End Sub

        ' A click on a node's check box (its state image) toggles it.
        Private Sub mTree_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mTree.MouseDown
            If e.Button <> MouseButtons.Left Then Return
            Dim hit As TreeViewHitTestInfo = mTree.HitTest(e.Location)
            Dim node As FOVTreeNode = TryCast(hit.Node, FOVTreeNode)
            If node IsNot Nothing AndAlso node.ShowCheckBox AndAlso hit.Location = TreeViewHitTestLocations.StateImage Then
                ToggleCheck(node)
            End If
        End Sub

        Private Sub mTree_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mTree.KeyDown
            Dim node As FOVTreeNode = SelectedNode
            If e.KeyCode = Keys.Space AndAlso node IsNot Nothing AndAlso node.ShowCheckBox Then
                ToggleCheck(node)
                e.Handled = True
            End If
        End Sub

        Private Sub ToggleCheck(ByVal node As FOVTreeNode)
            node.Checked = Not node.Checked
            RaiseEvent AfterCheck(Me, New FolderViewEventArgs(node))
        End Sub

        Private Shared Function DrawStandardIcon(ByVal kind As Integer) As Bitmap
            Dim bm As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bm)
                If kind = 2 Then
                    g.FillRectangle(Brushes.White, 3, 1, 10, 14)
                    g.DrawRectangle(Pens.Gray, 3, 1, 10, 14)
                    For y As Integer = 4 To 12 Step 3
                        g.DrawLine(Pens.SteelBlue, 5, y, 11, y)
                    Next
                Else
                    Dim fill As Color = If(kind = 1, Color.FromArgb(255, 220, 120), Color.FromArgb(240, 195, 80))
                    Using b As New SolidBrush(fill)
                        g.FillRectangle(b, 1, 2, 6, 3)
                        g.FillRectangle(b, 1, 4, 14, 10)
                    End Using
                    g.DrawRectangle(Pens.DarkGoldenrod, 1, 4, 14, 10)
                End If
            End Using
            Return bm
        End Function

        Private Shared Function DrawCheckBox(ByVal checked As Boolean) As Bitmap
            Dim bm As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bm)
                g.FillRectangle(Brushes.White, 2, 2, 12, 12)
                g.DrawRectangle(Pens.DimGray, 2, 2, 12, 12)
                If checked Then
                    Using p As New Pen(Color.Black, 2)
                        g.DrawLines(p, New Point() {New Point(4, 8), New Point(7, 11), New Point(12, 4)})
                    End Using
                End If
            End Using
            Return bm
        End Function
    End Class

    Public Class FolderViewUtilities
        Public Function GetStandardSystemIconIndex(ByVal icon As StandardSystemIcon) As Integer
            ' Here the enum's own value is the index into the three icons drawn in New. The real
            ' control takes its icons from the system's icon set instead.
            Return CInt(icon)
        End Function
    End Class

    Public Class FOVTreeNode
        Inherits TreeNode

        Private ReadOnly mOwner As FolderView
        Private ReadOnly mPath As String
        Private ReadOnly mIsFolder As Boolean
        Private mChecked As Boolean
        Private mShowCheckBox As Boolean
        Friend Populated As Boolean
        Friend PendingParent As FOVTreeNode
        Friend IsDeleted As Boolean

        Public Property UserData As Object

        Friend Sub New(ByVal owner As FolderView, ByVal path As String, ByVal isFolder As Boolean, ByVal name As String)
            MyBase.New(name)
            mOwner = owner
            mPath = path
            mIsFolder = isFolder
            StateImageIndex = -1
            If isFolder Then
                ImageIndex = StandardSystemIcon.ClosedFolderDefault
                SelectedImageIndex = StandardSystemIcon.OpenFolderDefault
                ' Placeholder until the folder is filled.
                Nodes.Add(New TreeNode(""))
            Else
                ImageIndex = StandardSystemIcon.DocumentDefault
                SelectedImageIndex = StandardSystemIcon.DocumentDefault
            End If
        End Sub

        ''' <summary>The full path of a file system node; "" for a custom node.</summary>
        Public ReadOnly Property Path As String
            Get
                Return mPath
            End Get
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                Return Text
            End Get
        End Property

        Friend ReadOnly Property IsFolder As Boolean
            Get
                Return mIsFolder
            End Get
        End Property

        Public Shadows ReadOnly Property Parent As FOVTreeNode
            Get
                If MyBase.Parent IsNot Nothing Then Return TryCast(MyBase.Parent, FOVTreeNode)
                Return PendingParent
            End Get
        End Property

        Public Shadows Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                mChecked = value
                UpdateStateImage()
            End Set
        End Property

        Public Property ShowCheckBox As Boolean
            Get
                Return mShowCheckBox
            End Get
            Set(ByVal value As Boolean)
                mShowCheckBox = value
                UpdateStateImage()
            End Set
        End Property

        Private Sub UpdateStateImage()
            StateImageIndex = If(mShowCheckBox, If(mChecked, 1, 0), -1)
        End Sub

        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Expand()
                ElseIf HoldsTreeSelection() AndAlso mOwner.IsHandleCreated Then
                    ' Collapsing would move the tree's selection here, in the middle of the
                    ' selection under way; collapse once that is done.
                    mOwner.BeginInvoke(New MethodInvoker(AddressOf CollapseUnlessSelectionInside))
                Else
                    Collapse()
                End If
            End Set
        End Property

        ' True when the tree's selected node lies below this node.
        Private Function HoldsTreeSelection() As Boolean
            If TreeView Is Nothing Then Return False
            Dim n As TreeNode = TreeView.SelectedNode
            While n IsNot Nothing
                n = n.Parent
                If n Is Me Then Return True
            End While
            Return False
        End Function

        Private Sub CollapseUnlessSelectionInside()
            If Not HoldsTreeSelection() Then Collapse()
        End Sub

        ''' <summary>Setting True selects the node, raising BeforeSelect and AfterSelect.</summary>
        Public Property Selected As Boolean
            Get
                Return mOwner.SelectedNode Is Me
            End Get
            Set(ByVal value As Boolean)
                If value Then mOwner.SelectNodeInternal(Me)
            End Set
        End Property

        Public Function GetAttributes(ByVal mask As NodeAttributes) As NodeAttributes
            ' Only SFGAO_FOLDER and SFGAO_FILESYSTEM can ever be set here, derived from the node's
            ' path and kind. The real control reports the shell's attributes for the item, so
            ' other bits in the mask can come back there but never do in this stub.
            Dim attributes As NodeAttributes = 0
            If mPath <> "" Then attributes = attributes Or NodeAttributes.SFGAO_FILESYSTEM
            If mIsFolder Then attributes = attributes Or NodeAttributes.SFGAO_FOLDER
            Return attributes And mask
        End Function

        Public Sub Delete()
            IsDeleted = True
            If MyBase.Parent IsNot Nothing OrElse TreeView IsNot Nothing Then Remove()
        End Sub

        Public Function GetChildren(ByVal all As Boolean) As Integer
            Return GetChildNodes(all).Length
        End Function

        ''' <summary>A copy of the child nodes (a folder is filled first), safe to delete from.</summary>
        Public Function GetChildNodes(ByVal all As Boolean) As FOVTreeNode()
            If mIsFolder AndAlso Not Populated Then mOwner.Populate(Me)
            Return Nodes.OfType(Of FOVTreeNode)().ToArray()
        End Function
    End Class

    Public Class FolderViewEventArgs
        Inherits EventArgs
        Public Node As FOVTreeNode

        Public Sub New(ByVal node As FOVTreeNode)
            Me.Node = node
        End Sub
    End Class

    Public Class FolderViewCancelEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public Node As FOVTreeNode

        Public Sub New(ByVal node As FOVTreeNode)
            Me.Node = node
        End Sub
    End Class

End Namespace
