Imports Logic

''' <summary>
''' Deletes the checked friends of one group, from the database and from Main's tree.
''' </summary>
Public Class DelFriend

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lists the groups as "id.name", the same form as Main's group nodes, so GetID and FindNode
    ''' can work from the combo text. With no groups, setting index 0 throws, and the catch shows
    ''' the message.
    ''' </summary>
    Private Sub DelFriend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            Logic.FriendGroup.AllGroup()
            ComboBox1.Items.Clear()
            For i = 0 To Logic.FriendGroup.AllGroupName.Count - 1
                ComboBox1.Items.Add(Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i))
            Next
            ' Selecting the first group lists its friends through SelectedIndexChanged.
            ComboBox1.SelectedIndex = 0
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' _Friend.GetAll fills the shared AllID and AllNames lists for the group id parsed from the
    ''' combo text. The list is then rebuilt as "id.name" items, and the delete loop parses the ids
    ''' back from them. Button1 also calls this directly to refresh after deleting.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim i As Integer
            Dim item As System.Windows.Forms.ListViewItem
            Logic._Friend.GetAll(_public.GetID(Me.ComboBox1.Text))
            Me.ListView1.Items.Clear()
            For i = 0 To Logic._Friend.AllID.Count - 1
                item = New System.Windows.Forms.ListViewItem
                item.Text = Logic._Friend.AllID(i) & "." & Logic._Friend.AllNames(i)
                Me.ListView1.Items.Add(item)
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Each item's check follows the box, so clearing it unchecks them all.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            Dim lvl As System.Windows.Forms.ListViewItem
            For Each lvl In Me.ListView1.Items
                lvl.Checked = Me.CheckBox1.Checked
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Every change of this box inverts each item, so checked and unchecked items swap.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Try
            Dim lvl As System.Windows.Forms.ListViewItem
            For Each lvl In Me.ListView1.Items
                lvl.Checked = Not lvl.Checked
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Me.ListView1.CheckedItems.Count = 0 Then Exit Sub
            ' Style 52 is 48 (exclamation icon) plus 4 (Yes/No buttons).
            If MsgBox("是不是真的删除选中的" & Me.ListView1.CheckedItems.Count & "位好友！", 52, "晨风提示！") = MsgBoxResult.No Then Exit Sub
            ' Main opens this form as its MDI child, so MdiParent is the Main window that holds
            ' the friend tree.
            Dim frmMain As FriendBook.Main = Me.MdiParent
            Dim GroupNode As TreeNode = _public.FindNode(Me.ComboBox1.Text, frmMain.TreeView1)
            Dim MyNode As TreeNode
            Dim lvl As System.Windows.Forms.ListViewItem
            For Each lvl In Me.ListView1.CheckedItems
                ' The record is deleted first. The tree node is then removed only if it can be
                ' found.
                Logic._Friend.DelFriend(_public.GetID(lvl.Text))
                ' The friend's node is there only once its group has been opened in the tree.
                MyNode = _public.FindNode(lvl.Text, GroupNode)
                If Not MyNode Is Nothing Then _public.DelNode(MyNode, GroupNode)
            Next
            ' Reloads the current group so the deleted friends drop out of the list.
            ComboBox1_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
