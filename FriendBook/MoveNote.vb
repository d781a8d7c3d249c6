Imports Logic

''' <summary>
''' Moves one note to another note group, in the database and in Main's TreeView2, where groups
''' appear as "id.name" text.
''' </summary>
Public Class MoveNote

    ''' <summary>
    ''' GroupString holds the note's current group text, which the combo's choice is compared with.
    ''' </summary>
    Private NoteID As Long, NoteTitle As String, GroupString As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal id As Long, ByVal title As String, ByVal GroupString As String)
        Me.New()
        NoteID = id
        NoteTitle = title
        ' Me is needed because the parameter has the same name as the field.
        Me.GroupString = GroupString
        Me.Text = "移动[" & title & "]"
    End Sub

    Private Sub MoveNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            Logic.NoteGroup.AllGroup()
            For i = 0 To Logic.NoteGroup.AllGroupName.Count - 1
                Me.ComboBox1.Items.Add(Logic.NoteGroup.AllId(i) & "." & Logic.NoteGroup.AllGroupName(i))
            Next
            ' Setting Text shows the current group even if it is missing from the list.
            Me.ComboBox1.Text = GroupString
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' When VerifySelect returns False, nothing is saved and the window stays open.
            If Not VerifySelect("所在组", Me.ComboBox1) Then Exit Sub
            ' Choosing the same group skips the database and the tree, and the window just closes.
            If Me.ComboBox1.Text <> GroupString Then
                Note.MoveToGroup(NoteID, GetID(Me.ComboBox1.Text))
                ' The old group shows the note only once ShowNoteInfo has filled it.
                Dim m As Main = Me.MdiParent
                Dim NoteNode As TreeNode = FindNode(NoteID & "." & NoteTitle, FindNode(GroupString, m.TreeView2))
                ' The old node is removed only when it was found.
                If Not NoteNode Is Nothing Then NoteNode.Remove()
                ' The new node gets the same "id.title" text as the old one.
                FindNode(Me.ComboBox1.Text, m.TreeView2).Nodes.Add(NoteID & "." & NoteTitle)
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
        Me.Close()
    End Sub

End Class
