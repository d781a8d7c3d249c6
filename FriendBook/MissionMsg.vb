Imports Logic

''' <summary>
''' Task manager: lists the tasks, adds one, shows or hides one in the task line and deletes one.
''' Item text is "id.title"; Main reloads its task line when this window closes.
''' </summary>
Public Class MissionMsg

    ''' <summary>
    ''' Nothing runs between the base constructor and InitializeComponent, so the designer controls
    ''' exist before the Load handler fills them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub MissionMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim item As System.Windows.Forms.ListViewItem
        Try
            ' GetAll fills Mission.AllID. Each GetInfo call then loads one task into Mission's
            ' Title, Time and show members, so these must be read before the next GetInfo
            ' overwrites them.
            Mission.GetAll()
            ' Clearing first lets add, show and delete call this method again to reload the list
            ' without duplicate rows.
            Me.ListView1.Items.Clear()
            For i = 0 To Mission.AllID.Count - 1
                Mission.GetInfo(Mission.AllID(i))
                ' The item text joins the id and title with a dot, so id 7 titled "x" gives "7.x".
                ' btnShow and btnDel hand this text to _public.GetID.
                item = New System.Windows.Forms.ListViewItem(CStr(Mission.AllID(i)) & "." & Mission.Title)
                item.SubItems.Add(Mission.Time.ToShortDateString())
                ' The third column shows "是" when the task is shown in the task line and "否" when
                ' it is not.
                item.SubItems.Add(IIf(Mission.show, "是", "否"))
                Me.ListView1.Items.Add(item)
            Next
        Catch ex As System.Exception
            ' Rows added before a failure stay in the list.
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "星河提示！")
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Titles that are empty or only spaces are turned away before anything is saved.
        If Me.txtTitle.Text.Trim = "" Then
            MsgBox("请输入任务的标题！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "星河提示！")
            Exit Sub
        End If
        Mission.NewMission(Me.txtTitle.Text.Trim, Me.DateTimePicker1.Value)
        Me.txtTitle.Text = ""
        ' The list is reloaded so the new task appears.
        MissionMsg_Load(Nothing, Nothing)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Only the first selected row is used.
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim li_id As Long = _public.GetID(Me.ListView1.SelectedItems(0).Text)
        ' GetInfo loads the task's current show flag so that Update stores its opposite.
        Mission.GetInfo(li_id)
        Mission.Update(li_id, Not Mission.show)
        MissionMsg_Load(Nothing, Nothing)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        ' The task is deleted at once, with no confirmation.
        Mission.DelMission(_public.GetID(Me.ListView1.SelectedItems(0).Text))
        MissionMsg_Load(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub MissionMsg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim frmMain As FriendBook.Main
        ' The parent is taken as Main. Main's MenuItem50 sets MdiParent before showing this
        ' window.
        frmMain = Me.MdiParent
        ' Rebuilds Main so its task line shows the changed tasks.
        frmMain.Main_Load(Nothing, Nothing)
    End Sub

End Class
