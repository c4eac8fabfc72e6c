' Stand-in for the folder tree control of the file browser: a TreeView of the file system's folders,
' (re)loaded each time a node expands, raising AfterSelect with the selected folder's path.
Imports System.IO

Namespace SkySoftware.FolderViewControl

    Public Class FolderView
        Inherits TreeView

        Public Shadows Event AfterSelect(ByVal sender As Object, ByVal e As FolderViewEventArgs)

        Public Sub New()
            If Path.DirectorySeparatorChar = "/"c Then
                ' "/." so that a caller's Path + "\" does not read as a network path.
                Nodes.Add(New FolderViewNode("/", "/."))
                Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
                If home <> "" And home <> "/" Then Nodes.Add(New FolderViewNode(home, home))
            Else
                For Each d As String In Directory.GetLogicalDrives()
                    Nodes.Add(New FolderViewNode(d, d))
                Next
            End If
        End Sub

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            Dim n As FolderViewNode = TryCast(e.Node, FolderViewNode)
            If n IsNot Nothing Then n.Load()
            MyBase.OnBeforeExpand(e)
        End Sub

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            Dim n As FolderViewNode = TryCast(e.Node, FolderViewNode)
            If n IsNot Nothing Then RaiseEvent AfterSelect(Me, New FolderViewEventArgs(n))
        End Sub

    End Class

    Public Class FolderViewNode
        Inherits TreeNode

        Public ReadOnly Property Path As String

        Public Sub New(ByVal text As String, ByVal folder As String)
            MyBase.New(text)
            Path = folder
            If HasFolders(folder) Then Nodes.Add("")
        End Sub

        Private Shared Function Folders(ByVal folder As String) As DirectoryInfo()
            Try
                Return New DirectoryInfo(folder).GetDirectories().Where(Function(d) (d.Attributes And FileAttributes.Hidden) = 0).OrderBy(Function(d) d.Name, StringComparer.OrdinalIgnoreCase).ToArray()
            Catch
                Return New DirectoryInfo() {}
            End Try
        End Function

        Private Shared Function HasFolders(ByVal folder As String) As Boolean
            Try
                Return New DirectoryInfo(folder).EnumerateDirectories().Any(Function(d) (d.Attributes And FileAttributes.Hidden) = 0)
            Catch
                Return False
            End Try
        End Function

        Friend Sub Load()
            Nodes.Clear()
            For Each d As DirectoryInfo In Folders(Path)
                Nodes.Add(New FolderViewNode(d.Name, d.FullName))
            Next
        End Sub

    End Class

    Public Class FolderViewEventArgs
        Inherits EventArgs

        Public ReadOnly Property Node As FolderViewNode

        Public Sub New(ByVal node As FolderViewNode)
            Me.Node = node
        End Sub

    End Class

End Namespace
