' Lists the ten most recent notes as tree nodes labelled "ID.Title", either across all groups or
' within one group. Load calls Note.GetTenNote and then reads Note.AllID and Note.AllNote.
' Double-clicking a node opens that note in a OneNote MDI child, or activates an open child whose
' caption matches.
Imports Logic

Public Class TopTenNote
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' -1 means no group was given, so the group of each note is looked up on double-click.
    ''' </summary>
    Private NoteGroupID As Long = -1
    Private NoteGroupName As String
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Sub New(ByVal GroupID As Long, ByVal GroupName As String)
        Me.New()
        NoteGroupID = GroupID
        NoteGroupName = GroupName
        Me.Text = "[" & GroupName & "]组的最近10篇日记"
    End Sub
    Private Sub TopTenNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If NoteGroupID = -1 Then
                Note.GetTenNote()
            Else
                Note.GetTenNote(NoteGroupID)
            End If
            Dim i As Integer
            ' AllID and AllNote are read by the same index, so GetTenNote must fill them in
            ' parallel.
            For i = 0 To Note.AllNote.Count - 1
                Dim Node As New TreeNode
                Node.Text = Note.AllID(i) & "." & Note.AllNote(i)
                TreeView1.Nodes.Add(Node)
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Try
            If TreeView1.SelectedNode Is Nothing Then Exit Sub
            Dim SelectTreeNode As TreeNode = TreeView1.SelectedNode '选中的节点
            Dim GroupString As String = NoteGroupID & "." & NoteGroupName
            If NoteGroupID = -1 Then
                ' Loads the selected note so that Note.GroupID names its group for the caption.
                Note.GetInfo(GetID(SelectTreeNode.Text))
                GroupString = Note.GroupID & "." & Logic.NoteGroup.GetInfo(Note.GroupID)
            End If
            Dim SL As New OneNote(GetID(SelectTreeNode.Text), GetName(SelectTreeNode.Text), GroupString)
            Dim Fm As Form
            ' This needs an MDI parent; without one, the Nothing reference is caught below and
            ' reported.
            For Each Fm In Me.MdiParent.MdiChildren
                If Fm.Text = SL.Text Then
                    Fm.Activate()
                    SL.Dispose()
                    Exit Sub
                End If
            Next
            SL.MdiParent = Me.MdiParent
            SL.Show()
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub
End Class
