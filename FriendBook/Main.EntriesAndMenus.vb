' Handles the menu commands and the two tree views of the main MDI form: TreeView1 holds friend
' groups with friends beneath them, and TreeView2 holds note groups with notes beneath them. Each
' node's text is "id.name", which handlers split with GetID and GetName before passing the id to
' the Logic objects (_Friend, Note, FriendGroup, NoteGroup) and then updating the tree to match.
' Child forms open through OpenOnce, which brings forward an open child with the same caption
' instead of showing a second one. Note commands first pass CanReadNote, which sets OnceLogin
' after one correct password so later calls skip the prompt. Dragging an entry between groups
' shares the DropNode and CanMove fields across the MouseDown, MouseMove and MouseUp handlers.
Imports System.IO
Imports Logic

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The loop prompts until ModFriend reports success or the input is empty; InputBox also
    ''' returns an empty string on Cancel, so Cancel ends the loop and leaves the node unchanged. On
    ''' success the text is rebuilt in the "id.name" form, so id 7 with the new name "Li" gives
    ''' "7.Li", which GetID and GetName can parse again.
    ''' </summary>
    Private Sub mnuFriendUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFriendUpdate.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        Dim TempName As String
        While (True)
            TempName = InputBox("请输入新的朋友姓名：", "修改好友姓名")
            If TempName = "" Then Exit While
            If _Friend.ModFriend(id, TempName) Then
                MyNode.Text = id & "." & TempName
                Exit Sub
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same prompt loop as the friend rename, for a note title saved through Note.ModNote and shown
    ''' in TreeView2.
    ''' </summary>
    Private Sub noteUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteUpdate.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        Dim TempName As String
        While (True)
            TempName = InputBox("请输入新的日记标题：", "修改日记标题")
            If TempName = "" Then Exit While
            If Note.ModNote(id, TempName) Then
                MyNode.Text = id & "." & TempName
                Exit Sub
            End If
        End While
    End Sub


    ''' <summary>
    ''' Only an explicit No in the confirmation aborts. After DelFriend the node is removed from its
    ''' parent's child list, so the tree shows the deletion without being reloaded.
    ''' </summary>
    Private Sub MnuFriendDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFriendDel.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        If MsgBox("你是不真的删除[" & Name & "]的信息！", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "友情小筑提示！") = MsgBoxResult.No Then Exit Sub
        _Friend.DelFriend(id)
        MyNode.Parent.Nodes.Remove(MyNode)
    End Sub


    ''' <summary>
    ''' Same confirm-then-delete order as the friend delete, using Note.DelNote and TreeView2.
    ''' </summary>
    Private Sub noteDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteDel.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        If MsgBox("你是不真的删除[" & Name & "]日记！", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "友情小筑提示！") = MsgBoxResult.No Then Exit Sub
        Note.DelNote(id)
        MyNode.Parent.Nodes.Remove(MyNode)
    End Sub

    ''' <summary>
    ''' The move form receives the friend's id and name and the current group's full "id.name" text.
    ''' If OpenOnce finds a child with the same caption, that child is brought forward and the new
    ''' form is disposed without being shown.
    ''' </summary>
    Private Sub mnuFriendMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFriendMove.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        Dim MoveForm As New MoveFriend(id, Name, MyNode.Parent.Text)
        If Me.OpenOnce(MoveForm) = False Then
            MoveForm.MdiParent = Me
            MoveForm.Show()
        Else
            MoveForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same open-or-activate pattern as the friend move, passing the note's id, title and current
    ''' group text to MoveNote.
    ''' </summary>
    Private Sub noteMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteMove.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        Dim MoveForm As New MoveNote(id, Name, MyNode.Parent.Text)
        If Me.OpenOnce(MoveForm) = False Then
            MoveForm.MdiParent = Me
            MoveForm.Show()
        Else
            MoveForm.Dispose()
        End If
    End Sub

    Private Sub mnuFriendPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFriendPhoto.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        ' The photo form for one friend is built from the id and name parsed from the selected
        ' node.
        Dim PhotoForm As New OnePhoto(id, Name)
        If Me.OpenOnce(PhotoForm) = False Then
            PhotoForm.MdiParent = Me
            PhotoForm.Show()
        Else
            PhotoForm.Dispose()
        End If
    End Sub
    Private Sub DelNode(ByVal node As TreeNode, ByVal tree As TreeView)
        tree.Nodes.Remove(node)
    End Sub


    ''' <summary>
    ''' Rebuilds TreeView1 with one root node per friend group and no children. Friends are added
    ''' under a group later by ShowFriendInfo. The same image index, 3, is used for the normal and
    ''' selected states. Any exception is shown in a message box and can leave the tree partly
    ''' filled.
    ''' </summary>
    Private Sub ShowFriendGroup()
        Try
            Dim I As Integer
            Dim TempNode As TreeNode
            Logic.FriendGroup.AllGroup()
            TreeView1.Nodes.Clear()
            FriendGroupTotal = Logic.FriendGroup.AllGroupName.Count
            For I = 0 To Logic.FriendGroup.AllGroupName.Count - 1
                TempNode = New TreeNode
                TempNode.Text = Logic.FriendGroup.AllId(I) & "." & Logic.FriendGroup.AllGroupName(I)
                TempNode.SelectedImageIndex = 3
                TempNode.ImageIndex = 3
                TreeView1.Nodes.Add(TempNode)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, , "友情小筑提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds TreeView2 with one root node per note group. Image 5 is used when the node is not
    ''' selected and image 6 when it is. The count is stored in _public.NoteGroupTotal.
    ''' </summary>
    Private Sub ShowNoteGroup()
        Try
            Dim I As Integer
            Dim TempNode As TreeNode
            Logic.NoteGroup.AllGroup()
            TreeView2.Nodes.Clear()
            _public.NoteGroupTotal = Logic.NoteGroup.AllGroupName.Count
            For I = 0 To Logic.NoteGroup.AllGroupName.Count - 1
                TempNode = New TreeNode
                TempNode.Text = Logic.NoteGroup.AllId(I) & "." & Logic.NoteGroup.AllGroupName(I)
                TempNode.SelectedImageIndex = 6
                TempNode.ImageIndex = 5
                TreeView2.Nodes.Add(TempNode)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, , "友情小筑提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Only root nodes are in tree.Nodes. An entry node therefore gets IndexOf -1, and the result
    ''' is False, so True means the node is a group header.
    ''' </summary>
    Private Function ClickIsGroup(ByVal node As TreeNode, ByVal tree As TreeView) As Boolean
        Return Not tree.Nodes.IndexOf(node) = -1
    End Function

    ''' <summary>
    ''' Duplicates are detected by caption alone. A form of another type with the same Text counts
    ''' as already open, and two forms of one type whose captions differ open side by side. The
    ''' first match is activated and True is returned. If an exception occurs, a message is shown
    ''' and the function ends without a Return, giving the Boolean default False.
    ''' </summary>
    Public Function OpenOnce(ByVal myform As System.Windows.Forms.Form) As Boolean
        Dim NewForm As Form
        Try
            For Each NewForm In Me.MdiChildren
                If NewForm.Text = myform.Text Then
                    NewForm.Activate()
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "友情小筑提示")
        End Try
    End Function

    ''' <summary>
    ''' Fills one group node with its friends, using the AllID and AllNames lists that
    ''' _Friend.GetAll(id) loads. When the group has no friends, the method exits before Clear, so
    ''' child nodes added earlier stay in place. Otherwise the children are replaced with fresh
    ''' "id.name" nodes and the group is expanded.
    ''' </summary>
    Private Sub ShowFriendInfo(ByVal id As Long, ByVal TempNode As TreeNode)
        _Friend.GetAll(id)
        Dim I As Integer

        Select Case _Friend.AllNames.Count
            Case 0
                Exit Sub
            Case Else
                TempNode.Nodes.Clear()
                Dim MyNode As TreeNode
                For I = 0 To _Friend.AllNames.Count - 1
                    MyNode = New TreeNode
                    MyNode.Text = _Friend.AllID(I) & "." & _Friend.AllNames(I)
                    TempNode.Nodes.Add(MyNode)
                Next
                TempNode.Expand()
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as ShowFriendInfo for one note group, reading Note.AllID and Note.AllNote after
    ''' Note.GetAll(id).
    ''' </summary>
    Private Sub ShowNoteInfo(ByVal id As Long, ByVal TempNode As TreeNode)
        Note.GetAll(id)
        Dim I As Integer
        Select Case Note.AllNote.Count
            Case 0
                Exit Sub
            Case Else
                TempNode.Nodes.Clear()
                Dim MyNode As TreeNode
                For I = 0 To Note.AllNote.Count - 1
                    MyNode = New TreeNode
                    MyNode.Text = Note.AllID(I) & "." & Note.AllNote(I)
                    TempNode.Nodes.Add(MyNode)
                Next
                TempNode.Expand()
        End Select
    End Sub

    ''' <summary>
    ''' Gate for every note feature. While OnceLogin is True it returns at once. Otherwise it reads
    ''' the stored password through NotePassword.GetPassword and prompts for one. When the result is
    ''' False, callers exit without opening their form.
    ''' </summary>
    Public Function CanReadNote() As Boolean
        If OnceLogin Then Return True
        Dim Password As String = Logic.NotePassword.GetPassword
        If Password = "NOTE_MASTER_PASSWORD_PLACEHOLDER" Then Return True
        ' Only the typed input is trimmed. It is compared with the stored hash.
        If UserInfo.PasswordMatches(Password, InputBox("请您输入管理密码！", "心情日记密码").Trim) Then
            ' Remembering success here is what lets later note commands skip the prompt.
            OnceLogin = True
            Return True
        End If
        MsgBox("密码错误！您无权查看心情日记", MsgBoxStyle.Information, "友情小筑提示！")
        Return False
    End Function

    ''' <summary>
    ''' The helper executable is looked up in the application's startup folder and started as a
    ''' separate process. When the file is missing, only a message is shown.
    ''' </summary>
    Private Sub ShowHelp()
        If File.Exists(Application.StartupPath & "\help.exe") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\help.exe")
        Else
            MsgBox("找不到帮助文件！", MsgBoxStyle.Information, "友情小筑提示！")
        End If
    End Sub

    ''' <summary>
    ''' An empty input, including Cancel, aborts. The confirmation shows the typed password so the
    ''' user can check it before saving. ModUser receives the current UserName for both of its name
    ''' arguments.
    ''' </summary>
    Private Sub UpdatePassword()
        Dim Pass As String = InputBox("请输入新的登陆密码：", "登陆密码修改！")
        If Pass = "" Then Exit Sub
        If MsgBox("您是否真的将登陆密码修改为[" & Pass & "]", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "友情小筑提示！") = MsgBoxResult.No Then Exit Sub
        UserInfo.ModUser(UserName, UserName, Pass)
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        ' The status bar text is set before each command runs, so it shows the last command chosen
        ' even if that command opens nothing.
        StatusBarPanel1.Text = "显示帮助主题！"
        ShowHelp()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        StatusBarPanel1.Text = "查看关于软件的信息！"
        Dim NewForm As New About
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        StatusBarPanel1.Text = "查看作者信息！"
        Dim NewForm As New DravaLia
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Note commands such as this one call CanReadNote first, so a wrong password stops the command
    ''' before the status text changes or any form is created.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "添加一篇新日记！"
        Dim NewForm As New newNote
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Friend commands have no password check and go straight to OpenOnce.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        StatusBarPanel1.Text = "添加新朋友！"
        Dim NewForm As New NewFriend
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Gated by CanReadNote like the other note commands.
    ''' </summary>
    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "删除日记！"
        Dim NewForm As New DelNote
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        StatusBarPanel1.Text = "好友批量删除！"
        Dim NewForm As New DelFriend
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        StatusBarPanel1.Text = "查找好友！"
        Dim NewForm As New FindFriend
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Gated by CanReadNote like the other note commands.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "查找日记！"
        Dim NewForm As New FindNote
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Gated by CanReadNote like the other note commands.
    ''' </summary>
    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "日记分组管理！"
        Dim NewForm As New NoteGroup
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        StatusBarPanel1.Text = "好友分组管理！"
        Dim NewForm As New FriendGroup
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' ClearPhoto runs first, and its return value is ignored here. PhotoFile receives every file
    ''' in the photo folder under the startup path. The list form is shown without OpenOnce, so each
    ''' click opens another list.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        StatusBarPanel1.Text = "好友照片管理！"
        ClearPhoto()
        PhotosPath = New DirectoryInfo(Application.StartupPath & "\photo\")
        Dim Start As Long
        Dim Total As Long
        PhotoFile = PhotosPath.GetFiles
        If PhotoFile.Length = 0 Then
            MsgBox("没有一张好友照片")
        Else
            ' Total is the last index on the first page, which holds at most nine photos. With 5
            ' files Total is 4; with 20 files Total is capped at 8. Start is never assigned, so
            ' the page starts at 0.
            If PhotoFile.Length < 9 Then
                Total = PhotoFile.Length - 1
            Else
                Total = 8
            End If
            Dim NewForm As New PhotoList(Start, Total)
            NewForm.MdiParent = Me
            NewForm.Show()
        End If
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        StatusBarPanel1.Text = "登陆帐号管理"
        Dim NewForm As New Admin
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' birthday() fills the parallel lists birthdayIds and BirthdayNames. When both are empty, only
    ''' a message is shown.
    ''' </summary>
    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        StatusBarPanel1.Text = "过生日的好友！"

        birthday()
        If birthdayIds.Count = 0 Then
            MsgBox("今天你没有同学过生日！", MsgBoxStyle.Information, "友情小筑提示！")
            StatusBarPanel1.Text = "今天没有过生日的人！"
            Exit Sub
        End If
        Dim I As Integer
        Dim NewForm As OneFriend
        Dim GroupId As Long
        Dim GroupName As String
        Dim myid As Long
        Dim myname As String
        For I = 0 To birthdayIds.Count - 1
            myid = birthdayIds(I)
            myname = BirthdayNames(I)
            ' GetInfo loads the friend into _Friend, so groupid must be read after this call. The
            ' group text passed to OneFriend uses the same "id.name" form as the group nodes in
            ' TreeView1. Each window goes through OpenOnce, so a friend already on screen is
            ' brought forward instead.
            _Friend.GetInfo(myid)
            GroupId = _Friend.groupid
            GroupName = Logic.FriendGroup.GetInfo(GroupId)
            NewForm = New OneFriend(myid, myname, GroupId & "." & GroupName)
            If Me.OpenOnce(NewForm) = False Then
                NewForm.MdiParent = Me
                NewForm.Show()
            Else
                NewForm.Dispose()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Gated by CanReadNote; this form is built without a group.
    ''' </summary>
    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "列出最近的十篇日记！"
        Dim NewForm As New TopTenNote
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' After the password check, the selected TreeView2 node supplies the group id and name that
    ''' the top-ten list is built for.
    ''' </summary>
    Private Sub noteGroupTen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupTen.Click
        If Not Me.CanReadNote() Then Exit Sub
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        Dim NewForm As New TopTenNote(GetID(MyNode.Text), GetName(MyNode.Text))
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub



    ''' <summary>
    ''' The search uses Like with the input wrapped in "*", so it matches anywhere in the node text,
    ''' including the id prefix. For example, "3" matches "13.Wang". Characters such as ?, # and [
    ''' in the input act as Like pattern syntax. The first match is selected and its group expanded.
    ''' When nothing matches, nothing happens.
    ''' </summary>
    Private Sub mnuGroupFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupFind.Click
        Dim CheckText As String = InputBox("你要找的朋友名字：", "查找好友！")
        If CheckText = "" Then Exit Sub
        Dim TempNode As TreeNode
        ' The search covers the selected group, or the group that contains the selected entry.
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If Not MyNode.Parent Is Nothing Then MyNode = MyNode.Parent
        For Each TempNode In MyNode.Nodes
            If TempNode.Text Like "*" & CheckText & "*" Then
                MyNode.Expand()
                TreeView1.SelectedNode = TempNode
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same search as the friend search, over the notes of the selected group or of the group
    ''' containing the selected note.
    ''' </summary>
    Private Sub noteFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteFind.Click
        Dim CheckText As String = InputBox("你要找的日记标题：", "查找好友！")
        If CheckText = "" Then Exit Sub
        Dim TempNode As TreeNode
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If Not MyNode.Parent Is Nothing Then MyNode = MyNode.Parent
        For Each TempNode In MyNode.Nodes
            If TempNode.Text Like "*" & CheckText & "*" Then
                MyNode.Expand()
                TreeView2.SelectedNode = TempNode
                Exit Sub
            End If
        Next
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ' The message appears only when ClearPhoto returns True. The status text is updated either
        ' way.
        If ClearPhoto() Then
            MsgBox("无用照片已经全部删除！", MsgBoxStyle.Information, "友情小筑提示！")
        End If
        StatusBarPanel1.Text = "清空无用的照片！"
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Dim NewForm As New PhotoAlbum
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Hides the message panel and stops Timer3. It also unchecks MenuItem48 so the toggle command
    ''' stays in step with what is shown.
    ''' </summary>
    Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
        Message.Visible = False
        Timer3.Stop()
        MenuItem48.Checked = False
    End Sub

    ''' <summary>
    ''' Toggles the check mark and Timer3 together. The panel's visibility is then copied from the
    ''' new check state, so menu and panel always agree.
    ''' </summary>
    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        If MenuItem48.Checked Then
            StatusBarPanel1.Text = "不显示任务！"
            MenuItem48.Checked = False
            Timer3.Stop()
        Else
            StatusBarPanel1.Text = "显示任务！"
            MenuItem48.Checked = True
            Timer3.Start()
        End If
        Message.Visible = MenuItem48.Checked
    End Sub

#Region "树形菜单拖放"

    ''' <summary>
    ''' Collapses every root node except the one given, so during a drag only the source group stays
    ''' open. Passing Nothing collapses all groups.
    ''' </summary>
    Private Sub Collapse(ByVal Tree As TreeView, ByVal CanCollapseNode As TreeNode)
        Dim MyNode As TreeNode
        For Each MyNode In Tree.Nodes
            If MyNode IsNot CanCollapseNode Then MyNode.Collapse()
        Next
    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        Try
            ' A right press only selects the node so that context-menu commands act on it. A left
            ' press records the possible drag source. Pressing on empty space clears DropNode, so
            ' no earlier node, from either tree, is dragged.
            If (e.Button And MouseButtons.Right) = MouseButtons.Right Then
                Dim MyNode As TreeNode = TreeView1.GetNodeAt(e.X, e.Y)
                If Not MyNode Is Nothing Then
                    TreeView1.SelectedNode = MyNode
                End If
            Else
                Me.DropNode = TreeView1.GetNodeAt(e.X, e.Y)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only while the left button is held and MouseDown recorded a node. Dragging a group
    ''' header clears CanMove, so only entry nodes can be moved. A new Cursor is created from a
    ''' relative path on each move event, so the file is looked up relative to the current working
    ''' directory.
    ''' </summary>
    Private Sub TreeView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseMove
        Try
            If (e.Button And MouseButtons.Left) = MouseButtons.Left Then

                If Not Me.DropNode Is Nothing Then
                    If Me.ClickIsGroup(Me.DropNode, TreeView1) Then
                        Me.CanMove = False
                        Exit Sub
                    End If
                    Me.CanMove = True
                    Me.Collapse(TreeView1, Me.DropNode.Parent)
                    Me.Cursor = New System.Windows.Forms.Cursor("cursor\move.cur")
                    ' Selection follows the pointer over nodes during the drag (over empty space the
                    ' last one stays), and MouseUp reads it back as the destination.
                    If Not Me.TreeView1.GetNodeAt(e.X, e.Y) Is Nothing Then Me.TreeView1.SelectedNode = Me.TreeView1.GetNodeAt(e.X, e.Y)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' CanMove is cleared first, so one drag produces at most one move even if a later step throws.
    ''' Every exception in this handler is swallowed.
    ''' </summary>
    Private Sub TreeView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseUp
        Try
            If Not Me.CanMove Then Exit Sub
            Me.CanMove = False
            Dim DestinNode As TreeNode = Me.TreeView1.SelectedNode
            Me.Cursor = New System.Windows.Forms.Cursor("cursor\arrow_m.cur")
            ' The destination must be a group header. Releasing over an entry node, or over the
            ' source's own group, leaves the data and the tree unchanged.
            If Not Me.ClickIsGroup(DestinNode, TreeView1) Then Exit Sub
            If DestinNode Is DropNode.Parent Then Exit Sub
            ' The database move happens before the tree changes. Dragging "12.x" from group "1.a"
            ' to group "3.b" calls MoveToGroup(12, 3).
            _Friend.MoveToGroup(GetID(Me.DropNode.Text), GetID(DestinNode.Text))
            ' A copy of the node is added under the destination and the original is then removed
            ' from its old group. After that, DropNode is cleared so a stray MouseUp cannot repeat
            ' the move.
            Dim NewNode As TreeNode = Me.DropNode.Clone
            DestinNode.Nodes.Add(NewNode)
            DestinNode.Expand()
            Me.DropNode.Parent.Nodes.Remove(Me.DropNode)
            Me.DropNode.Collapse()
            Me.DropNode = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' TreeView2 counterpart of TreeView1_MouseDown: a right press selects the node for the context
    ''' menu, and any other press records the drag source or clears it.
    ''' </summary>
    Private Sub TreeView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView2.MouseDown
        Try
            If (e.Button And MouseButtons.Right) = MouseButtons.Right Then
                Dim MyNode As TreeNode = TreeView2.GetNodeAt(e.X, e.Y)
                If Not MyNode Is Nothing Then
                    TreeView2.SelectedNode = MyNode
                End If
            Else
                Me.DropNode = TreeView2.GetNodeAt(e.X, e.Y)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' TreeView2 counterpart of the friend drag: group headers cannot be dragged, other groups
    ''' collapse, and the selection follows the pointer to mark the destination.
    ''' </summary>
    Private Sub TreeView2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView2.MouseMove
        Try
            If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
                If Not Me.DropNode Is Nothing Then

                    If Me.ClickIsGroup(Me.DropNode, TreeView2) Then
                        Me.CanMove = False
                        Exit Sub
                    End If
                    Me.CanMove = True
                    Me.Collapse(TreeView2, Me.DropNode.Parent)
                    Me.Cursor = New System.Windows.Forms.Cursor("cursor\move.cur")
                    If Not Me.TreeView2.GetNodeAt(e.X, e.Y) Is Nothing Then Me.TreeView2.SelectedNode = Me.TreeView2.GetNodeAt(e.X, e.Y)

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same drop rules as TreeView1_MouseUp, but the move is saved through Note.MoveToGroup. For
    ''' example, note 5 dropped on group 2 calls MoveToGroup(5, 2).
    ''' </summary>
    Private Sub TreeView2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView2.MouseUp

        Try
            If Not Me.CanMove Then Exit Sub
            Me.CanMove = False
            Dim DestinNode As TreeNode = Me.TreeView2.SelectedNode
            Me.Cursor = New System.Windows.Forms.Cursor("cursor\arrow_m.cur")
            If Not Me.ClickIsGroup(DestinNode, TreeView2) Then Exit Sub
            If DestinNode Is DropNode.Parent Then Exit Sub
            Note.MoveToGroup(GetID(Me.DropNode.Text), GetID(DestinNode.Text))
            Dim NewNode As TreeNode = Me.DropNode.Clone
            DestinNode.Nodes.Add(NewNode)
            DestinNode.Expand()
            Me.DropNode.Parent.Nodes.Remove(Me.DropNode)
            Me.DropNode.Collapse()
            Me.DropNode = Nothing
        Catch ex As Exception

        End Try

    End Sub

#End Region
    ''' <summary>
    ''' Every listed owner-drawn menu item gets the same size. The width is a fixed sample string
    ''' measured in the form font, rounded, plus 100 pixels: a measured 27.6 gives 128, and 28.5
    ''' gives 128 because Math.Round rounds halves to even. The height is always MaxLength.
    ''' </summary>
    Private Sub MenuItem_MeasureItem(ByVal sender As Object, ByVal e As MeasureItemEventArgs) Handles MenuItem2.MeasureItem, MenuItem4.MeasureItem, MenuItem5.MeasureItem, MenuItem8.MeasureItem, MenuItem16.MeasureItem, MenuItem18.MeasureItem, MenuItem19.MeasureItem, MenuItem24.MeasureItem, MenuItem25.MeasureItem, MenuItem9.MeasureItem, MenuItem26.MeasureItem, MenuItem27.MeasureItem, mnuNotePassword.MeasureItem, mnuNoteCannelPassword.MeasureItem, MenuItem15.MeasureItem, MenuItem17.MeasureItem, MenuItem28.MeasureItem, MenuItem29.MeasureItem, MenuItem30.MeasureItem, MenuItem31.MeasureItem, MenuItem34.MeasureItem, MenuItem35.MeasureItem, MenuItem7.MeasureItem, MenuItem37.MeasureItem, MenuItem38.MeasureItem, MenuItem39.MeasureItem, MenuItem40.MeasureItem, MenuItem41.MeasureItem, MenuItem42.MeasureItem, MenuItem43.MeasureItem, MenuItem45.MeasureItem, MenuItem48.MeasureItem, MenuItem50.MeasureItem, MenuItem51.MeasureItem, MenuItem53.MeasureItem, MenuItem54.MeasureItem, MenuItem55.MeasureItem, MenuItem56.MeasureItem, MenuItem57.MeasureItem, MenuItem58.MeasureItem, MenuItem61.MeasureItem, MenuItem62.MeasureItem, MenuItem36.MeasureItem
        Dim TempSize As SizeF = e.Graphics.MeasureString("宋体", Me.Font)
        e.ItemHeight = MaxLength
        e.ItemWidth = Math.Round(TempSize.Width) + 100
    End Sub

End Class
