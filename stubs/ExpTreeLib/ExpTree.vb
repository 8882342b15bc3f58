' Stand-in for the explorer tree library the main window uses (ExpTreeLib): a folder tree over
' this machine's file system, with only the members the program calls.
Namespace ExpTreeLib

    ''' <summary>
    ''' A folder of the file system, as the tree shows it.
    ''' </summary>
    Public Class CShItem

        Private ReadOnly m_Path As String

        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        ''' <summary>
        ''' The user's desktop folder, or the home folder where there is none.
        ''' </summary>
        Public Shared ReadOnly Property DesktopDirectoryPath() As String
            Get
                Dim strDesktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                If strDesktop = String.Empty OrElse Not Directory.Exists(strDesktop) Then
                    strDesktop = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
                End If
                Return strDesktop
            End Get
        End Property

        Public ReadOnly Property Path() As String
            Get
                Return m_Path
            End Get
        End Property

        Public ReadOnly Property DisplayName() As String
            Get
                Dim strName As String = IO.Path.GetFileName(m_Path.TrimEnd(IO.Path.DirectorySeparatorChar))
                If strName = String.Empty Then Return m_Path
                Return strName
            End Get
        End Property

        Public ReadOnly Property IsFolder() As Boolean
            Get
                Return Directory.Exists(m_Path)
            End Get
        End Property

        Public ReadOnly Property TypeName() As String
            Get
                If IsFolder Then Return "File Folder"
                Return IO.Path.GetExtension(m_Path) & " File"
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A tree of folders rooted at the start folder; folders are read when their node opens.
    ''' </summary>
    Public Class ExpTree
        Inherits UserControl

        Public Enum StartDir
            Desktop
        End Enum

        Public Event FolderSelected(ByVal item As CShItem)

        Private WithEvents Tree As New TreeView
        Private m_StartDir As StartDir
        Private m_ShowHidden As Boolean
        Private m_Refreshing As Boolean
        Public AllowDragDrop As Boolean

        Public Sub New()
            Tree.Dock = DockStyle.Fill
            Tree.HideSelection = False
            Controls.Add(Tree)
        End Sub

        Public Property ShowRootLines() As Boolean
            Get
                Return Tree.ShowRootLines
            End Get
            Set(ByVal value As Boolean)
                Tree.ShowRootLines = value
            End Set
        End Property

        ''' <summary>
        ''' Hidden folders are listed only when set; changing it reads the tree again.
        ''' </summary>
        Public Property ShowHiddenFolders() As Boolean
            Get
                Return m_ShowHidden
            End Get
            Set(ByVal value As Boolean)
                If value = m_ShowHidden Then Return
                m_ShowHidden = value
                If Tree.Nodes.Count > 0 Then RefreshTree(Nothing)
            End Set
        End Property

        Public Property StartUpDirectory() As StartDir
            Get
                Return m_StartDir
            End Get
            Set(ByVal value As StartDir)
                m_StartDir = value
                RefreshTree(Nothing)
            End Set
        End Property

        Public ReadOnly Property SelectedItem() As CShItem
            Get
                If Tree.SelectedNode Is Nothing Then Return Nothing
                Return CType(Tree.SelectedNode.Tag, CShItem)
            End Get
        End Property

        ''' <summary>
        ''' Reads the tree again from the start folder (or from item's folder when given) and
        ''' selects the folder that was selected, or the nearest one that is left.
        ''' </summary>
        Public Sub RefreshTree(ByVal item As CShItem)
            Dim strSelected As String = Nothing
            If SelectedItem IsNot Nothing Then strSelected = SelectedItem.Path
            Dim root As New CShItem(If(item Is Nothing, CShItem.DesktopDirectoryPath, item.Path))
            m_Refreshing = True
            Tree.Nodes.Clear()
            Tree.Nodes.Add(MakeNode(root))
            Tree.Nodes(0).Expand()
            Tree.SelectedNode = Tree.Nodes(0)
            Do While strSelected IsNot Nothing AndAlso Not ExpandANode(New CShItem(strSelected))
                strSelected = IO.Path.GetDirectoryName(strSelected)
            Loop
            m_Refreshing = False
        End Sub

        ''' <summary>
        ''' Opens the tree down to item's folder and selects it; False when it is not under the
        ''' start folder.
        ''' </summary>
        Public Function ExpandANode(ByVal item As CShItem) As Boolean
            Dim target As String = item.Path.TrimEnd(IO.Path.DirectorySeparatorChar)
            Dim nodes As TreeNodeCollection = Tree.Nodes
            Do
                Dim found As TreeNode = Nothing
                For Each node As TreeNode In nodes
                    Dim strPath As String = CType(node.Tag, CShItem).Path.TrimEnd(IO.Path.DirectorySeparatorChar)
                    If target = strPath Then
                        Tree.SelectedNode = node
                        Return True
                    End If
                    If target.StartsWith(strPath & IO.Path.DirectorySeparatorChar) Then found = node
                Next
                If found Is Nothing Then Return False
                found.Expand()
                nodes = found.Nodes
            Loop
        End Function

        Private Function MakeNode(ByVal item As CShItem) As TreeNode
            Dim node As New TreeNode(item.DisplayName)
            node.Tag = item
            node.Nodes.Add(String.Empty)
            Return node
        End Function

        Private Sub Tree_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles Tree.BeforeExpand
            If e.Node.Nodes.Count <> 1 OrElse e.Node.Nodes(0).Tag IsNot Nothing Then Return
            e.Node.Nodes.Clear()
            Try
                Dim dirs() As DirectoryInfo = New DirectoryInfo(CType(e.Node.Tag, CShItem).Path).GetDirectories()
                Array.Sort(dirs, Function(a, b) String.CompareOrdinal(a.Name, b.Name))
                For Each dir As DirectoryInfo In dirs
                    If m_ShowHidden OrElse ((dir.Attributes And FileAttributes.Hidden) = 0 AndAlso Not dir.Name.StartsWith(".")) Then
                        e.Node.Nodes.Add(MakeNode(New CShItem(dir.FullName)))
                    End If
                Next
            Catch ex As UnauthorizedAccessException
            End Try
        End Sub

        Private Sub Tree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Tree.AfterSelect
            If Not m_Refreshing Then RaiseEvent FolderSelected(CType(e.Node.Tag, CShItem))
        End Sub

    End Class

End Namespace
