Imports System.Data.SqlClient
Imports Provider
Public Class UserInfo

    Public Shared AllUser As New ArrayList
    Public Shared AllPwd As New ArrayList

    Public Shared Sub SetConnectString(ByVal connectString As String)
        OleDB.SetConnectString(connectString)
    End Sub

    Public Shared Sub NewUser(ByVal UserName As String, ByVal Password As String)
        OleDB.replace(UserName)
        OleDB.replace(Password)
        Dim sql As String = "insert into [Userinfo]([username],[password]) " & _
                  "values('" & UserName & "','" & Password & "')"
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

    Public Shared Sub DelUser(ByVal UserName As String)
        OleDB.replace(UserName)
        Dim sql As String = "delete from [userinfo] where [username]='" & UserName & "'"
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

    Public Shared Sub ModUser(ByVal OldName As String, ByVal NewName As String, ByVal password As String)
        OleDB.replace(OldName)
        OleDB.replace(NewName)
        OleDB.replace(password)

        Dim sql As String = "update [userinfo] set [username]='" & NewName & "',[password]='" & password & "' where [username]='" & OldName & "'"
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

    Public Shared Function Verify(ByVal UserName As String, ByVal Password As String) As Boolean
        OleDB.replace(UserName)
        OleDB.replace(Password)
        Dim sql As String = "select * from userinfo where [username]='" & UserName & "' and [password]='" & Password & "'"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Function

    Public Shared Sub GetAll()
        Dim sql As String = "select * from userinfo"
        Dim row As DataRow
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            AllUser.Clear()
            AllPwd.Clear()
            For Each row In ds.Tables(0).Rows
                AllUser.Add(row(1).ToString())
                AllPwd.Add(row(2).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

End Class
