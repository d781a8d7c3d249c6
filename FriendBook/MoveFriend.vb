Imports Logic

''' <summary>
''' Moves one friend to another group, in the database and in Main's tree, as the tree's
''' drag-and-drop does. GroupString is the current group's "id.name" text.
''' </summary>
Public Class MoveFriend

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Public Sub New(ByVal id As Long, ByVal name As String, ByVal GroupString As String)
        Me.New()
        FriendID = id
        FriendName = name
        OldGroup = GroupString
        Me.Text = "移动[" & name & "]"
    End Sub

    Private FriendID As Long
    Private FriendName As String
    Private OldGroup As String

    Private Sub MoveFriend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            Label1.Text = "把[" & FriendName & "]移动到："
            Logic.FriendGroup.AllGroup()
            ComboBox1.Items.Clear()
            For i = 0 To Logic.FriendGroup.AllGroupName.Count - 1
                ComboBox1.Items.Add(Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i))
            Next
            ComboBox1.SelectedItem = OldGroup
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' The group it is already in means there is nothing to move.
            If ComboBox1.Text = OldGroup Then
                Me.Close()
                Exit Sub
            End If
            _Friend.MoveToGroup(FriendID, _public.GetID(ComboBox1.Text))
            Dim frmMain As FriendBook.Main = Me.MdiParent
            Dim OldNode As TreeNode = _public.FindNode(OldGroup, frmMain.TreeView1)
            Dim NewNode As TreeNode = _public.FindNode(ComboBox1.Text, frmMain.TreeView1)
            Dim MyNode As TreeNode = Nothing
            If Not OldNode Is Nothing Then MyNode = _public.FindNode(FriendID & "." & FriendName, OldNode)
            ' The friend's node is there only once its group has been opened in the tree.
            If Not MyNode Is Nothing AndAlso Not NewNode Is Nothing Then
                _public.DelNode(MyNode, OldNode)
                NewNode.Nodes.Add(MyNode)
                NewNode.Expand()
            End If
            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
        Me.Close()
    End Sub

End Class
