' Manages diary groups in an MDI child form: listing, adding, renaming and deleting groups, and
' moving checked notes from one group to another. The load handler fills a list view and two combo
' boxes with 'id.name' strings from Logic.NoteGroup, and later handlers pass that text to GetID to
' get ids back. Each change goes through the Logic classes and is followed by a reload of this
' form. Renaming and closing also rerun the parent Main form's load handler. Logic.NoteGroup and
' Logic.Note keep their results in shared lists, so handlers refresh those lists with AllGroup or
' GetAll just before reading them.
Partial Class NoteGroup

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器需要此调用。
        InitializeComponent()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the parent Main form create the group, then reloads this form so the new group shows in
    ''' the list and both combo boxes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim m As Main = Me.MdiParent
        m.noteGroupNew_Click(Nothing, Nothing)
        Call NoteGroup_Load(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds all three controls from scratch. AllGroup refreshes AllId and AllGroupName, which
    ''' are read as parallel lists by index, so a group with id 3 named Work appears as '3.Work' in
    ''' each control. Clearing first keeps repeated calls from duplicating entries.
    ''' </summary>
    Private Sub NoteGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim item As ListViewItem
        Try
            Logic.NoteGroup.AllGroup()
            Me.ListView1.Items.Clear()
            Me.ComboBox1.Items.Clear()
            Me.ComboBox2.Items.Clear()
            For i = 0 To Logic.NoteGroup.AllGroupName.Count - 1
                item = New ListViewItem
                item.Text = Logic.NoteGroup.AllId(i) & "." & Logic.NoteGroup.AllGroupName(i)
                Me.ListView1.Items.Add(item)
                Me.ComboBox1.Items.Add(Logic.NoteGroup.AllId(i) & "." & Logic.NoteGroup.AllGroupName(i))
                Me.ComboBox2.Items.Add(Logic.NoteGroup.AllId(i) & "." & Logic.NoteGroup.AllGroupName(i))
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            Dim item As ListViewItem = Me.ListView1.SelectedItems(0)
            Dim Id As Long = GetID(item.Text)
            Dim GroupName As String = GetName(item.Text)
            ' GetAll fills Logic.Note.AllID for this group, and a non-empty list means deleting
            ' the group also deletes its notes. Style 52 is YesNo (4) plus Exclamation (48).
            Logic.Note.GetAll(Id)
            If Logic.Note.AllID.Count > 0 Then
                If MsgBox("‘" & GroupName & "’组不是一个空组，如果删除其中日记也将被删除！", 52, "无法挽回的删除！") = MsgBoxResult.No Then Exit Sub
                ' The group's notes are removed before the group itself. The matching node, found
                ' by the same 'id.name' text, is then dropped from Main's TreeView2, and the
                ' shared group total is lowered.
                Logic.Note.DelNoteByGroupid(Id)
                Logic.NoteGroup.DelGroup(Id)
                Dim m As Main = Me.MdiParent
                Dim Ttn As TreeNode = FindNode(item.Text, m.TreeView2)
                Call DelNode(Ttn, m.TreeView2)
                NoteGroupTotal -= 1
            Else
                If MsgBox("是不是真的删除’" & GroupName & "‘组！", 52, "日记本提示！") = MsgBoxResult.No Then Exit Sub
                Logic.NoteGroup.DelGroup(Id)
                Dim m As Main = Me.MdiParent
                Dim Ttn As TreeNode = FindNode(item.Text, m.TreeView2)
                Call DelNode(Ttn, m.TreeView2)
                NoteGroupTotal -= 1
            End If
            Call Me.NoteGroup_Load(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            Dim item As ListViewItem = Me.ListView1.SelectedItems(0)
            Dim Id As Long = GetID(item.Text)
            Dim ChangeNameStr As String = GetName(item.Text)
            Dim InputStr As String
            ' Keeps asking until a name not already in use is entered. An empty answer, or
            ' choosing No on the duplicate prompt, leaves without renaming.
            While 1
                InputStr = InputBox("请输入组的名字：", "修改’" & ChangeNameStr & "‘ 组的名字！")
                If InputStr = "" Then Exit Sub
                ' Names are reloaded on every pass so the duplicate check sees the current list.
                ' IndexOf matches whole names only, so 'Work' does not clash with 'Work2'. Style
                ' 68 is YesNo (4) plus Information (64).
                Logic.NoteGroup.AllGroup()
                If Logic.NoteGroup.AllGroupName.IndexOf(InputStr) >= 0 Then
                    If MsgBox("已经有一个组叫" & InputStr & "了！是否重新输入！", 68, "日记本提示！") = MsgBoxResult.No Then Exit Sub
                Else
                    Logic.NoteGroup.ModGroupInfo(Id, InputStr)
                    Dim m As Main = Me.MdiParent
                    m.Main_Load(Nothing, Nothing)
                    Call NoteGroup_Load(Nothing, Nothing)
                    Exit Sub
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Me.ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' Delete and rename are disabled for the entry whose text is exactly this id-1 group, so
        ' these buttons cannot remove or rename it.
        If Me.ListView1.SelectedItems(0).Text = "1.心情日记" Then
            Me.Button2.Enabled = False
            Me.Button3.Enabled = False
        Else
            Me.Button2.Enabled = True
            Me.Button3.Enabled = True
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim item As ListViewItem
        For Each item In Me.ListView2.Items
            item.Checked = Me.CheckBox1.Checked
        Next
    End Sub

    ''' <summary>
    ''' Flips each checkbox in the note list one by one, unlike CheckBox1, which sets every item to
    ''' its own state.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim item As ListViewItem
        For Each item In Me.ListView2.Items
            If item.Checked = True Then
                item.Checked = False
            Else
                item.Checked = True
            End If
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim i As Integer
        Dim item As ListViewItem
        Try
            ' Lists the notes of the group picked in ComboBox1 as 'id.note' lines, which Button5
            ' later turns back into note ids.
            Logic.Note.GetAll(GetID(Me.ComboBox1.Text))
            Me.ListView2.Items.Clear()
            For i = 0 To Logic.Note.AllID.Count - 1
                item = New ListViewItem
                item.Text = Logic.Note.AllID(i) & "." & Logic.Note.AllNote(i)
                Me.ListView2.Items.Add(item)
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' Comparing the two texts stops a move into the same group the notes came from.
            If Me.ComboBox1.Text = Me.ComboBox2.Text Then Exit Sub
            Dim item As ListViewItem
            For Each item In Me.ListView2.Items
                If item.Checked Then
                    Logic.Note.MoveToGroup(GetID(item.Text), GetID(Me.ComboBox2.Text))
                End If
            Next
            ' Reloading the source group's notes removes the moved ones from ListView2.
            Call Me.ComboBox1_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub NoteGroup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Reruns Main's load handler so changes made here appear in the parent form.
        Dim m As Main = Me.MdiParent
        m.Main_Load(Nothing, Nothing)
    End Sub
End Class
