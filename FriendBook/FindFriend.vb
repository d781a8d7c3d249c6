' Search window: the chosen column and trimmed text go to _Friend.CaseFind, whose results are read
' back from _Friend.AllID and AllNames into the list. A double-click parses the entry back into an
' id and a name, loads the friend's group through _Friend.GetInfo, and opens a OneFriend child in
' Main unless Main.OpenOnce returns True.
Imports Logic

''' <summary>
''' Finds friends whose chosen field contains the typed text. Results read "id.name"; a
''' double-click opens the friend's window.
''' </summary>
Public Class FindFriend

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ' Friend columns, in the order of ComboBox1's items.
    Private Columns As String() = {"name", "sex", "phone", "handset", "email", "qq", "web", "address", "other"}

    ''' <summary>
    ''' Selecting index 0 keeps Columns(SelectedIndex) in range; with no selection it would be -1.
    ''' </summary>
    Private Sub FindFriend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text.Trim = "" Then
                MsgBox("请输入要查找的内容！", MsgBoxStyle.Information, "晨风提示！")
                Exit Sub
            End If
            _Friend.CaseFind(Columns(ComboBox1.SelectedIndex), TextBox1.Text.Trim)
            ListBox1.Items.Clear()
            Dim i As Integer
            ' AllID and AllNames are read as parallel lists, so entry i pairs AllID(i) with
            ' AllNames(i); for example, 12 and Ann give "12.Ann".
            For i = 0 To _Friend.AllID.Count - 1
                ListBox1.Items.Add(_Friend.AllID(i) & "." & _Friend.AllNames(i))
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Try
            If ListBox1.SelectedItem Is Nothing Then Exit Sub
            Dim ID As Long = _public.GetID(ListBox1.SelectedItem)
            _Friend.GetInfo(ID)
            Dim group As String = _Friend.groupid
            group &= "." & Logic.FriendGroup.GetInfo(group)
            Dim info As New OneFriend(ID, _public.GetName(ListBox1.SelectedItem), group)
            Dim MDI As Main = Me.MdiParent
            ' A True from OpenOnce leaves the new window unshown, so it is disposed to release it.
            If Not MDI.OpenOnce(info) Then
                info.MdiParent = Me.MdiParent
                info.Show()
            Else
                info.Dispose()
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

End Class
