Imports Logic

''' <summary>
''' Form for the login accounts: lists them, adds, changes and deletes one. Items hold the user
''' name; the password is read from UserInfo.AllPwd by the same index.
''' </summary>
Public Class Admin

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Reloads the accounts with UserInfo.GetAll and rebuilds the list from AllUser, so item i
    ''' lines up with AllPwd(i) for the selection handler. The add, modify and delete handlers call
    ''' it directly with Nothing arguments to refresh. An exception is shown as a message, and the
    ''' list stays as far as it got.
    ''' </summary>
    Private Sub Admin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            UserInfo.GetAll()
            Me.ListView1.Items.Clear()
            For i = 0 To UserInfo.AllUser.Count - 1
                Me.ListView1.Items.Add(UserInfo.AllUser(i))
            Next
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' The event also fires when the selection is cleared, and then nothing is copied.
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        Me.txtUserName.Text = Me.ListView1.SelectedItems(0).Text
        Me.txtPassword.Text = UserInfo.AllPwd(Me.ListView1.SelectedItems(0).Index)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Me.txtUserName.Text.Trim = "" Then
            MsgBox("请输入用户名！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
            Exit Sub
        End If
        ' Only the user name is trimmed. The password is stored exactly as typed, spaces included.
        UserInfo.NewUser(Me.txtUserName.Text.Trim, Me.txtPassword.Text)
        Admin_Load(Nothing, Nothing)
    End Sub

    Private Sub btnMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMod.Click
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        If Me.txtUserName.Text.Trim = "" Then
            MsgBox("请输入用户名！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
            Exit Sub
        End If
        ' The account is found by the selected item's old name, so a rename and a password change
        ' happen in one call.
        UserInfo.ModUser(Me.ListView1.SelectedItems(0).Text, Me.txtUserName.Text.Trim, Me.txtPassword.Text)
        Admin_Load(Nothing, Nothing)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim ls_name As String = Me.ListView1.SelectedItems(0).Text
        ' Style 52 is 48 (exclamation icon) plus 4 (Yes/No buttons), so the answer is either Yes
        ' or No.
        If MsgBox("你是否真的删除[" + ls_name + "]帐号！", 52, "孤心夜雪提示！") = MsgBoxResult.No Then Exit Sub
        UserInfo.DelUser(ls_name)
        ' The text boxes are emptied because the deleted account has no list item left to match
        ' them.
        Me.txtUserName.Text = ""
        Me.txtPassword.Text = ""
        Admin_Load(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
