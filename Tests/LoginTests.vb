Imports FriendBook
Imports Logic

''' <summary>
''' Drives Login through a wrong password and an empty user name, each refused with a message
''' answered OK, then checks that admin/admin closes it with OK and writes the shared user name,
''' which is cleared first so the write shows.
''' </summary>
Public Class LoginTests
    Inherits UiTest

    <Fact>
    Public Sub RefusesWrongPasswordAndEmptyNameThenLetsAdminIn()
        Dim frm As New Login
        frm.Show()
        Answer("OK", "OK")
        frm.txtUserName.Text = "admin"
        frm.txtPassword.Text = "wrong"
        frm.btnOk.PerformClick()
        frm.txtUserName.Text = ""
        frm.txtPassword.Text = "admin"
        frm.btnOk.PerformClick()
        Assert.Equal(2, Shown.Count)
        Assert.Equal(DialogResult.None, frm.DialogResult)
        _public.UserName = ""
        frm.txtUserName.Text = "admin"
        frm.txtPassword.Text = "admin"
        frm.btnOk.PerformClick()
        Assert.Equal(DialogResult.OK, frm.DialogResult)
        Assert.Equal("admin", _public.UserName)
    End Sub

End Class
