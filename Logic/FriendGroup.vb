Imports Microsoft.Win32
Imports System.Data.OleDb
Public Class FriendGroup

    '定义群组名的数组变量
    Public Shared AllGroupName As New ArrayList
    '定义群组的编号的数组变量
    Public Shared AllId As New ArrayList

    '新建群组
    Public Shared Sub NewGroup(ByVal GroupName As String)
        ' The name goes through Provider.Oledb.replace before it is spliced into the quoted SQL
        ' literal, as in ModGroupInfo; numeric ids in the other statements are concatenated
        ' directly.
        Provider.Oledb.replace(GroupName)
        Dim mysql As String = "insert into FriendGroup(Groupname) values('" & GroupName & "')"
        Try
            ' A failure is shown in a message box and swallowed, so the caller gets no sign that
            ' the insert did not happen.
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub


    '删除

    Public Shared Sub DelGroup(ByVal id As Long)
        Dim mysql As String = "delete from friendGroup where GroupId=" & id
        Try
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '修改

    Public Shared Sub ModGroupInfo(ByVal id As Long, ByVal Groupname As String)
        Provider.Oledb.replace(Groupname)
        Dim mysql As String = "update friendGroup set Groupname='" & Groupname & "' where Groupid=" & id
        Try
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '查询 用于获得指定小组的名称信息【公开函数】
    Public Shared Function GetInfo(ByVal id As Long) As String
        Dim mysql As String
        mysql = "select [Groupname] from [friendGroup] where Groupid=" & id
        Try
            ' If the query fails, the message box is shown and the function returns Nothing, the
            ' default for an unassigned String result.
            GetInfo = Provider.Oledb.ExecuteOne(mysql).ToString
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Function

    '查询【公开函数】
    Public Shared Sub AllGroup()
        Try
            Dim mysql As String = "select * from FriendGroup"
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            ' The lists are cleared only after the query has returned, so a failed query leaves
            ' their previous contents in place.
            AllGroupName.Clear()
            AllId.Clear()
            For Each dr As DataRow In myData.Tables(0).Rows
                ' Column 0 is taken as the id and column 1 as the name, following the table's
                ' column order under select *. The two lists stay parallel, so index i in each
                ' describes the same group.
                AllId.Add(dr(0).ToString)
                AllGroupName.Add(dr(1).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub


End Class
