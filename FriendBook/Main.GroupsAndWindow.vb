Imports Logic

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' True while ExitPro or the lock leaves the program, so Closing does not ask again.
    Dim Leaving As Boolean = False

#Region "树形菜单"
    ''' <summary>
    ''' The path depends on what ClickIsGroup reports for the node. When it holds, the ID parsed
    ''' from the node text and the node itself go to ShowFriendInfo. Otherwise the same handler as
    ''' the context menu opens the friend window. It is passed Nothing because that handler reads
    ''' only TreeView1.SelectedNode.
    ''' </summary>
    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If ClickIsGroup(MyNode, TreeView1) Then
            ShowFriendInfo(GetID(MyNode.Text), MyNode)
        Else
            mnuFriendShow_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub TreeView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView2.DoubleClick
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        ' Unlike the friend tree, the note tree asks CanReadNote before doing anything. Refusing
        ' that check leaves the double-click without effect.
        If Not Me.CanReadNote() Then Exit Sub
        If ClickIsGroup(MyNode, TreeView2) Then
            ShowNoteInfo(GetID(MyNode.Text), MyNode)
        Else
            noteShow_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub mnuFriendShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFriendShow.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        ' GetID and GetName split the node text, and MyNode.Parent.Text supplies the text of the
        ' enclosing group node. The handler therefore expects an entry node that sits under a
        ' group node.
        Dim NewForm As New OneFriend(GetID(MyNode.Text), GetName(MyNode.Text), MyNode.Parent.Text)
        ' Each branch either shows the new window as an MDI child of Main or disposes it unshown
        ' when OpenOnce returns True. No constructed form is left undisposed and unshown.
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub noteShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteShow.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If Not Me.CanReadNote() Then Exit Sub
        ' This mirrors mnuFriendShow_Click for the note tree. The OneNote window gets the entry's
        ' ID, its name and its parent group's text.
        Dim NewForm As New OneNote(GetID(MyNode.Text), GetName(MyNode.Text), MyNode.Parent.Text)
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Group commands show on a group node (or no node), entry commands on an entry node. Group 1
    ''' can be neither renamed nor deleted, as in the group windows.
    ''' </summary>
    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        ' An empty selection counts as a group, so right-clicking with nothing selected still
        ' offers the group commands such as creating a group.
        Dim IsGroup As Boolean = MyNode Is Nothing OrElse ClickIsGroup(MyNode, TreeView1)
        Dim Item As MenuItem
        For Each Item In New MenuItem() {mnuGroupNew, mnuGroupUpdate, mnuGroupDel, mnuGroupFriend, mnuGroupTotal, mnuGroupline, mnuGroupAdmin}
            Item.Visible = IsGroup
        Next
        For Each Item In New MenuItem() {mnuFriendShow, mnuFriendPhoto, mnuFriendUpdate, MnuFriendDel, mnuGroupFind, mnuFriendMove}
            Item.Visible = Not IsGroup
        Next
        mnuGroupUpdate.Enabled = Not MyNode Is Nothing AndAlso GetID(MyNode.Text) <> 1
        mnuGroupDel.Enabled = mnuGroupUpdate.Enabled
    End Sub

    Private Sub ContextMenu2_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu2.Popup
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        Dim IsGroup As Boolean = MyNode Is Nothing OrElse ClickIsGroup(MyNode, TreeView2)
        Dim Item As MenuItem
        For Each Item In New MenuItem() {noteGroupNew, noteGroupMod, noteGroupDel, noteGroupNote, noteGroupTen, noteGroupTotal, noteGroupLine, noteGroupAdmin}
            Item.Visible = IsGroup
        Next
        For Each Item In New MenuItem() {noteShow, noteUpdate, noteDel, noteFind, noteMove}
            Item.Visible = Not IsGroup
        Next
        noteGroupMod.Enabled = Not MyNode Is Nothing AndAlso GetID(MyNode.Text) <> 1
        noteGroupDel.Enabled = noteGroupMod.Enabled
        ' Unlike the other group commands, noteGroupTen also needs an actual node. It is disabled
        ' when the menu opens over empty space.
        noteGroupTen.Enabled = Not MyNode Is Nothing
    End Sub
#End Region

#Region "组命令"
    Private Sub mnuGroupUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupUpdate.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        ' Refused and retried as the group windows' Button3 do; the node takes the new name.
        Dim ls_new As String = NewGroupName("修改’" + GetName(MyNode.Text) + "‘ 组的名字！", Logic.FriendGroup.AllGroupName, AddressOf Logic.FriendGroup.AllGroup)
        ' NewGroupName returns an empty string for Cancel, for empty input and for a declined
        ' retry after a duplicate name. All three leave the database and the tree unchanged.
        If ls_new = "" Then Exit Sub
        Logic.FriendGroup.ModGroupInfo(GetID(MyNode.Text), ls_new)
        ' The ID is kept and only the name part is replaced. The node text thus stays in the
        ' ID-dot-name form that GetID and GetName parse.
        MyNode.Text = GetID(MyNode.Text) & "." & ls_new
    End Sub

    Private Sub noteGroupMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupMod.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        ' The note password is checked before the rename prompt. Without it the note group names
        ' could be changed unseen.
        If Not Me.CanReadNote() Then Exit Sub
        ' Refused and retried as the group windows' Button3 do; the node takes the new name.
        Dim ls_new As String = NewGroupName("修改’" + GetName(MyNode.Text) + "‘ 组的名字！", Logic.NoteGroup.AllGroupName, AddressOf Logic.NoteGroup.AllGroup)
        If ls_new = "" Then Exit Sub
        Logic.NoteGroup.ModGroupInfo(GetID(MyNode.Text), ls_new)
        MyNode.Text = GetID(MyNode.Text) & "." & ls_new
    End Sub

    Private Sub mnuGroupDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupDel.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        ' Same confirmations as FriendGroup.Button2: a group with friends takes them with it.
        _Friend.GetAll(id)
        ' GetAll fills AllID for this group ID. Its count decides which of the two confirmations
        ' appears. MsgBox style 52 is Yes/No with an exclamation icon.
        If _Friend.AllID.Count > 0 Then
            If MsgBox("‘" + Name + "’组不是一个空组，如果删除其中朋友也将被删除！", 52, "无法挽回的删除！") = MsgBoxResult.No Then Exit Sub
            ' The group's friends are deleted before the group row, and only after the stronger
            ' warning is accepted.
            _Friend.DelFriendByGroup(id)
        ElseIf MsgBox("是不是真的删除’" + Name + "‘组！", 52, "晨风提示！") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Both confirmed branches reach this point. The database row goes first, then the tree
        ' node. Then the shared FriendGroupTotal counter drops by one to stay in step with the
        ' tree.
        Logic.FriendGroup.DelGroup(id)
        DelNode(MyNode, TreeView1)
        FriendGroupTotal = FriendGroupTotal - 1
    End Sub

    Private Sub noteGroupDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupDel.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If Not Me.CanReadNote() Then Exit Sub
        Dim id As Long = GetID(MyNode.Text)
        Dim Name As String = GetName(MyNode.Text)
        ' Note.GetAll fills Note.AllID for the group. A non-empty list brings the warning that its
        ' notes are deleted with it.
        Note.GetAll(id)
        If Note.AllID.Count > 0 Then
            If MsgBox("‘" & Name & "’组不是一个空组，如果删除其中日记也将被删除！", 52, "无法挽回的删除！") = MsgBoxResult.No Then Exit Sub
            Note.DelNoteByGroupid(id)
        ElseIf MsgBox("是不是真的删除’" & Name & "‘组！", 52, "日记本提示！") = MsgBoxResult.No Then
            Exit Sub
        End If
        Logic.NoteGroup.DelGroup(id)
        DelNode(MyNode, TreeView2)
        ' The note side keeps its group count in _public.NoteGroupTotal rather than in a field of
        ' Main.
        _public.NoteGroupTotal -= 1
    End Sub

    Private Sub mnuGroupFriend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupFriend.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        ' NewFriend receives the whole node text, ID and name together, not the parsed parts.
        Dim NewForm As New NewFriend(MyNode.Text)
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub noteGroupNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupNote.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If Not Me.CanReadNote() Then Exit Sub
        Dim NewForm As New newNote(MyNode.Text)
        If Me.OpenOnce(NewForm) = False Then
            NewForm.MdiParent = Me
            NewForm.Show()
        Else
            NewForm.Dispose()
        End If
    End Sub

    Private Sub mnuGroupTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupTotal.Click
        Dim MyNode As TreeNode = TreeView1.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        ' Total with a group ID counts that group alone. MenuItem35 calls it without an argument
        ' for the count over all groups.
        MsgBox("[" & GetName(MyNode.Text) & "]组共有" & _Friend.Total(GetID(MyNode.Text)) & "位朋友！", MsgBoxStyle.Information, "友情小筑提示！")
    End Sub

    Private Sub noteGroupTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupTotal.Click
        Dim MyNode As TreeNode = TreeView2.SelectedNode
        If MyNode Is Nothing Then Exit Sub
        If Not Me.CanReadNote() Then Exit Sub
        MsgBox("[" & GetName(MyNode.Text) & "]组共有" & Note.Total(GetID(MyNode.Text)) & "篇日记！", MsgBoxStyle.Information, "友情小筑提示！")
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        StatusBarPanel1.Text = "好友总数！"
        MsgBox("您共有" & _Friend.Total() & "位朋友！", MsgBoxStyle.Information, "友情小筑提示！")
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "日记总数！"
        MsgBox("您共有" & Note.Total() & "篇日记！", MsgBoxStyle.Information, "友情小筑提示！")
    End Sub

    Private Sub mnuGroupAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupAdmin.Click
        ' The context-menu command runs the main menu's friend-group administration item. The
        ' toolbar reaches the same item, so all three share one code path.
        MenuItem42.PerformClick()
    End Sub

    Private Sub noteGroupAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupAdmin.Click
        MenuItem41.PerformClick()
    End Sub
#End Region

#Region "日记密码"
    Private Sub mnuNotePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotePassword.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "设置日记访问密码！"
        ' CanReadNote trims what is typed, so the password is kept trimmed too.
        Dim Pass As String = InputBox("请输入新的访问密码：", "心情日记密码").Trim
        ' InputBox yields an empty string on Cancel, and the trim turns blank input into one too.
        ' Either way the old password stays.
        If Pass = "" Then Exit Sub
        Logic.NotePassword.Update(Pass)
    End Sub

    Private Sub mnuNoteCannelPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteCannelPassword.Click
        If Not Me.CanReadNote() Then Exit Sub
        StatusBarPanel1.Text = "取消日记访问密码！"
        If MsgBox("您是否真的取消心情日记的访问密码！", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "友情小筑提示！") = MsgBoxResult.No Then Exit Sub
        ' Cancelling stores the same literal that MenuItem13 compares against. After this the
        ' cancel command is disabled until a password is set again.
        Logic.NotePassword.Update("NOTE_MASTER_PASSWORD_PLACEHOLDER")
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click, MenuItem13.Popup
        ' This is handled on both Click and Popup, so the enabled state is recomputed each time
        ' the menu opens. It reads the stored password afresh rather than caching it.
        mnuNoteCannelPassword.Enabled = Logic.NotePassword.GetPassword <> "NOTE_MASTER_PASSWORD_PLACEHOLDER"
    End Sub
#End Region

#Region "文件与窗口"
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click, btnShutDown.Click
        ' Leaving stops Main_Closing from asking a second time while ExitPro runs. It is reset
        ' afterwards so that a later close, if the form is still open, asks again.
        Leaving = True
        ExitPro()
        Leaving = False
    End Sub

    Private Sub Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Leaving Then Exit Sub
        ' Closing is cancelled only on an explicit No. A Yes lets the form close.
        e.Cancel = MsgBox("您是否真的退出联系册！", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "晨风提示！") = MsgBoxResult.No
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Only the focused child is closed. With no child open nothing happens.
        If Not Me.ActiveMdiChild Is Nothing Then Me.ActiveMdiChild.Close()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim NewForm As Form
        ' MdiChildren returns an array built when the property is read. Closing forms inside the
        ' loop therefore does not change what is iterated.
        For Each NewForm In Me.MdiChildren
            NewForm.Close()
        Next
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        StatusBarPanel1.Text = "备份数据库！"
        BackupData()
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        StatusBarPanel1.Text = "还原数据库！"
        RestoreData()
        ' Main_Load clears and refills both trees and restarts the timers, so the window shows the
        ' restored data. Its arguments are unused, hence the Nothing values.
        Main_Load(Nothing, Nothing)
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        StatusBarPanel1.Text = "刷新！"
        ' A refresh reruns the full load. It also restarts Timer2, and MessageOnce keeps the
        ' birthday message from repeating.
        Main_Load(Nothing, Nothing)
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ' The checkmark is the only state. Panel1 and Splitter1 are shown or hidden together from
        ' it, so the splitter never stays visible without its panel.
        MenuItem27.Checked = Not MenuItem27.Checked
        Panel1.Visible = MenuItem27.Checked
        Splitter1.Visible = MenuItem27.Checked
    End Sub

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
#End Region

#Region "时钟与锁定"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' HH is the 24-hour clock. The panel text is rewritten on every tick from the current
        ' local time.
        StatusBarPanel4.Text = Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Runs once after Main_Load; MessageOnce keeps a later refresh from naming the same friends
    ''' again.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Stopping first makes each Start from Main_Load produce at most one tick's work.
        Timer2.Stop()
        ' Nothing is shown when ShowMessage is off or the message was already shown this session.
        If Not ShowMessage OrElse MessageOnce Then Exit Sub
        MessageOnce = True
        Dim Names As String = ""
        Dim Name As String
        For Each Name In BirthdayNames
            ' Each name is wrapped in brackets with no separator. Names A and B give "[A][B]".
            Names = Names & "[" & Name & "]"
        Next
        MsgBox("今天是" & Names & "的生日！", MsgBoxStyle.Information, "友情小筑提示！")
    End Sub

    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click
        ' Main is hidden while the modal Login dialog runs. OK shows it again and refreshes the
        ' user panel, since the login may be a different user.
        Me.Hide()
        Dim frmLogin As New Login
        If frmLogin.ShowDialog() = DialogResult.OK Then
            StatusBarPanel3.Text = UserName
            Me.Show()
        Else
            ' Any result other than OK ends the program. Leaving is set first so Main_Closing does
            ' not ask for confirmation.
            Leaving = True
            Application.Exit()
        End If
    End Sub
#End Region

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are told apart by their ToolTipText, so editing a tooltip silently detaches the
        ' button from its command. Unmatched text does nothing. Most cases forward to a menu item
        ' through PerformClick, so the logic stays in one place.
        Select Case e.Button.ToolTipText
            Case "修改用户密码" : UpdatePassword()
            Case "用户管理" : MenuItem18.PerformClick()
            Case "列出所有朋友照片" : MenuItem7.PerformClick()
            Case "备份数据库" : MenuItem24.PerformClick()
            Case "新朋友" : MenuItem19.PerformClick()
            Case "删除好友" : MenuItem39.PerformClick()
            Case "查找好友" : MenuItem40.PerformClick()
            Case "好友分组管理" : MenuItem42.PerformClick()
            Case "写日记" : MenuItem16.PerformClick()
            Case "删除日记" : MenuItem37.PerformClick()
            Case "查找日记" : MenuItem38.PerformClick()
            Case "日记分组管理" : MenuItem41.PerformClick()
            Case "帮助" : MenuItem15.PerformClick()
            Case "退出" : MenuItem2.PerformClick()
        End Select
    End Sub

End Class
