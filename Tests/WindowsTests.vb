Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Reflection
Imports FriendBook
Imports Logic

''' <summary>
''' Opens the account, task, album and picture-conversion windows from Main's menus and checks what
''' each window shows and what it leaves in the stores or on disk. Picture files are made on the fly
''' with Bitmap.Save in the test's temporary folder. The album test adds a folder under the
''' program's album root and removes only what it created.
''' </summary>
Public Class WindowsTests
    Inherits UiTest

    Private Function Child(Of T As Form)(ByVal m As Main) As T
        Return m.MdiChildren.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub AddsRenamesDeletesAccountsAndRefusesEmptyName()
        Dim m As Main = OpenMain()
        m.MenuItem18.PerformClick()
        Dim frm As Admin = Child(Of Admin)(m)
        frm.txtUserName.Text = "tom"
        frm.txtPassword.Text = "cat"
        frm.btnAdd.PerformClick()
        ' The new account signs in, and no stored password equals the plain one.
        Assert.True(UserInfo.Verify("tom", "cat"))
        UserInfo.GetAll()
        Assert.DoesNotContain("cat", UserInfo.AllPwd.ToArray())
        ' Renaming item 1 keeps its password and updates the list row.
        frm.ListView1.Items(1).Selected = True
        frm.txtUserName.Text = "jerry"
        frm.btnMod.PerformClick()
        Assert.True(UserInfo.Verify("jerry", "cat"))
        Assert.Equal("jerry", frm.ListView1.Items(1).Text)
        frm.ListView1.Items(1).Selected = True
        ' Yes confirms the delete and OK closes the report; a blank name is then refused with a
        ' message.
        Answer("Yes", "OK")
        frm.btnDel.PerformClick()
        frm.txtUserName.Text = " "
        frm.btnAdd.PerformClick()
        UserInfo.GetAll()
        Assert.Equal({"admin"}, UserInfo.AllUser.ToArray())
        Assert.Equal(1, frm.ListView1.Items.Count)
        Assert.Equal("请输入用户名！", Shown(Shown.Count - 1))
        Assert.Empty(Unanswered)
    End Sub

    <Fact>
    Public Sub TodaysTaskReachesTaskLineThenIsHiddenAndDeleted()
        Dim m As Main = OpenMain()
        m.MenuItem50.PerformClick()
        Dim frm As MissionMsg = Child(Of MissionMsg)(m)
        Answer("OK", "OK")
        frm.btnAdd.PerformClick()
        Assert.Equal("请输入任务的标题！", Shown(0))
        frm.txtTitle.Text = "买书"
        frm.DateTimePicker1.Value = Now
        frm.btnAdd.PerformClick()
        frm.btnClose.PerformClick()
        ' StrTitle is private, so reflection reads the task line that Main built from today's
        ' task.
        Dim line As String = GetType(Main).GetField("StrTitle", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m)
        Assert.Equal("你今天有以下任务：[买书]---别忘记了把任务做完呀完", line)

        m.MenuItem49.PerformClick()
        frm = Child(Of MissionMsg)(m)
        frm.ListView1.Items(0).Selected = True
        Answer("OK", "OK")
        ' btnShow marks the task as not shown, after which TodayMission reports no task for today.
        frm.btnShow.PerformClick()
        Assert.Equal("否", frm.ListView1.Items(0).SubItems(2).Text)
        Assert.Equal("呵呵今天没有任何的任务完", Mission.TodayMission())
        frm.ListView1.Items(0).Selected = True
        frm.btnDel.PerformClick()
        Mission.GetAll()
        Assert.Empty(Mission.AllID)
        Assert.Empty(frm.ListView1.Items)
        Assert.Empty(Unanswered)
    End Sub

    <Fact>
    Public Sub AlbumListsPicturesOfAnyCaseAndImportsPastANameAlreadyThere()
        Dim root As String = Path.Combine(Application.StartupPath, "孤心夜雪电子相册")
        ' The album root is removed at the end only if this test created it; otherwise just the
        ' test folder goes.
        Dim madeRoot As Boolean = Not Directory.Exists(root)
        Dim folder As String = Path.Combine(root, "fbtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            ' One picture goes in the album folder, and two go outside it: one with the same name
            ' and one new, with upper- and lower-case extensions.
            For Each name As String In {Path.Combine(folder, "a.JPG"), Path.Combine(DataFolder, "a.JPG"), Path.Combine(DataFolder, "b.jpg")}
                Using bmp As New Bitmap(8, 8)
                    bmp.Save(name, ImageFormat.Jpeg)
                End Using
            Next
            Dim m As Main = OpenMain()
            m.MenuItem21.PerformClick()
            Dim frm As PhotoAlbum = Child(Of PhotoAlbum)(m)
            frm.TreeView2.SelectedNode = frm.TreeView2.Nodes(0)
            Raise(frm.TreeView2, "DoubleClick", EventArgs.Empty)
            frm.TreeView2.SelectedNode = frm.TreeView2.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = Path.GetFileName(folder))
            Raise(frm.TreeView2, "DoubleClick", EventArgs.Empty)
            ' Only the album picture is listed, despite its upper-case extension.
            Assert.Equal({"a.JPG"}, frm.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            ' a.JPG is there already: it is reported, and b.jpg is still copied.
            Pick(frm.OpenFileDialog1, DataFolder, """a.JPG"" ""b.jpg""")
            ' The single OK answers that report; the dialog pump types Pick's names into the file
            ' dialog.
            Answer("OK")
            frm.MenuItem8.PerformClick()
            Assert.True(File.Exists(Path.Combine(folder, "b.jpg")))
            Assert.Empty(Unanswered)
        Finally
            Directory.Delete(If(madeRoot, root, folder), True)
        End Try
    End Sub

    <Fact>
    Public Sub ConvertsPicturesToTwoFormatsAndReportsANonPicture()
        Dim png As String = Path.Combine(DataFolder, "a.png")
        Dim txt As String = Path.Combine(DataFolder, "b.txt")
        Using bmp As New Bitmap(8, 8)
            bmp.Save(png, ImageFormat.Png)
        End Using
        File.WriteAllText(txt, "not a picture")
        Dim m As Main = OpenMain()
        m.MenuItem61.PerformClick()
        Dim frm As ChangeExtension = Child(Of ChangeExtension)(m)
        Answer("OK", "OK", "OK")
        frm.cmbFormat.Text = "jpg"
        ' ConvertFiles returns how many pictures it wrote; each run also shows a count message, so
        ' each needs an OK.
        Assert.Equal(1, frm.ConvertFiles({png}))
        frm.cmbFormat.Text = "gif"
        ' The text file is reported and skipped while the picture is still converted, and no gif
        ' is made for the text file.
        Assert.Equal(1, frm.ConvertFiles({txt, png}))
        Using jpg As Image = Image.FromFile(Path.Combine(DataFolder, "a.jpg")), gif As Image = Image.FromFile(Path.Combine(DataFolder, "a.gif"))
            Assert.Equal(ImageFormat.Jpeg.Guid, jpg.RawFormat.Guid)
            Assert.Equal(ImageFormat.Gif.Guid, gif.RawFormat.Guid)
        End Using
        Assert.Equal({"共转换了1张图片！", "[" & txt & "]不是可以转换的图片！", "共转换了1张图片！"}, Shown.ToArray())
        Assert.False(File.Exists(Path.Combine(DataFolder, "b.gif")))
    End Sub

End Class
