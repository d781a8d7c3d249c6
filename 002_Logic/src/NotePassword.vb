Imports Provider
Public Class NotePassword
    Public Shared Sub Update(ByVal password As String)
        OleDB.replace(password)
        Dim sql As String
        sql = "update [notepassword] set [password]='" & password & "'"
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

    Public Shared Function GetPassword() As String
        Dim sql As String
        sql = "select [password] from [notepassword] where uid=1"
        Try
            Dim temp As String = OleDB.ExecuteOne(sql).ToString()
            Return temp
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Function

End Class
