Imports FriendBook
Imports Logic

''' <summary>
''' Exercises the main window: its friend and note trees, their context menus and group commands,
''' the note password, the window menu, backup and restore, the clock, the lock and the toolbar.
''' Each test seeds the fresh database through the Logic modules, opens Main, and queues the answers
''' for every dialog the next step raises. It then clicks menu items or raises the controls'
''' protected event methods. Assertions read the trees, the stores, and the Shown and Unanswered
''' lists that the dialog pump fills.
''' </summary>
Public Class MainTests
    Inherits UiTest

    ' Each test that leaves through Application.Exit calls DoEvents after it: the quit message
    ' it posts would otherwise end the next test's first message box at once.
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        ' Polls with messages pumped, so timers and the dialog pump keep running, and stops after
        ' five seconds instead of hanging; the caller's assertion then fails.
        Dim limit As DateTime = Now.AddSeconds(5)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function Children(ByVal m As Main) As List(Of String)
        Return m.MdiChildren.Select(Function(f) f.Text).ToList()
    End Function

    ' Logic reports each new entry in a message box; the setup answers it and forgets it.
    Private Sub AddFriend(ByVal name As String, ByVal birthday As Date, ByVal group As Long)
        Answer("OK")
        _Friend.NewFriend(name, "男", birthday, "", "", "", "", "", "", "", "", group)
        Shown.Clear()
    End Sub

    Private Sub AddNote(ByVal title As String)
        Answer("OK")
        ' Notes written here all go to group 1; a test that needs another group calls Note.NewNote
        ' itself.
        Note.NewNote(title, "晴", "好", "正文", 1)
        Shown.Clear()
    End Sub

    <Fact>
    Public Sub DoubleClickShowsEntriesAndOpensThemBehindTheNotePassword()
        AddFriend("张三", Today.AddDays(40), 1)
        AddNote("日记一")
        Logic.NotePassword.Update("pw")
        Dim m As Main = OpenMain()
        ' A group shows its entries only after a double-click; the entry is then double-clicked
        ' and opens as a window captioned like its node.
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(0)
        Raise(m.TreeView1, "DoubleClick", EventArgs.Empty)
        Assert.Equal({"1.张三"}, NodeTexts(m.TreeView1.Nodes(0).Nodes))
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(0).Nodes(0)
        Raise(m.TreeView1, "DoubleClick", EventArgs.Empty)
        Assert.Contains("1.张三", Children(m))
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(0)
        ' A wrong password, then OK for the refusal: noteGroupTen opens no TopTenNote.
        Answer("bad", "OK")
        m.noteGroupTen.PerformClick()
        Assert.Empty(m.MdiChildren.OfType(Of TopTenNote)())
        Answer("bad", "OK")
        Raise(m.TreeView2, "DoubleClick", EventArgs.Empty)
        Assert.Empty(m.TreeView2.Nodes(0).Nodes)
        Assert.Contains("密码错误！您无权查看心情日记", Shown)
        ' With the right password only the prompt appears, and the group fills with its note for
        ' noteShow to open.
        Answer("pw")
        Raise(m.TreeView2, "DoubleClick", EventArgs.Empty)
        Assert.Equal({"1.日记一"}, NodeTexts(m.TreeView2.Nodes(0).Nodes))
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(0).Nodes(0)
        m.noteShow.PerformClick()
        Assert.Contains("1.日记一", Children(m))
    End Sub

    ' Drags a node (Nothing: empty space at the tree's foot) with the left button up onto a group
    ' in small steps, as a hand moves.
    Private Shared Sub Drag(ByVal tree As TreeView, ByVal node As TreeNode, ByVal group As TreeNode)
        ' For Nothing, the press starts at the group's left edge plus 5, five pixels above the
        ' bottom of the tree's client area.
        Dim x As Integer = group.Bounds.X + 5
        Dim y As Integer = tree.ClientSize.Height - 5
        If node IsNot Nothing Then x = node.Bounds.X + 5 : y = node.Bounds.Y + node.Bounds.Height \ 2
        Dim target As Integer = group.Bounds.Y + group.Bounds.Height \ 2
        Raise(tree, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        ' Step -3 runs only upward, so the group must lie above the start. From 50 to a target of
        ' 28 the moves are 50, 47 and on down to 29, and the move after the loop lands exactly on
        ' 28.
        For at As Integer = y To target Step -3
            Raise(tree, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, at, 0))
        Next
        Raise(tree, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, target, 0))
        Raise(tree, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, target, 0))
    End Sub

    <Fact>
    Public Sub DraggingAnEntryUpOntoAnOpenGroupMovesIt()
        Logic.FriendGroup.NewGroup("同学")
        Logic.NoteGroup.NewGroup("旅行")
        AddFriend("张三", Today.AddDays(40), 1)
        AddFriend("李四", Today.AddDays(40), 1)
        AddFriend("王五", Today.AddDays(40), 2)
        AddNote("日记一")
        AddNote("日记二")
        Answer("OK")
        Note.NewNote("日记三", "晴", "好", "正文", 2)
        Dim m As Main = OpenMain()
        ' In each tree every group is filled and the tree is expanded so child nodes have bounds;
        ' then group 2's first entry is dragged up onto group 1.
        For Each tree As TreeView In {m.TreeView1, m.TreeView2}
            For Each group As TreeNode In tree.Nodes
                tree.SelectedNode = group
                Raise(tree, "DoubleClick", EventArgs.Empty)
            Next
            tree.ExpandAll()
            Drag(tree, tree.Nodes(1).Nodes(0), tree.Nodes(0))
        Next
        Assert.Equal({"1.张三", "2.李四", "3.王五"}, NodeTexts(m.TreeView1.Nodes(0).Nodes))
        _Friend.GetInfo(3)
        Assert.Equal(1L, _Friend.groupid)
        ' The texts are sorted first, so where the moved note lands among its new siblings is not
        ' checked.
        Assert.Equal({"1.日记一", "2.日记二", "3.日记三"}, NodeTexts(m.TreeView2.Nodes(0).Nodes).OrderBy(Function(t) t))
        Note.GetInfo(3)
        Assert.Equal(1L, Note.GroupID)
        ' No drag raised the exit question that ToolBarButton26 shows.
        Assert.DoesNotContain("您是否真的退出联系册！", Shown)
        ' After a click on a note, a drag from empty space in the friend tree moves nothing.
        Dim n3 As TreeNode = m.TreeView2.Nodes(0).Nodes(2)
        Raise(m.TreeView2, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, n3.Bounds.X + 5, n3.Bounds.Y + 2, 0))
        Raise(m.TreeView2, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, n3.Bounds.X + 5, n3.Bounds.Y + 2, 0))
        Drag(m.TreeView1, Nothing, m.TreeView1.Nodes(1))
        ' Friend 3 stays in group 1, the note tree keeps all three notes, and the friend tree's
        ' group 2 stays empty.
        _Friend.GetInfo(3)
        Assert.Equal(1L, _Friend.groupid)
        Assert.Equal(3, m.TreeView2.Nodes(0).Nodes.Count)
        Assert.Empty(m.TreeView1.Nodes(1).Nodes)
    End Sub

    <Fact>
    Public Sub GroupFindSearchesTheSelectedGroupOrTheEntrysGroup()
        ' Both friends and both notes sit in group 1, and each search text matches a single entry.
        AddFriend("张三", Today.AddDays(40), 1)
        AddFriend("李四", Today.AddDays(40), 1)
        AddNote("日记一")
        AddNote("游记")
        Dim m As Main = OpenMain()
        For Each tree As TreeView In {m.TreeView1, m.TreeView2}
            tree.SelectedNode = tree.Nodes(0)
            Raise(tree, "DoubleClick", EventArgs.Empty)
            tree.SelectedNode = tree.Nodes(0)
        Next
        Answer("李")
        m.mnuGroupFind.PerformClick()
        Assert.Equal("2.李四", m.TreeView1.SelectedNode.Text)
        Answer("游")
        m.noteFind.PerformClick()
        Assert.Equal("2.游记", m.TreeView2.SelectedNode.Text)
        ' The friend tree now has an entry selected, so this search covers that entry's group and
        ' still finds friend 1.
        Answer("张")
        m.mnuGroupFind.PerformClick()
        Assert.Equal("1.张三", m.TreeView1.SelectedNode.Text)
    End Sub

    <Fact>
    Public Sub ContextMenusOfferGroupOrEntryCommandsAndKeepGroupOne()
        AddFriend("张三", Today.AddDays(40), 1)
        Logic.NoteGroup.NewGroup("旅行")
        Dim m As Main = OpenMain()
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(0)
        Raise(m.TreeView1, "DoubleClick", EventArgs.Empty)
        ' Raising Popup lets the menu fit its items to the selection without being shown.
        Raise(m.ContextMenu1, "Popup", EventArgs.Empty)
        Assert.True(m.mnuGroupTotal.Visible And Not m.mnuFriendShow.Visible And Not m.mnuFriendMove.Visible)
        Assert.False(m.mnuGroupDel.Enabled Or m.mnuGroupUpdate.Enabled)
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(0).Nodes(0)
        Raise(m.ContextMenu1, "Popup", EventArgs.Empty)
        Assert.True(m.mnuFriendShow.Visible And m.MnuFriendDel.Visible And Not m.mnuGroupDel.Visible And Not m.mnuGroupNew.Visible)
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(1)
        Raise(m.ContextMenu2, "Popup", EventArgs.Empty)
        Assert.True(m.noteGroupDel.Visible And m.noteGroupDel.Enabled And Not m.noteShow.Visible)
    End Sub

    <Fact>
    Public Sub GroupRenameRefusesEmptyAndTakenNamesAndTheNodeFollows()
        Logic.FriendGroup.NewGroup("同学")
        Logic.FriendGroup.NewGroup("同事")
        Logic.NoteGroup.NewGroup("旅行")
        Dim m As Main = OpenMain()
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(1)
        ' An empty name ends the rename quietly; any dialog would have taken the next queued
        ' answer.
        Answer("")
        m.mnuGroupUpdate.PerformClick()
        Answer("同事", "No")
        m.mnuGroupUpdate.PerformClick()
        Assert.Equal({"已经有一个组叫同事了！是否重新输入！"}, Shown.Where(Function(s) s.StartsWith("已经")))
        Assert.Equal("2.同学", m.TreeView1.Nodes(1).Text)
        ' Yes prompts again, and the free third name renames both the node and the stored group.
        Answer("同事", "Yes", "老同学")
        m.mnuGroupUpdate.PerformClick()
        Assert.Equal("2.老同学", m.TreeView1.Nodes(1).Text)
        Assert.Equal("老同学", Logic.FriendGroup.GetInfo(2))
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(1)
        Answer("游记")
        m.noteGroupMod.PerformClick()
        Assert.Equal("2.游记", m.TreeView2.Nodes(1).Text)
        Assert.Equal("游记", Logic.NoteGroup.GetInfo(2))
        Assert.Empty(Unanswered)
    End Sub

    <Fact>
    Public Sub GroupDeleteAsksAndTakesTheEntriesWithIt()
        Logic.FriendGroup.NewGroup("同学")
        AddFriend("张三", Today.AddDays(40), 2)
        Logic.NoteGroup.NewGroup("旅行")
        Dim m As Main = OpenMain()
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(1)
        ' The group holds a friend, so each delete warns first; No keeps it.
        Answer("No")
        m.mnuGroupDel.PerformClick()
        Assert.Equal(2, m.TreeView1.Nodes.Count)
        Answer("Yes")
        m.mnuGroupDel.PerformClick()
        Assert.Equal({"1.我的好友"}, NodeTexts(m.TreeView1.Nodes))
        Assert.Equal("0", _Friend.Total().ToString())
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(1)
        Answer("Yes")
        m.noteGroupDel.PerformClick()
        Assert.Equal({"1.心情日记"}, NodeTexts(m.TreeView2.Nodes))
        Logic.NoteGroup.AllGroup()
        Assert.Equal(1, Logic.NoteGroup.AllGroupName.Count)
        ' The warning came once for each of the two attempts.
        Assert.Equal({"‘同学’组不是一个空组，如果删除其中朋友也将被删除！", "‘同学’组不是一个空组，如果删除其中朋友也将被删除！", "是不是真的删除’旅行‘组！"}, Shown)
    End Sub

    <Fact>
    Public Sub GroupCommandsOpenWindowsAndTellCounts()
        AddFriend("张三", Today.AddDays(40), 1)
        AddNote("日记一")
        Dim m As Main = OpenMain()
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(0)
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(0)
        ' Each command opens its window as an MDI child, in click order.
        m.mnuGroupFriend.PerformClick()
        m.noteGroupNote.PerformClick()
        m.mnuGroupAdmin.PerformClick()
        m.noteGroupAdmin.PerformClick()
        Assert.Equal({"添加朋友", "写日记", "好友分组管理", "日记分组管理"}, Children(m))
        Answer("OK", "OK", "OK", "OK")
        m.mnuGroupTotal.PerformClick()
        m.MenuItem35.PerformClick()
        m.noteGroupTotal.PerformClick()
        m.MenuItem34.PerformClick()
        Assert.Equal({"[我的好友]组共有1位朋友！", "您共有1位朋友！", "[心情日记]组共有1篇日记！", "您共有1篇日记！"}, Shown)
        Dim g As NoteGroup = m.MdiChildren.OfType(Of NoteGroup)().Single()
        ' Button4 closes the note group manager; reopened on its second tab, it is closed by
        ' Button6 too.
        g.Button4.PerformClick()
        Assert.True(g.IsDisposed)
        m.noteGroupAdmin.PerformClick()
        g = m.MdiChildren.OfType(Of NoteGroup)().Single()
        g.TabControl1.SelectedIndex = 1
        g.Button6.PerformClick()
        Assert.True(g.IsDisposed)
    End Sub

    <Fact>
    Public Sub NotePasswordIsSetAndCancelledBehindTheOldOne()
        Dim m As Main = OpenMain()
        ' One prompt is cancelled and the other gets a space; neither sets a password, so
        ' MenuItem13 leaves the cancel command disabled.
        Answer(Nothing, " ")
        m.mnuNotePassword.PerformClick()
        m.mnuNotePassword.PerformClick()
        m.MenuItem13.PerformClick()
        Assert.False(m.mnuNoteCannelPassword.Enabled)
        Answer("pw")
        m.mnuNotePassword.PerformClick()
        ' Kept hashed: the database does not hold the password itself.
        Dim stored As String = Logic.NotePassword.GetPassword()
        Assert.DoesNotContain("pw", stored)
        m.MenuItem13.PerformClick()
        Assert.True(m.mnuNoteCannelPassword.Enabled)
        m = OpenMain()
        ' A wrong old password is refused and the stored hash is unchanged.
        Answer("bad", "OK")
        m.mnuNoteCannelPassword.PerformClick()
        Assert.Equal(stored, Logic.NotePassword.GetPassword())
        ' The right old password and a Yes cancel it, replacing the hash with the value asserted
        ' next.
        Answer("pw", "Yes")
        m.mnuNoteCannelPassword.PerformClick()
        Assert.Equal("NOTE_MASTER_PASSWORD_PLACEHOLDER", Logic.NotePassword.GetPassword())
        m.MenuItem13.PerformClick()
        Assert.False(m.mnuNoteCannelPassword.Enabled)
    End Sub

    <Fact>
    Public Sub WindowMenuClosesLaysOutAndHidesThePanelAndExitAsksOnce()
        Dim m As Main = OpenMain()
        ' MenuItem42 and MenuItem28 open two children that MenuItem31 lays side by side: same top,
        ' different left.
        m.MenuItem42.PerformClick()
        m.MenuItem28.PerformClick()
        m.MenuItem31.PerformClick()
        Assert.Equal(m.MdiChildren(0).Top, m.MdiChildren(1).Top)
        Assert.NotEqual(m.MdiChildren(0).Left, m.MdiChildren(1).Left)
        m.MenuItem4.PerformClick()
        Assert.Equal(1, m.MdiChildren.Length)
        m.MenuItem42.PerformClick()
        m.MenuItem5.PerformClick()
        Application.DoEvents()
        Assert.Empty(m.MdiChildren)
        m.MenuItem27.PerformClick()
        Assert.False(m.Panel1.Visible Or m.Splitter1.Visible Or m.MenuItem27.Checked)
        m.MenuItem27.PerformClick()
        Assert.True(m.Panel1.Visible And m.MenuItem27.Checked)
        ' Three ways out, MenuItem2, btnShutDown and Close, each ask once, and each No keeps the
        ' form.
        Answer("No", "No", "No")
        m.MenuItem2.PerformClick()
        m.btnShutDown.PerformClick()
        m.Close()
        Assert.False(m.IsDisposed)
        ' Yes lets MenuItem2 quit once messages are pumped; four questions in all show that no way
        ' out asked twice.
        Answer("Yes")
        m.MenuItem2.PerformClick()
        Application.DoEvents()
        Assert.True(m.IsDisposed)
        Assert.Equal(4, Shown.Count)
        Assert.Empty(Unanswered)
    End Sub

    <Fact>
    Public Sub RestoreBringsBackTheLastBackup()
        ' Backup and restore work on the database file under the program folder, so the connection
        ' points there for this test, and the file and its .bak copy are deleted afterwards.
        Dim db As String = Application.StartupPath & "\database\dalnezo.dat"
        Directory.CreateDirectory(Application.StartupPath & "\database")
        File.Copy(Path.Combine(DataFolder, "dalnezo.sql"), Application.StartupPath & "\database\dalnezo.sql", True)
        UserInfo.SetConnectString("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db)
        Try
            Dim m As Main = OpenMain()
            Answer("Yes", "OK")
            m.MenuItem24.PerformClick()
            Logic.FriendGroup.NewGroup("同学")
            ' MenuItem26 reloads the trees, showing the group added after the backup.
            m.MenuItem26.PerformClick()
            Assert.Equal(2, m.TreeView1.Nodes.Count)
            Answer("Yes", "OK")
            m.MenuItem25.PerformClick()
            Assert.Equal({"1.我的好友"}, NodeTexts(m.TreeView1.Nodes))
            Assert.Equal({"数据库备份成功！", "数据库还原成功！"}, Shown.Where(Function(s) s.StartsWith("数据库")))
        Finally
            File.Delete(db)
            File.Delete(db & ".bak")
        End Try
    End Sub

    <Fact>
    Public Sub ClockRunsBirthdaysAreNamedOnceAndLockAsksForLogin()
        AddFriend("李四", Today, 1)
        ' Cleared so the birthday reminder may come up in this test.
        MessageOnce = False
        Answer("OK")
        Dim m As Main = OpenMain()
        ' Waits for the reminder and for the clock panel to leave its starting text; the panel
        ' then begins with today's date.
        WaitFor(Function() Shown.Count > 0 AndAlso m.StatusBarPanel4.Text <> "时间")
        Assert.Equal({"今天是[李四]的生日！"}, Shown)
        Assert.Equal(Now.ToString("yyyy-MM-dd"), m.StatusBarPanel4.Text.Substring(0, 10))
        ' Reloading and waiting for Timer2 to stop shows that the birthday is not named again.
        m.MenuItem26.PerformClick()
        WaitFor(Function() Not m.Timer2.Enabled)
        Assert.Equal(1, Shown.Count)
        UserInfo.NewUser("tom", "pw")
        Answer("tom/pw")
        m.btnLock.PerformClick()
        Assert.True(m.Visible)
        Assert.Equal("tom", m.StatusBarPanel3.Text)
        ' Answer(Nothing) would pass Nothing as the whole ParamArray, so a one-element array
        ' carries the Nothing that cancels this Login; Main then closes without the exit question.
        Answer(New String() {Nothing})
        m.btnLock.PerformClick()
        Application.DoEvents()
        Assert.True(m.IsDisposed)
        Assert.DoesNotContain("您是否真的退出联系册！", Shown)
    End Sub

    <Fact>
    Public Sub ToolbarButtonsDoWhatTheirTipsSay()
        Dim m As Main = OpenMain()
        Answer("newpw", "Yes")
        ' ToolBarButton3 changes the current user's password: the new one is typed, then confirmed
        ' with Yes.
        Raise(m.ToolBar1, "ButtonClick", New ToolBarButtonClickEventArgs(m.ToolBarButton3))
        Assert.True(UserInfo.Verify("admin", "newpw"))
        Raise(m.ToolBar1, "ButtonClick", New ToolBarButtonClickEventArgs(m.ToolBarButton13))
        Raise(m.ToolBar1, "ButtonClick", New ToolBarButtonClickEventArgs(m.ToolBarButton16))
        Assert.Equal({"好友分组管理", "写日记"}, Children(m))
        Answer("No")
        ' ToolBarButton26 asks the exit question; No keeps Main open.
        Raise(m.ToolBar1, "ButtonClick", New ToolBarButtonClickEventArgs(m.ToolBarButton26))
        Assert.Equal("您是否真的退出联系册！", Shown.Last())
    End Sub

End Class
