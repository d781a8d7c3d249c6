Imports Logic

''' <summary>
''' Login window: OK checks the user name and password with UserInfo.Verify and sets UserName on
''' success; a wrong or empty entry is refused and the window stays open. Main's lock button
''' shows it again.
''' </summary>
Public Class Login

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtUserName.Text = "" OrElse Not UserInfo.Verify(txtUserName.Text, txtPassword.Text) Then
            MsgBox("用户名或密码错误，请重新输入！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
            txtPassword.Text = ""
            Exit Sub
        End If
        UserName = txtUserName.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
