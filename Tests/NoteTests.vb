Imports System.Reflection
Imports FriendBook
Imports Logic

''' <summary>
''' Drives the note windows that Main opens: moving a note to another group, deleting checked notes,
''' finding by title or body, the recent-ten list, and refusing an empty search. Notes are written
''' straight through the Logic module. A group node is filled by calling Main's private loader
''' through reflection, so each test starts from a known tree without clicking through it. Each
''' window is taken as Main's only MDI child of its type.
''' </summary>
Public Class NoteTests
    Inherits UiTest

    ' Writes notes (title, body, group id) and returns their ids in order.
    Private Function Write(ByVal ParamArray notes As Object()) As Long()
        Dim ids As New List(Of Long)
        ' Arguments come in threes, so Write("a", "", 1, "b", "", 1) writes two notes into group 1
        ' and returns two ids.
        For i As Integer = 0 To notes.Length - 1 Step 3
            Answer("OK")
            Note.NewNote(notes(i), "晴", "好", notes(i + 1), notes(i + 2))
            ' Looking the note up by title gives its id as the first of AllID, so titles within
            ' one call must differ.
            Note.GetIDByTitle(notes(i))
            ids.Add(CLng(Note.AllID(0)))
        Next
        Return ids.ToArray()
    End Function

    ' Fills a group node with its notes as Main's ShowNoteInfo does.
    Private Sub Fill(ByVal m As Main, ByVal group As TreeNode)
        ' The group id is parsed from the node's text by _public.GetID and passed in with the node
        ' itself.
        GetType(Main).GetMethod("ShowNoteInfo", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, New Object() {_public.GetID(group.Text), group})
    End Sub

    Private Function Child(Of T As Form)(ByVal m As Main) As T
        Return m.MdiChildren.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub MovesNoteToAnotherGroup()
        Logic.NoteGroup.NewGroup("工作")
        Dim ids As Long() = Write("旅行", "去海边", 1)
        Dim m As Main = OpenMain()
        Fill(m, m.TreeView2.Nodes(0))
        m.TreeView2.SelectedNode = m.TreeView2.Nodes(0).Nodes(0)
        m.noteMove.PerformClick()
        Dim f As MoveNote = Child(Of MoveNote)(m)
        ' The move window opens showing the note's current group.
        Assert.Equal("1.心情日记", f.ComboBox1.Text)
        f.ComboBox1.Text = "2.工作"
        f.btnOk.PerformClick()
        Note.GetInfo(ids(0))
        Assert.Equal(2L, Note.GroupID)
        Assert.Empty(m.TreeView2.Nodes(0).Nodes)
        Assert.Equal({ids(0) & ".旅行"}, NodeTexts(m.TreeView2.Nodes(1).Nodes))
    End Sub

    <Fact>
    Public Sub DeletesTheCheckedNotes()
        Dim ids As Long() = Write("一", "", 1, "二", "", 1, "三", "", 1)
        Dim m As Main = OpenMain()
        Fill(m, m.TreeView2.Nodes(0))
        m.MenuItem37.PerformClick()
        Dim f As DelNote = Child(Of DelNote)(m)
        ' With item 1 checked and CheckBox2 ticked, the delete confirmed with Yes leaves only the
        ' second note, in the store, the tree and the window's list alike.
        f.ListView1.Items(1).Checked = True
        f.CheckBox2.Checked = True
        Answer("Yes")
        f.Button1.PerformClick()
        Note.GetAll(1)
        Assert.Equal({"二"}, Note.AllNote.Cast(Of String)())
        Assert.Equal({ids(1) & ".二"}, NodeTexts(m.TreeView2.Nodes(0).Nodes))
        Assert.Equal({ids(1) & ".二"}, f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub FindsByTitleAndByBodyAndOpensUnderItsGroup()
        Logic.NoteGroup.NewGroup("工作")
        Dim ids As Long() = Write("旅行", "去海边", 1, "读书", "读红楼梦", 2)
        Dim m As Main = OpenMain()
        m.MenuItem38.PerformClick()
        Dim f As FindNote = Child(Of FindNote)(m)
        f.TextBox1.Text = "旅"
        f.Button1.PerformClick()
        Assert.Equal(ids(0) & ".旅行", f.ListView1.Items.Cast(Of ListViewItem)().Single().Text)
        ' Index 1 of ComboBox1 switches the search from titles to bodies, and the found note opens
        ' under its own group, not group 1.
        f.ComboBox1.SelectedIndex = 1
        f.TextBox1.Text = "红楼"
        f.Button1.PerformClick()
        f.ListView1.Items(0).Selected = True
        Raise(f.ListView1, "DoubleClick", EventArgs.Empty)
        Dim one As OneNote = Child(Of OneNote)(m)
        Assert.Equal(ids(1) & ".读书", one.Text)
        Assert.Equal("2.工作", one.cmbGroup.Text)
    End Sub

    <Fact>
    Public Sub RefusesEmptySearchText()
        Write("旅行", "去海边", 1)
        Dim m As Main = OpenMain()
        m.MenuItem38.PerformClick()
        Dim f As FindNote = Child(Of FindNote)(m)
        ' A search text that is only a space counts as empty.
        f.TextBox1.Text = " "
        Answer("OK")
        f.Button1.PerformClick()
        Assert.Equal("请输入要查找的内容！", Shown.Last())
        Assert.Empty(f.ListView1.Items)
    End Sub

    <Fact>
    Public Sub TopTenOpensEachNoteUnderItsOwnGroup()
        Logic.NoteGroup.NewGroup("工作")
        Dim ids As Long() = Write("旅行", "去海边", 1, "读书", "读红楼梦", 2)
        Dim m As Main = OpenMain()
        m.MenuItem45.PerformClick()
        Dim f As TopTenNote = Child(Of TopTenNote)(m)
        For Each n As TreeNode In f.TreeView1.Nodes
            f.TreeView1.SelectedNode = n
            Raise(f.TreeView1, "DoubleClick", EventArgs.Empty)
        Next
        Dim ones As OneNote() = m.MdiChildren.OfType(Of OneNote)().ToArray()
        Assert.Equal("1.心情日记", ones.Single(Function(o) o.Text = ids(0) & ".旅行").cmbGroup.Text)
        Assert.Equal("2.工作", ones.Single(Function(o) o.Text = ids(1) & ".读书").cmbGroup.Text)
        ' One OK per saved note; saving each window keeps the group it showed.
        Answer("OK", "OK")
        For Each o As OneNote In ones
            o.btnOk.PerformClick()
        Next
        Note.GetInfo(ids(1))
        Assert.Equal(2L, Note.GroupID)
        Note.GetInfo(ids(0))
        Assert.Equal(1L, Note.GroupID)
    End Sub

End Class
