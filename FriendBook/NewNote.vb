' Creates a new diary note in a chosen group and shows it at once in the main window's tree. On
' load, the group combo box is filled from the group lists in Logic. On OK, the note is saved, its
' ID is found by comparing title lookups taken before and after the insert, and an "id.title" node
' is added under the matching group node.
Imports Logic

Partial Public Class newNote

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' GroupString becomes the combo text, which is later compared with group node texts and passed
    ''' to GetID.
    ''' </summary>
    Public Sub New(ByVal GroupString As String)
        Me.New()
        Me.cmbGroup.Text = GroupString
    End Sub

    Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
        Me.Close()
    End Sub



    Private Sub NewNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Index As Integer
            ' AllGroup must run first, since it fills the parallel AllId and AllGroupName lists
            ' read below.
            Logic.NoteGroup.AllGroup()
            For Index = 0 To Logic.NoteGroup.AllGroupName.Count - 1
                Me.cmbGroup.Items.Add(Logic.NoteGroup.AllId(Index) & "." & Logic.NoteGroup.AllGroupName(Index))
            Next
        Catch eee As Exception
            MsgBox(eee.Message & eee.Source, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "孤心夜雪提示！")
        End Try
    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try

            If VerifySelect("所在组", Me.cmbGroup) = False Then
                Exit Sub
            End If

            If Me.txtTitle.Text = "" Then
                MsgBox("请输入日记的标题！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
                Exit Sub
            End If
            Note.GetIDByTitle(Me.txtTitle.Text.Trim)
            ' A copy, since the next GetIDByTitle refills Note.AllID itself.
            Dim OldIds As New ArrayList(Note.AllID)
            Note.NewNote(Me.txtTitle.Text, Me.txtWeather.Text, Me.txtHeart.Text, Me.txtBody.Text, GetID(Me.cmbGroup.Text))
            Dim NewId As Long
            Dim strId As String
            ' With no earlier notes under this title, the only match is the new note. Otherwise,
            ' for old IDs {3,7} and new lookup {3,7,12}, NewId becomes 12.
            If OldIds.Count > 0 Then
                Note.GetIDByTitle(Me.txtTitle.Text)
                Dim ii As Integer
                For ii = 0 To Note.AllID.Count - 1
                    strId = Note.AllID(ii)
                    ' The new entry's ID is the one that none of the old IDs equals.
                    If Not OldIds.Contains(strId) Then NewId = Note.AllID(ii)
                Next
            Else
                Note.GetIDByTitle(Me.txtTitle.Text)
                NewId = Note.AllID(0)


            End If
            '加回列表
            Dim newNode As New TreeNode
            ' For example, ID 12 with title "Trip" gives the node text "12.Trip".
            newNode.Text = NewId & "." & Me.txtTitle.Text.Trim
            Dim objMain As Main = CType(Me.MdiParent, Main)
            ' If no group node's text equals the combo text, the note is saved but no node is
            ' shown.
            For Each v As TreeNode In objMain.TreeView2.Nodes '遍历组点
                If v.Text = cmbGroup.Text Then
                    v.Nodes.Add(newNode) '加回表
                    v.Expand() '自动展开
                End If
            Next
            ' The group choice is kept so that further notes can go to the same group.
            Me.txtBody.Text = ""
            Me.txtHeart.Text = ""
            Me.txtTitle.Text = ""
            Me.txtWeather.Text = ""

        Catch eee As Exception
            MsgBox(eee.Message & eee.Source, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "孤心夜雪提示！")
        End Try
    End Sub
End Class
