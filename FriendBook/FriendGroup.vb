''' <summary>
''' A window for managing friend groups, shown as an MDI child whose parent must be a
''' FriendBook.Main. On load it asks Logic.FriendGroup to refresh its parallel AllId and
''' AllGroupName lists, then shows each group as "id.name" in ListView1 and in both combo boxes.
''' Every handler reads that text back through _public.GetID and _public.GetName. Deleting or
''' renaming a group updates the data layer, then the parent's tree, then this form. Moving friends
''' takes the source group from ComboBox1, the checked friends from ListView2 and the target group
''' from ComboBox2.
''' </summary>
Public Class FriendGroup

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Group creation is left to the parent's menu handler. The form is then reloaded so the new
    ''' group appears. This assumes MdiParent is a FriendBook.Main.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmMain As FriendBook.Main
        frmMain = Me.MdiParent
        frmMain.mnuGroupNew_Click(Nothing, Nothing)
        FriendGroup_Load(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' AllGroup must run first so the shared lists are current. All three controls are cleared
    ''' before they are refilled, so calling this again never duplicates entries. Index i pairs
    ''' AllId with AllGroupName: id 3 and name "Work" give the entry "3.Work".
    ''' </summary>
    Private Sub FriendGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim item As System.Windows.Forms.ListViewItem
        Try
            Logic.FriendGroup.AllGroup()
            Me.ListView1.Items.Clear()
            Me.ComboBox1.Items.Clear()
            Me.ComboBox2.Items.Clear()

            For i = 0 To Logic.FriendGroup.AllGroupName.Count - 1
                item = New System.Windows.Forms.ListViewItem
                item.Text = Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i)
                Me.ListView1.Items.Add(item)
                Me.ComboBox1.Items.Add(Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i))
                Me.ComboBox2.Items.Add(Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i))
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected group. The group counts as non-empty when GetAll(id) leaves AllID with
    ''' any entries. In that case the stronger warning is shown and the group's friends are deleted
    ''' with it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim result As System.Windows.Forms.DialogResult
            Dim lvl As System.Windows.Forms.ListViewItem
            ' The MsgBox style 52 is YesNo plus Exclamation, so only Yes or No can come back.
            Dim li_groupId As Long
            Dim ls_groupName As String

            ' With nothing selected the handler does nothing.
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            lvl = Me.ListView1.SelectedItems.Item(0)

            li_groupId = _public.GetID(lvl.Text)
            ls_groupName = _public.GetName(lvl.Text)
            Logic._Friend.GetAll(li_groupId)
            If Logic._Friend.AllID.Count > 0 Then
                result = MsgBox("‘" + ls_groupName + "’组不是一个空组，如果删除其中朋友也将被删除！", 52, "无法挽回的删除！")
                If result = Windows.Forms.DialogResult.No Then Exit Sub
                ' Friends are removed before their group, so none are left pointing at a deleted
                ' group.
                Logic._Friend.DelFriendByGroup(li_groupId)
                Logic.FriendGroup.DelGroup(li_groupId)

                Dim frmMain As FriendBook.Main
                Dim tnd As System.Windows.Forms.TreeNode
                frmMain = Me.MdiParent
                ' The tree node is found by the same "id.name" text the list shows. The parent's
                ' tree therefore has to use that format, or no node is matched.
                tnd = _public.FindNode(lvl.Text, frmMain.TreeView1)
                _public.DelNode(tnd, frmMain.TreeView1)

                ' This shared counter is kept in step by hand on both branches.
                _public.FriendGroupTotal = _public.FriendGroupTotal - 1
            Else
                result = MsgBox("是不是真的删除’" + ls_groupName + "‘组！", 52, "晨风提示！")
                If result = Windows.Forms.DialogResult.No Then Exit Sub
                Logic.FriendGroup.DelGroup(li_groupId)

                Dim frmMain As FriendBook.Main
                Dim tnd As System.Windows.Forms.TreeNode
                frmMain = Me.MdiParent
                tnd = _public.FindNode(lvl.Text, frmMain.TreeView1)
                _public.DelNode(tnd, frmMain.TreeView1)

                _public.FriendGroupTotal = _public.FriendGroupTotal - 1
            End If
            ' Reloading after the delete removes the deleted group from the list and from both
            ' combo boxes.
            FriendGroup_Load(Nothing, Nothing)
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected group, asking again until the name is unused or the user gives up.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim lvl As System.Windows.Forms.ListViewItem
            Dim li_groupId As Long
            Dim ls_groupName As String

            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            lvl = Me.ListView1.SelectedItems.Item(0)

            li_groupId = _public.GetID(lvl.Text)
            ls_groupName = _public.GetName(lvl.Text)

            Dim ls_new As String
            Dim result As System.Windows.Forms.DialogResult

            While True
                ls_new = InputBox("请输入组的名字：", "修改’" + ls_groupName + "‘ 组的名字！")
                ' InputBox returns an empty string both on Cancel and on blank input, and either
                ' one ends the rename.
                If ls_new = "" Then Exit Sub
                ' The list is fetched again on every attempt so the duplicate check sees current
                ' names. IndexOf needs an exact match, so typing the group's own current name also
                ' counts as taken.
                Logic.FriendGroup.AllGroup()
                If Logic.FriendGroup.AllGroupName.IndexOf(ls_new) > -1 Then
                    ' Style 68 is YesNo plus Information. Yes loops back to the prompt and No
                    ' abandons the rename.
                    result = MsgBox("已经有一个组叫" + ls_new + "了！是否重新输入！", 68, "晨风提示！")
                    If result = Windows.Forms.DialogResult.No Then Exit Sub
                Else
                    Logic.FriendGroup.ModGroupInfo(li_groupId, ls_new)

                    Dim frmMain As FriendBook.Main
                    frmMain = Me.MdiParent
                    ' The parent is reloaded before this form so its tree shows the new name.
                    frmMain.Main_Load(Nothing, Nothing)
                    FriendGroup_Load(Nothing, Nothing)
                    Exit While

                End If
            End While
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            ' Delete and rename are switched off only for the item whose whole text is "1.我的好友".
            ' The same group shown with any other id or name stays editable.
            If Me.ListView1.SelectedItems(0).Text = "1.我的好友" Then
                Me.Button2.Enabled = False
                Me.Button3.Enabled = False
            Else
                Me.Button2.Enabled = True
                Me.Button3.Enabled = True
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Every friend's check mark is set to match this box.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            Dim lvl As System.Windows.Forms.ListViewItem
            For Each lvl In Me.ListView2.Items
                lvl.Checked = Me.CheckBox1.Checked
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Each friend's check mark is inverted. The box's own state is ignored, so every change
    ''' toggles all items.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Try
            Dim lvl As System.Windows.Forms.ListViewItem
            For Each lvl In Me.ListView2.Items
                If lvl.Checked Then
                    lvl.Checked = False
                Else
                    lvl.Checked = True
                End If
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the friends of the group chosen in ComboBox1 as "id.name", pairing AllID with AllNames
    ''' by index. The items are rebuilt each time, so earlier check marks are lost.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim i As Integer
            Dim item As System.Windows.Forms.ListViewItem

            Logic._Friend.GetAll(_public.GetID(Me.ComboBox1.Text))
            Me.ListView2.Items.Clear()
            For i = 0 To Logic._Friend.AllID.Count - 1
                item = New System.Windows.Forms.ListViewItem
                item.Text = Logic._Friend.AllID(i) & "." & Logic._Friend.AllNames(i)
                Me.ListView2.Items.Add(item)
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' Equal combo texts mean the source and target are the same group, so nothing is
            ' moved.
            If Me.ComboBox1.Text = Me.ComboBox2.Text Then Exit Sub
            Dim lvl As System.Windows.Forms.ListViewItem
            For Each lvl In Me.ListView2.Items
                If (lvl.Checked) Then
                    Logic._Friend.MoveToGroup(_public.GetID(lvl.Text), _public.GetID(Me.ComboBox2.Text))
                End If
            Next
            ' The source group is reloaded so the moved friends drop out of ListView2.
            ComboBox1_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' The parent is reloaded on close so its tree reflects any moves made in this window.
    ''' </summary>
    Private Sub FriendGroup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim frmMain As FriendBook.Main
        frmMain = Me.MdiParent
        frmMain.Main_Load(Nothing, Nothing)
    End Sub

End Class
