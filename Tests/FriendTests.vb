Imports System.Drawing
Imports System.Reflection
Imports FriendBook
Imports Logic

''' <summary>
''' Each test drives the real Main window and its child forms, then checks both the database,
''' through the Logic classes, and the tree or form text.
''' </summary>
Public Class FriendTests
    Inherits UiTest

    ' Photos this test put into the program's photo folder, removed afterwards.
    Private ReadOnly Photos As New List(Of String)
    Private ReadOnly PhotoFolder As String = Path.Combine(Application.StartupPath, "photo")
    ''' <summary>
    ''' Field initializers run before the constructor body creates the folder, so this records
    ''' whether the folder existed beforehand, and Dispose deletes the folder only when it did not.
    ''' </summary>
    Private ReadOnly MadeFolder As Boolean = Not Directory.Exists(PhotoFolder)

    Public Sub New()
        Directory.CreateDirectory(PhotoFolder)
    End Sub

    ''' <summary>
    ''' The friend goes into group 1 with a birthday 100 days ahead; the ID returned is the first
    ''' one found for the name, so names must be unique within a test.
    ''' </summary>
    Private Function AddFriend(ByVal name As String, ByVal phone As String, Optional ByVal photo As String = "") As Long
        Answer("OK")
        _Friend.NewFriend(name, "男", Date.Today.AddDays(100), phone, "", "", "", "", "", photo, "", 1)
        _Friend.GetIdByName(name)
        Return CLng(_Friend.AllID(0))
    End Function

    Private Function NewPhoto(ByVal file As String) As String
        ' A 7-pixel-wide image lets tests recognise it by an Image.Width of 7.
        Using b As New Bitmap(7, 5)
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>Loads a group's friends into the tree with Main's own ShowFriendInfo.</summary>
    Private Function Expand(ByVal m As Main, ByVal group As String) As TreeNode
        Dim node As TreeNode = _public.FindNode(group, m.TreeView1)
        ' ShowFriendInfo is private, so it is called by reflection, with the group id parsed from
        ' the node text; "1.我的好友" gives 1.
        GetType(Main).GetMethod("ShowFriendInfo", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, New Object() {_public.GetID(group), node})
        Return node
    End Function

    Private Function Child(Of T As Form)(ByVal m As Main) As T
        ' Last picks the most recently opened child of that type.
        Return m.MdiChildren.OfType(Of T)().Last()
    End Function

    Public Overrides Sub Dispose()
        ' Photos are deleted after the base cleanup, and the folder goes only when this test
        ' created it.
        MyBase.Dispose()
        For Each p As String In Photos
            File.Delete(p)
        Next
        If MadeFolder Then Directory.Delete(PhotoFolder)
    End Sub

    <Fact>
    Public Sub MovesFriendToAnotherGroup()
        ' The new group is expected to get id 2, which the tree text "2.同学" reflects.
        Logic.FriendGroup.NewGroup("同学")
        Dim id As Long = AddFriend("张三", "123")
        Dim m As Main = OpenMain()
        Dim g1 As TreeNode = Expand(m, "1.我的好友")
        m.TreeView1.SelectedNode = g1.Nodes(0)
        m.mnuFriendMove.PerformClick()
        Dim f As MoveFriend = Child(Of MoveFriend)(m)
        Assert.Equal("1.我的好友", f.ComboBox1.Text)
        f.ComboBox1.SelectedItem = "2.同学"
        f.btnOk.PerformClick()
        _Friend.GetInfo(id)
        Assert.Equal(2L, _Friend.groupid)
        ' The move must update the database and both tree nodes: the old group's node empties and
        ' the new one holds "id.张三".
        Assert.Empty(g1.Nodes)
        Assert.Equal({id & ".张三"}, NodeTexts(_public.FindNode("2.同学", m.TreeView1).Nodes))
    End Sub

    <Fact>
    Public Sub ShowsPhotoOrTellsThereIsNone()
        Dim photo As String = "fbtest-" & Guid.NewGuid().ToString("N") & ".png"
        Photos.Add(NewPhoto(Path.Combine(PhotoFolder, photo)))
        AddFriend("张三", "1", photo)
        AddFriend("李四", "2")
        Dim m As Main = OpenMain()
        Dim g1 As TreeNode = Expand(m, "1.我的好友")
        m.TreeView1.SelectedNode = g1.Nodes(0)
        m.mnuFriendPhoto.PerformClick()
        ' A width of 7 proves that the picture shown is the one made by NewPhoto.
        Assert.Equal(7, Child(Of OnePhoto)(m).PictureBox1.Image.Width)
        Answer("OK")
        m.TreeView1.SelectedNode = g1.Nodes(1)
        m.mnuFriendPhoto.PerformClick()
        Assert.Equal("[李四]的照片", Child(Of OnePhoto)(m).Text)
        ' For a friend without a photo, the window still opens with its title, but with no image
        ' and one message.
        Assert.Null(Child(Of OnePhoto)(m).PictureBox1.Image)
        Assert.Equal("[李四]还没有照片！", Shown.Last())
    End Sub

    <Fact>
    Public Sub PhotoPagesReplaceEachOther()
        For i As Integer = 0 To 9
            Dim photo As String = "fbtest-" & Guid.NewGuid().ToString("N") & ".png"
            Photos.Add(NewPhoto(Path.Combine(PhotoFolder, photo)))
            AddFriend("友" & i, i.ToString(), photo)
        Next
        Dim m As Main = OpenMain()
        m.MenuItem7.PerformClick()
        Child(Of PhotoList)(m).btnNext.PerformClick()
        ' The label [9--9] after Next and [0--8] after Previous imply pages of nine photos out of
        ' ten; a one-element result shows that each page replaced the last window instead of
        ' adding one.
        Assert.Equal({"好友照片从[9--9]张"}, m.MdiChildren.OfType(Of PhotoList)().Select(Function(f) f.Text))
        Child(Of PhotoList)(m).btnPrevious.PerformClick()
        Assert.Equal({"好友照片从[0--8]张"}, m.MdiChildren.OfType(Of PhotoList)().Select(Function(f) f.Text))
    End Sub

    <Fact>
    Public Sub BatchDeletesCheckedFriends()
        AddFriend("甲", "1")
        Dim id As Long = AddFriend("乙", "2")
        AddFriend("丙", "3")
        Dim m As Main = OpenMain()
        Dim g1 As TreeNode = Expand(m, "1.我的好友")
        m.MenuItem39.PerformClick()
        Dim f As DelFriend = Child(Of DelFriend)(m)
        f.ListView1.Items(1).Checked = True
        ' With 乙 ticked by hand, checking CheckBox2 leaves 乙 as the only survivor, so the other
        ' two are the ones deleted from the database, the tree and the list.
        f.CheckBox2.Checked = True
        Answer("Yes")
        f.Button1.PerformClick()
        _Friend.GetAll(1)
        Assert.Equal({id.ToString()}, _Friend.AllID.Cast(Of String)())
        Assert.Equal({id & ".乙"}, NodeTexts(g1.Nodes))
        Assert.Equal(1, f.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub FindsByPhoneAndNamePartAndOpensResult()
        Dim id As Long = AddFriend("王小明", "13800001111")
        AddFriend("李四", "02055501111")
        Dim m As Main = OpenMain()
        m.MenuItem40.PerformClick()
        Dim f As FindFriend = Child(Of FindFriend)(m)
        ' Index 2 searches the phone, where "138" matches only the first friend; index 0 searches
        ' part of the name.
        f.ComboBox1.SelectedIndex = 2
        f.TextBox1.Text = "138"
        f.Button1.PerformClick()
        Assert.Equal({id & ".王小明"}, f.ListBox1.Items.Cast(Of String)())
        f.ComboBox1.SelectedIndex = 0
        f.TextBox1.Text = "小"
        f.Button1.PerformClick()
        Assert.Equal({id & ".王小明"}, f.ListBox1.Items.Cast(Of String)())
        f.ListBox1.SelectedIndex = 0
        ' Double-clicking the result opens OneFriend titled with the list text, "id.name".
        Raise(f.ListBox1, "DoubleClick", EventArgs.Empty)
        Assert.Equal(id & ".王小明", Child(Of OneFriend)(m).Text)
    End Sub

    <Fact>
    Public Sub FindRefusesEmptyText()
        Dim m As Main = OpenMain()
        m.MenuItem40.PerformClick()
        Dim f As FindFriend = Child(Of FindFriend)(m)
        Answer("OK")
        ' A single space counts as empty, so the search shows exactly one message.
        f.TextBox1.Text = " "
        f.Button1.PerformClick()
        Assert.Equal({"请输入要查找的内容！"}, Shown)
    End Sub

    <Fact>
    Public Sub OneFriendShowsPhotoThatNewFriendCopied()
        Dim m As Main = OpenMain()
        m.MenuItem19.PerformClick()
        Dim nf As NewFriend = Child(Of NewFriend)(m)
        nf.txtName.Text = "赵六"
        nf.cmbSex.Text = "男"
        nf.cmbGroup.Text = "1.我的好友"
        nf.txtBirthday.Text = Date.Today.AddDays(100).ToString("yyyy-MM-dd")
        nf.txtWeb.Text = "https://localhost/"
        ' As if chosen in the photo dialog.
        GetType(NewFriend).GetField("Path", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(nf, NewPhoto(Path.Combine(DataFolder, "p.png")))
        Answer("OK")
        nf.btnOk.PerformClick()
        _Friend.GetIdByName("赵六")
        Dim id As Long = CLng(_Friend.AllID(0))
        ' NewFriend is expected to copy the photo into the photo folder as "id.name.png", so that
        ' file is added for cleanup.
        Photos.Add(Path.Combine(PhotoFolder, id & ".赵六.png"))
        m.TreeView1.SelectedNode = Expand(m, "1.我的好友").Nodes(0)
        m.mnuFriendShow.PerformClick()
        Dim f As OneFriend = Child(Of OneFriend)(m)
        Assert.Equal(7, f.photo.Image.Width)
        ' From the photo page, a new photo that cannot be copied (no photo folder): the box paints
        ' while the dialog is open and afterwards. The failure is the one message, left unanswered
        ' (a paint of a released picture would also bring up the exit question).
        f.TabControl1.SelectedIndex = 1
        ' Moving the folder away makes the copy fail; it is moved back before the assertions so
        ' that Dispose finds it.
        Directory.Move(PhotoFolder, PhotoFolder & "-away")
        Pick(f.OpenFileDialog1, DataFolder, "p.png")
        f.MenuItem1.PerformClick()
        Directory.Move(PhotoFolder & "-away", PhotoFolder)
        Assert.True(f.photo.Image.Width > 0)
        Assert.Equal(1, Unanswered.Count)
        ' A secure homepage gets no second prefix. Nothing here opens it, which is told.
        Answer("OK")
        f.btnGoToWeb.PerformClick()
        Assert.Equal("https://localhost/", f.txtWeb.Text)
        Assert.Equal(1, Unanswered.Count)
    End Sub

End Class
