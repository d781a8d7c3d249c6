Imports FriendBook
Imports Logic

''' <summary>
''' Checks Main's first load against the fresh database's one friend group and one note group, a
''' second load without duplicates, new groups from both context menus, and the newest-ten note
''' query.
''' </summary>
Public Class StartTests
    Inherits UiTest

    <Fact>
    Public Sub MainOpensWithBothTreesAndReloadsWithoutDuplicates()
        Dim m As Main = OpenMain()
        Assert.Equal({"1.我的好友"}, NodeTexts(m.TreeView1.Nodes))
        Assert.Equal({"1.心情日记"}, NodeTexts(m.TreeView2.Nodes))
        ' A second load rebuilds both trees instead of appending to them.
        m.Main_Load(Nothing, Nothing)
        Assert.Equal({"1.我的好友"}, NodeTexts(m.TreeView1.Nodes))
        Assert.Equal({"1.心情日记"}, NodeTexts(m.TreeView2.Nodes))
        Assert.Equal("admin", m.StatusBarPanel3.Text)
        ' A second of pumped messages gives Main time to put today's task line into Message.
        Dim start As Date = Now
        While Now < start.AddSeconds(1)
            Application.DoEvents()
        End While
        Assert.Contains(m.Message.Text.Trim(), Mission.TodayMission)
        Assert.NotEqual("", m.Message.Text.Trim())
    End Sub

    <Fact>
    Public Sub NewGroupsFromTheContextMenusAreStoredAndShown()
        Dim m As Main = OpenMain()
        ' A new name is stored; the same name again is refused and No declines to retype; Nothing
        ' cancels the third prompt.
        Answer("同学", "同学", "No", Nothing)
        m.mnuGroupNew.PerformClick()
        m.mnuGroupNew.PerformClick()
        m.mnuGroupNew.PerformClick()
        Assert.Equal({"1.我的好友", "2.同学"}, NodeTexts(m.TreeView1.Nodes))
        Logic.FriendGroup.AllGroup()
        Assert.Equal(2, Logic.FriendGroup.AllGroupName.Count)
        Assert.Equal(2, _public.FriendGroupTotal)
        Answer("旅行")
        m.noteGroupNew.PerformClick()
        Assert.Equal({"1.心情日记", "2.旅行"}, NodeTexts(m.TreeView2.Nodes))
        Assert.Equal("旅行", Logic.NoteGroup.GetInfo(2))
        Assert.Equal(2, _public.NoteGroupTotal)
        Assert.Empty(Unanswered)
    End Sub

    <Fact>
    Public Sub RecentTenNotesAreTheNewestTen()
        For i As Integer = 1 To 12
            Answer("OK")
            Note.NewNote("日记" & i, "晴", "好", "正文", 1)
            ' The pause keeps creation times apart; the ten returned run newest first, from note
            ' 12 down to note 3.
            Threading.Thread.Sleep(5)
        Next
        Note.GetTenNote()
        Assert.Equal(10, Note.AllNote.Count)
        Assert.Equal("日记12", Note.AllNote(0))
        Assert.Equal("日记3", Note.AllNote(9))
    End Sub

End Class
