Imports Logic

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both trees from the database and restarts the timers. The group windows call it
    ''' again after a change, so it clears before it fills.
    ''' </summary>
    Public Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowFriendGroup()
        ShowNoteGroup()
        birthday()
        StrTitle = Mission.TodayMission
        Timer3.Start()
        Timer1.Start()
        Timer2.Start()
        StatusBarPanel3.Text = UserName
        MenuItem62.Checked = IsStart()
    End Sub

    ''' <summary>
    ''' Asks for a group name under the given title; empty input or Cancel does nothing, and a name
    ''' in use is refused as the group windows refuse it.
    ''' </summary>
    Private Function NewGroupName(ByVal Title As String, ByVal AllGroupName As ArrayList, ByVal Fill As Action) As String
        Dim ls_new As String
        While True
            ls_new = InputBox("请输入组的名字：", Title)
            If ls_new = "" Then Return ""
            Fill()
            If AllGroupName.IndexOf(ls_new) = -1 Then Return ls_new
            If MsgBox("已经有一个组叫" + ls_new + "了！是否重新输入！", 68, "晨风提示！") = MsgBoxResult.No Then Return ""
        End While
    End Function

    Public Sub mnuGroupNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupNew.Click
        Dim ls_new As String = NewGroupName("添加一个新组", Logic.FriendGroup.AllGroupName, AddressOf Logic.FriendGroup.AllGroup)
        If ls_new = "" Then Exit Sub
        Logic.FriendGroup.NewGroup(ls_new)
        ShowFriendGroup()
    End Sub

    Public Sub noteGroupNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteGroupNew.Click
        If Not Me.CanReadNote() Then Exit Sub
        Dim ls_new As String = NewGroupName("添加一个新组", Logic.NoteGroup.AllGroupName, AddressOf Logic.NoteGroup.AllGroup)
        If ls_new = "" Then Exit Sub
        Logic.NoteGroup.NewGroup(ls_new)
        ShowNoteGroup()
    End Sub

End Class
