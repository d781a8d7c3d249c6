Imports Logic

Public Class FindNote

    ' Columns of [note] in the order of ComboBox1's items.
    Private Columns As String() = {"ntitle", "nbody", "nheart", "nweather"}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Set after InitializeComponent so the combo already has its items, and a search always
        ' has a column.
        Me.ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Try
            If Me.TextBox1.Text.Trim = "" Then
                MsgBox("请输入要查找的内容！", MsgBoxStyle.Information, "孤心夜雪提示！")
                Exit Sub
            End If
            ' CaseFind fills the shared Note.AllID and AllNote lists read below. The column name
            ' is chosen by the combo's position in Columns.
            Note.CaseFind(Columns(Me.ComboBox1.SelectedIndex), Me.TextBox1.Text.Trim)
            Me.ListView1.Items.Clear()
            For i = 0 To Note.AllID.Count - 1
                Me.ListView1.Items.Add(Note.AllID(i) & "." & Note.AllNote(i))
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            Dim ItemText As String = Me.ListView1.SelectedItems(0).Text
            ' GetInfo loads this note, and Note.GroupID is read from that state on the next line.
            Note.GetInfo(GetID(ItemText))
            Dim SL As New OneNote(GetID(ItemText), GetName(ItemText), Note.GroupID & "." & Logic.NoteGroup.GetInfo(Note.GroupID))
            Dim m As Main = Me.MdiParent
            ' If an MDI child with the same caption is open, OpenOnce activates it, and the new
            ' form is disposed without being shown.
            If m.OpenOnce(SL) = False Then
                SL.MdiParent = m
                SL.Show()
            Else
                SL.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

End Class
