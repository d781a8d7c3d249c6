' Lets a user browse and manage folders of pictures stored under the application's startup folder,
' shown in a tree view whose node texts spell out the relative path. Double-clicking a tree node
' rebuilds its child nodes from the disk and fills the list view and image list with that folder's
' pictures, remembering the node in publicNode. Opening a picture, and the context-menu commands
' that create, delete, rename or add files to a folder, all turn a node into a disk path through
' GetPath, so node texts must stay equal to folder names. The picture list belongs to the last
' folder double-clicked, which need not be the selected node.
Option Strict On
Option Explicit On 
Public Class PhotoAlbum
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    '定义所有的后缀名
    Public Exts() As String = {".jpg", ".bmp", ".jpeg", ".jpe", ".gif", ".jfif", ".ico"}
    ''' <summary>
    ''' Folder whose pictures are currently listed. It is set only by TreeView2_DoubleClick and read
    ''' when a picture is opened, so it stays Nothing until some folder has been listed.
    ''' </summary>
    Dim publicNode As TreeNode

    '当选中左边目录树上的一个目录时，将此目录中的所有照片列出来
    Private Sub TreeView2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView2.DoubleClick
        '第一步:设置全局的节点值
        Dim Node As TreeNode = TreeView2.SelectedNode
        publicNode = Node
        ' Children are cleared before being read back from disk, so repeated double-clicks do not
        ' duplicate subfolder nodes.
        Node.Nodes.Clear()

        ' GetPath begins with a backslash, so plain concatenation gives a full path: node B under
        ' root A yields StartupPath & "\A\B".
        Dim Path As String = Application.StartupPath & GetPath(Node)
        ''第二步:先把整个目录下的所有的目录都弄到树型目录下

        Dim Dir As String
        Dim TempNode As TreeNode
        Dim DirInfo As IO.DirectoryInfo
        ' Only immediate subfolders are added; deeper levels appear when those nodes are
        ' double-clicked in turn.
        Dim Dirs() As String = IO.Directory.GetDirectories(Path)
        For Each Dir In Dirs
            '将Dir目录p加到目录树的此Node节点之下
            DirInfo = New IO.DirectoryInfo(Dir)
            TempNode = New TreeNode
            TempNode.Text = DirInfo.Name
            Node.Nodes.Add(TempNode)
        Next
        Node.Expand()


        '第三步:将目录下的所有照片列出来
        Dim Files() As String = IO.Directory.GetFiles(Path)
        Dim FileInfo As IO.FileInfo
        Dim Ext As String 'FileInfo的后缀名
        Dim i As Integer '循环变量


        ' Count advances only for files with a listed extension, keeping each item's ImageIndex
        ' equal to its bitmap's position in ImageList2; for a.txt, b.jpg and c.gif the items get
        ' indexes 0 and 1.
        Dim Count As Integer = 0 '为照片集设置一个计数器，便于初始化ImageIndex属性
        Dim LV As ListViewItem '为Listview1添加一个项
        ListView1.Items.Clear()
        ' Both collections are cleared together so the indexes restart at zero in step.
        ImageList2.Images.Clear()


        For Each File As String In Files
            FileInfo = New IO.FileInfo(File)
            Ext = FileInfo.Extension

            '从数组中查找扩展名
            For i = 0 To Exts.Length - 1
                ' The extension is compared in lower case, so a file ending in ".JPG" is listed too.
                If Ext.ToLower() = Exts(i) Then
                    '在照片集中添加一个图片
                    ' A copy goes into the list, and the file itself is released at once.
                    Using Img As Image = Image.FromFile(FileInfo.FullName)
                        ImageList2.Images.Add(New Bitmap(Img))
                    End Using

                    '在listview1中加一个项
                    LV = New ListViewItem
                    LV.Text = FileInfo.Name
                    LV.ImageIndex = Count
                    ListView1.Items.Add(LV)

                    Count += 1
                    ' Stops at the first matching extension so each file is added once.
                    Exit For
                End If
            Next
        Next


    End Sub

    '返回节点的相对路径
    Private Function GetPath(ByVal Node As TreeNode) As String
        ' Builds the path recursively from the root down, putting a backslash before each node
        ' text: a root "A" gives "\A", its child "B" gives "\A\B".
        Dim S As String = "\"

        If Node.Parent Is Nothing Then
            Return S & Node.Text
        Else
            Return GetPath(Node.Parent) & S & Node.Text
        End If

    End Function

    '在新窗体中打开此照片
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim LV As ListViewItem = ListView1.SelectedItems(0)
        ' Uses publicNode, the folder last listed, rather than the current tree selection.
        Dim PhotoName As String = Application.StartupPath & GetPath(publicNode) & "\" & LV.Text

        Dim OPIA As New OnePhotoInAlbum(PhotoName)
        Dim Mdi As Main = CType(Me.MdiParent, Main)
        ' When OpenOnce on the parent Main form returns True, the new window is disposed instead
        ' of shown; otherwise it becomes an MDI child.
        If Mdi.OpenOnce(OPIA) Then
            OPIA.Dispose()
        Else
            OPIA.MdiParent = Me.MdiParent
            OPIA.Show()
        End If

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim Str As String = InputBox("请输入子目录的名称:", "新建目录")
        ' An empty answer, which InputBox also returns on Cancel, aborts without creating
        ' anything.
        If Str = "" Then Exit Sub
        Dim Node As TreeNode
        Dim TempNode As TreeNode
        Dim Path As String
        Dim DirInfo As IO.DirectoryInfo
        Dim NewNode As TreeNode
        Node = TreeView2.SelectedNode
        ' The duplicate check uses case-sensitive comparison against child nodes already in the
        ' tree, so it only sees subfolders that have been loaded.
        For Each TempNode In Node.Nodes
            If TempNode.Text = Str Then
                MsgBox("在此目录下已经有一个目录叫[" & Str & "]了", MsgBoxStyle.Information, "孤心夜雪提示!")
                Exit Sub
            End If
        Next
        Path = Application.StartupPath & GetPath(Node)
        DirInfo = New System.IO.DirectoryInfo(Path)
        DirInfo.CreateSubdirectory(Str)
        NewNode = New TreeNode
        NewNode.Text = Str
        Node.Nodes.Add(NewNode)
        Node.Expand()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim Node As TreeNode = TreeView2.SelectedNode
        If MsgBox("你是否真的删除[" & Node.Text & "]目录?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "孤心夜雪提示") = MsgBoxResult.No Then Exit Sub
        Dim Path As String = Application.StartupPath & GetPath(Node)
        Dim DirInfo As New System.IO.DirectoryInfo(Path)
        ' Delete(True) removes the folder with all its files and subfolders before the node leaves
        ' the tree.
        DirInfo.Delete(True)
        Node.Remove()
    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        '如果是根目录，将删除和重命名目录的菜单项隐藏
        If TreeView2.SelectedNode.Text = "孤心夜雪电子相册" Then
            MenuItem2.Visible = False
            MenuItem3.Visible = False
            MenuItem8.Visible = False
        Else
            MenuItem2.Visible = True
            MenuItem3.Visible = True
            MenuItem8.Visible = True
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim Node As TreeNode = TreeView2.SelectedNode
        Dim Str As String = InputBox("请输入[" & Node.Text & "]子目录的新名称:", "重命名目录")
        If Str = "" Then Exit Sub
        Dim ParentNode As TreeNode = Node.Parent
        Dim DirInfo As New IO.DirectoryInfo(Application.StartupPath & GetPath(Node))
        ' The target is built from the parent node, so the folder keeps its parent; the node text
        ' changes only after MoveTo returns.
        DirInfo.MoveTo(Application.StartupPath & GetPath(ParentNode) & "\" & Str)
        Node.Text = Str
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim Files() As String = OpenFileDialog1.FileNames
            Dim Node As TreeNode = TreeView2.SelectedNode
            ' The trailing backslash lets each file name be appended directly.
            Dim S As String = Application.StartupPath & GetPath(Node) & "\"

            Dim File As String
            Dim FileInfo As IO.FileInfo
            For Each File In Files
                FileInfo = New IO.FileInfo(File)
                ' CopyTo does not overwrite: a name already in the folder is reported and skipped,
                ' and the remaining files are still copied. New pictures appear only after the
                ' folder is listed again.
                Try
                    FileInfo.CopyTo(S & FileInfo.Name)
                Catch ex As IO.IOException
                    MsgBox(ex.Message, MsgBoxStyle.Information, "孤心夜雪提示!")
                End Try
            Next
        End If
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Reuses the double-click handler, which ignores its arguments and opens the first
        ' selected picture.
        ListView1_DoubleClick(Nothing, Nothing)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

    End Sub
End Class
