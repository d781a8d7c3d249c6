Imports System.Data.SqlClient
Imports Provider
''' <summary>
''' Account store: passwords pass through HashPassword before writing and are checked with
''' PasswordMatches.
''' </summary>
Public Class UserInfo

    Public Shared AllUser As New ArrayList
    Public Shared AllPwd As New ArrayList

    Public Shared Sub SetConnectString(ByVal connectString As String)
        OleDB.SetConnectString(connectString)
    End Sub

    Public Shared Sub NewUser(ByVal UserName As String, ByVal Password As String)
        OleDB.replace(UserName)
        OleDB.replace(Password)
        ' The hash is taken from the text after replace; Verify runs the same replace before
        ' comparing, so both sides hash the same text.
        Password = HashPassword(Password)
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
        ' Deletes every row with this name, not just one.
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
        ' An already hashed value passes through unchanged, so the stored hash stays when the
        ' password was not edited.
        password = HashPassword(password)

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
        ' The stored password is a salted hash, so it is compared here and not in the query.
        Dim sql As String = "select * from userinfo where [username]='" & UserName & "'"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            For Each row As DataRow In ds.Tables(0).Rows
                ' Column 2 is the stored password by position; any row with this name whose
                ' password matches is enough.
                If PasswordMatches(row(2).ToString(), Password) Then Return True
            Next
            ' False is also the result when the query throws, since the function then ends without
            ' a Return.
            Return False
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
                ' AllPwd holds stored values, which are hashes for hashed accounts, not plain
                ' passwords.
                AllPwd.Add(row(2).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
        End Try
    End Sub

    ' A password is stored as "salt:hash", both in Base64, the hash made with PBKDF2. A value
    ' already in that form, as the account window hands back an unchanged password, is kept.
    Public Shared Function HashPassword(ByVal Password As String) As String
        If IsHashed(Password) Then Return Password
        ' Sixteen bytes of salt encode to 24 Base64 characters ending in "==", the length
        ' PasswordMatches reads back.
        Dim salt(15) As Byte
        Security.Cryptography.RandomNumberGenerator.Create().GetBytes(salt)
        Return Hash(Password, salt)
    End Function

    ' A password stored before passwords were hashed is still compared as plain text.
    Public Shared Function PasswordMatches(ByVal Stored As String, ByVal Password As String) As Boolean
        If Not IsHashed(Stored) Then Return Stored = Password
        ' The first 24 characters are the salt; the given password is rehashed with that salt, and
        ' the whole "salt:hash" string is compared.
        Return Hash(Password, Convert.FromBase64String(Stored.Substring(0, 24))) = Stored
    End Function

    Private Shared Function Hash(ByVal Password As String, ByVal salt As Byte()) As String
        ' Changing the salt size, iteration count or output length would make every stored hash
        ' stop matching.
        Dim key As New Security.Cryptography.Rfc2898DeriveBytes(Password, salt, 10000)
        Return Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(key.GetBytes(32))
    End Function

    Private Shared Function IsHashed(ByVal Text As String) As Boolean
        ' 24 salt characters, a colon and 44 characters for the 32-byte key give 69; the pattern
        ' checks for "==" before the colon and a final "=".
        Return Len(Text) = 69 AndAlso Text Like "*==:*="
    End Function

End Class
