Imports Logic

Public Class DelNote

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the combo with "id.name" note groups. Setting index 0 lists the first group through
    ''' SelectedIndexChanged. With no groups it throws, and the message is shown.
    ''' </summary>
    Private Sub DelNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            Logic.NoteGroup.AllGroup()
            For i = 0 To Logic.NoteGroup.AllGroupName.Count - 1
                Me.ComboBox1.Items.Add(Logic.NoteGroup.AllId(i) & "." & Logic.NoteGroup.AllGroupName(i))
            Next
            Me.ComboBox1.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim i As Integer
        Try
            ' Note.GetAll fills the shared AllID and AllNote lists for the group id parsed from
            ' the combo's "id.name" text.
            Note.GetAll(GetID(Me.ComboBox1.Text))
            Me.ListView1.Items.Clear()
            For i = 0 To Note.AllID.Count - 1
                Me.ListView1.Items.Add(Note.AllID(i) & "." & Note.AllNote(i))
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Each item's check follows the box, so clearing it unchecks every note.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim item As ListViewItem
        For Each item In Me.ListView1.Items
            item.Checked = Me.CheckBox1.Checked
        Next
    End Sub

    ''' <summary>
    ''' Each change of this box inverts every item's check.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim item As ListViewItem
        For Each item In Me.ListView1.Items
            item.Checked = Not item.Checked
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Me.ListView1.CheckedItems.Count = 0 Then Exit Sub
            ' Style 52 is 48 (exclamation icon) plus 4 (Yes/No buttons).
            If MsgBox("是不是真的删除选中的" & Me.ListView1.CheckedItems.Count & "篇日记！", 52, "日记本提示！") = MsgBoxResult.No Then Exit Sub
            ' Main opens this form as its MDI child. TreeView2 is its note tree.
            Dim m As Main = Me.MdiParent
            Dim GroupNode As TreeNode = FindNode(Me.ComboBox1.Text, m.TreeView2)
            Dim item As ListViewItem
            For Each item In Me.ListView1.CheckedItems
                ' Each note is deleted from storage before its node is looked up.
                Note.DelNote(GetID(item.Text))
                ' The group shows its notes only once ShowNoteInfo has filled it.
                Dim NoteNode As TreeNode = FindNode(item.Text, GroupNode)
                If Not NoteNode Is Nothing Then DelNode(NoteNode, GroupNode)
            Next
            ' Reloads the group so the deleted notes leave the list.
            Call ComboBox1_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
