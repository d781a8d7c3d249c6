Imports Provider
''' <summary>
''' Holds the single password for notes: Update stores it and GetPassword reads it back.
''' </summary>
Public Class NotePassword
    Public Shared Sub Update(ByVal password As String)
        ' The marker for no password is kept as it is; a password is kept as a salted hash.
        If password <> "NOTE_MASTER_PASSWORD_PLACEHOLDER" Then password = UserInfo.HashPassword(password)
        ' replace runs after hashing, so it works on the hash text, and Base64 with a colon
        ' contains no quote.
        OleDB.replace(password)
        Dim sql As String
        ' With no WHERE clause, every row is updated, while GetPassword reads only the row with
        ' uid 1.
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
            ' Returns the stored value unchanged, either a salted hash or the marker, or Nothing
            ' when the query fails.
            Return OleDB.ExecuteOne(sql).ToString()
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Function

End Class
