' Holds state and helpers shared across the forms: user and settings fields, birthday lists filled
' from _Friend, and the photo folder listing that PhotoList pages through. Other routines copy the
' database file to or from a backup beside it and parse "ID.name" item text. Some search and edit
' a single level of tree nodes, delete photo files that _Friend no longer lists, or add and remove
' the program's entry under the machine-wide Windows Run key. The dialog-driven routines show
' exceptions in a message box, while ClearPhoto returns False instead.
Imports System.IO
Imports Logic
Module _public
    Public UserName As String
    Public NotePassword As String
    Public FriendGroupTotal As Long
    Public NoteGroupTotal As Long
    ''' <summary>
    ''' Set by birthday: True when at least one friend has a birthday, with their names and IDs in
    ''' the two lists below.
    ''' </summary>
    Public ShowMessage As Boolean = False
    Public MessageOnce As Boolean = False
    Public BirthdayNames As New ArrayList
    Public birthdayIds As New ArrayList
    Public PhotosPath As DirectoryInfo
    ''' <summary>
    ''' Indexed by the FirstPhoto..LastPhoto window in PhotoList, which reads this array but does
    ''' not fill it.
    ''' </summary>
    Public PhotoFile As FileInfo()
    Public Sub BackupData()
        Try
            Dim result As DialogResult
            result = MsgBox("您是否真的备份数据库！", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "晨风提示！")
            If result = DialogResult.Yes Then
                ' The backup overwrites any earlier copy. If the database file is missing, nothing
                ' is copied and no message appears.
                If File.Exists(Application.StartupPath + "\database\dalnezo.dat") Then
                    File.Copy(Application.StartupPath + "\database\dalnezo.dat", Application.StartupPath + "\database\dalnezo.dat.bak", True)
                    MsgBox("数据库备份成功！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
                End If
            End If
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Public Sub RestoreData()
        Try
            ' With no backup file, restoring offers to run BackupData instead. Otherwise the
            ' backup overwrites the live database.
            If Not File.Exists(Application.StartupPath + "\database\dalnezo.dat.bak") Then
                If MsgBox("您未备份过数据库！是否现在就备份！", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "晨风提示！") = DialogResult.Yes Then
                    BackupData()
                End If
            Else
                If MsgBox("您是否真的还原数据库！", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "晨风提示！") = DialogResult.Yes Then
                    File.Copy(Application.StartupPath + "\database\dalnezo.dat.bak", Application.StartupPath + "\database\dalnezo.dat", True)
                    MsgBox("数据库还原成功！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
                End If
            End If
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Public Sub ExitPro()
        Try
            Dim result As DialogResult
            result = MsgBox("您是否真的退出联系册！", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "晨风提示！")
            If result = DialogResult.Yes Then
                Application.Exit()
            End If
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub
    Public Sub birthday()
        Try
            ' HaveBirthday fills _Friend.AllNames and AllID. The module fields are then set to
            ' those same list objects, not copies, and keep their old contents when the list is
            ' empty.
            _Friend.HaveBirthday()
            If _Friend.AllNames.Count = 0 Then
                ShowMessage = False
            Else
                ShowMessage = True
                BirthdayNames = _Friend.AllNames
                birthdayIds = _Friend.AllID
            End If
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Public Function GetID(ByVal str As String) As Long
        ' Returns the text before the first dot, so "12.Tom" gives 12. With no dot, IndexOf
        ' returns -1 and Substring throws.
        Return Long.Parse(str.Substring(0, str.IndexOf(".")))
    End Function
    Public Function GetName(ByVal str As String) As String
        ' Returns everything after the first dot, so "12.Tom.jpg" gives "Tom.jpg". With no dot,
        ' IndexOf is -1 and the whole string comes back.
        Return str.Substring(str.IndexOf(".") + 1)

    End Function
    Public Function VerifySelect(ByVal name As String, ByVal Group As System.Windows.Forms.ComboBox) As Boolean
        Try
            Dim select1 As String = Group.Text
            Dim num As Integer
            ' Accepts only text equal to one of the items, so typed text outside the list gets a
            ' prompt and False. An exception also returns False.
            For num = 0 To Group.Items.Count - 1
                If select1 = Group.Items.Item(num) Then
                    Return True
                End If
            Next
            MsgBox("请重新选择" & name & "！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示")
            Return False
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Searches only the direct children of the given node, renames the first match and expands the
    ''' parent. With no match, the tree is left untouched.
    ''' </summary>
    Public Sub UpdateNodeText(ByVal text As String, ByVal NewText As String, ByVal tree As System.Windows.Forms.TreeNode)
        Dim n As System.Windows.Forms.TreeNode
        For Each n In tree.Nodes
            If n.Text = text Then
                n.Text = NewText
                tree.Expand()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same search over the tree's top-level nodes, without expanding anything.
    ''' </summary>
    Public Sub UpdateNodeText(ByVal text As String, ByVal newtext As String, ByVal tree As System.Windows.Forms.TreeView, ByVal i As Integer)
        Dim n As System.Windows.Forms.TreeNode
        For Each n In tree.Nodes
            If n.Text = text Then
                n.Text = newtext
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first top-level node whose text matches exactly, or Nothing. Deeper levels are
    ''' not searched.
    ''' </summary>
    Public Function FindNode(ByVal text As String, ByVal tree As System.Windows.Forms.TreeView) As System.Windows.Forms.TreeNode
        Dim n As System.Windows.Forms.TreeNode
        For Each n In tree.Nodes
            If n.Text = text Then
                Return n
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same as the overload above, but over the children of one node.
    ''' </summary>
    Public Function FindNode(ByVal text As String, ByVal tree As System.Windows.Forms.TreeNode) As System.Windows.Forms.TreeNode
        Dim n As System.Windows.Forms.TreeNode
        For Each n In tree.Nodes
            If n.Text = text Then
                Return n
            End If
        Next
        Return Nothing
    End Function
    Public Sub DelNode(ByVal node As System.Windows.Forms.TreeNode, ByVal tree As System.Windows.Forms.TreeView)
        tree.Nodes.Remove(node)
    End Sub
    Public Sub DelNode(ByVal SubNode As System.Windows.Forms.TreeNode, ByVal BaseNode As System.Windows.Forms.TreeNode)
        BaseNode.Nodes.Remove(SubNode)
    End Sub
    Public Function ClearPhoto() As Boolean
        Try
            Dim AllPhoto As ArrayList
            Dim Photo As String
            Dim PhotoPath As String()
            Dim fl As FileInfo
            _Friend.GetAllPhoto()
            AllPhoto = _Friend.AllPhoto
            ' Deletes each file in the photo folder whose name is not in _Friend's photo list,
            ' using an exact, case-sensitive match through ArrayList.IndexOf. If an error stops
            ' the loop, files already deleted stay deleted and the function returns False.
            PhotoPath = Directory.GetFiles(Application.StartupPath & "\photo\")
            For Each Photo In PhotoPath
                fl = New FileInfo(Photo)
                If AllPhoto.IndexOf(fl.Name) = -1 Then
                    fl.Delete()
                End If
            Next
            Return True
        Catch exp As Exception
            Exit Function
        End Try
    End Function

    Public Function HavePhotoAlbum(ByVal id As Object) As Boolean

    End Function

    Public Sub StartApp(ByVal Start As Boolean)
        ' A value under the machine-wide Run key makes Windows launch the stored executable path
        ' at each user's logon. Removal passes False so that a missing value raises no error.
        Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Key = Key.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        If Start Then
            Key.SetValue("Dalnezo_FriendBook", Application.ExecutablePath)
        Else
            Key.DeleteValue("Dalnezo_FriendBook", False)
        End If
        Key.Close()
    End Sub

    ''' <summary>
    ''' Checks only that the value name exists, not which path it holds. The key is opened for
    ''' reading only, which needs no administrator rights.
    ''' </summary>
    Public Function IsStart() As Boolean
        Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Key = Key.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False)
        ' The value names are copied into an array before the key is closed, so the loop below no
        ' longer needs the key.
        Dim names As String() = Key.GetValueNames
        Key.Close()
        Dim name As String
        For Each name In names
            If name = "Dalnezo_FriendBook" Then
                Return True
            End If
        Next
        Return False

    End Function

End Module
