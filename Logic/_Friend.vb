Imports Microsoft.Win32
Imports System.Data.OleDb

''' <summary>
''' Every member is Shared. The scalar fields hold one friend at a time, filled by GetInfo, and the
''' lists hold the result of the latest list query, so each call overwrites what earlier callers
''' saw.
''' </summary>
Public Class _Friend

    ' 定义变量
    Public Shared id As Long
    Public Shared name As String
    Public Shared sex As String
    Public Shared birthday As Date
    Public Shared phone As String
    Public Shared handset As String
    Public Shared email As String
    Public Shared qq As String
    Public Shared web As String
    Public Shared address As String
    Public Shared photo As String
    Public Shared other As String
    Public Shared groupid As Long


    ' 定义数组用于储存信息
    Public Shared AllNames As New ArrayList
    ''' <summary>
    ''' AllID and AllNames are parallel: GetAll, CaseFind and HaveBirthday add to both for each row,
    ''' so index i in one matches index i in the other. GetIdByName fills only AllID.
    ''' </summary>
    Public Shared AllID As New ArrayList
    Public Shared AllPhoto As New ArrayList

    '获得所有照片信息
    Public Shared Sub GetAllPhoto()
        Dim mysql As String = "Select photo From [friend]"
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            AllPhoto.Clear()
            For Each dr As DataRow In myData.Tables(0).Rows
                ' Rows with an empty photo are skipped, so AllPhoto holds only stored paths and
                ' its indexes do not line up with AllID.
                If Not dr(0).ToString = "" Then
                    AllPhoto.Add(dr(0).ToString)
                End If
            Next
        Catch ex As Exception
            ' Passed on, so that no caller takes a stale or empty list for the real one.
            Throw
        End Try
    End Sub

    '添加朋友信息
    Public Shared Function NewFriend(ByVal name As String, ByVal sex As String, ByVal birthday As Date, ByVal phone As String, ByVal handset As String, ByVal email As String, ByVal qq As String, ByVal web As String, ByVal address As String, ByVal photo As String, ByVal other As String, ByVal groupid As Long) As Boolean
        Provider.Oledb.replace(name)
        Provider.Oledb.replace(sex)
        ' The Date is turned into a String so it can go through replace, then converted back by an
        ' implicit conversion. That conversion runs before the Try, so if it fails the exception
        ' reaches the caller instead of a message box.
        Dim _birthday As String = birthday
        Provider.Oledb.replace(_birthday)
        birthday = _birthday
        Provider.Oledb.replace(phone)
        Provider.Oledb.replace(handset)
        Provider.Oledb.replace(email)
        Provider.Oledb.replace(qq)
        Provider.Oledb.replace(web)
        Provider.Oledb.replace(address)
        Provider.Oledb.replace(photo)
        Provider.Oledb.replace(other)

        Dim mysql As String = "insert into friend(name,sex,birthday,phone,handset,email,qq,web,address,photo,other,groupid) values('" & name & "','" & sex & "','" & birthday & "','" & phone & "','" & handset & "','" & email & "','" & qq & "','" & web & "','" & address & "','" & photo & "','" & other & "'," & groupid & ")"
        Try
            Provider.Oledb.Execute(mysql)
            MsgBox("[" & name & "]的信息已经添加成功！", MsgBoxStyle.Information, "星河提示!")
            ' The result is True only when Execute returns without throwing; on failure the
            ' function falls through with its default value False.
            NewFriend = True
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")

        End Try
    End Function

    '删除朋友信息
    Public Shared Sub DelFriend(ByVal id As Long)
        Dim mysql As String = "delete from Friend where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '依据群组删除朋友信息
    Public Shared Sub DelFriendByGroup(ByVal GroupID As Long)
        ' Only the friend rows are removed; the group row itself is left to FriendGroup.DelGroup.
        Dim mysql As String = "delete from Friend where groupid=" & GroupID
        Try
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '更新朋友信息
    Public Shared Function ModFriend(ByVal id As Long, ByVal name As String, ByVal sex As String, ByVal birthday As Date, ByVal phone As String, ByVal handset As String, ByVal email As String, ByVal qq As String, ByVal web As String, ByVal address As String, ByVal other As String, ByVal groupid As Long) As Boolean
        Provider.Oledb.replace(name)
        Provider.Oledb.replace(sex)
        Dim _birthday As String = birthday
        Provider.Oledb.replace(_birthday)
        birthday = _birthday
        Provider.Oledb.replace(phone)
        Provider.Oledb.replace(handset)
        Provider.Oledb.replace(email)
        Provider.Oledb.replace(qq)
        Provider.Oledb.replace(web)
        Provider.Oledb.replace(address)
        Provider.Oledb.replace(other)

        ' The photo column is not part of this update, so an existing photo path is kept;
        ' UpdatePhoto changes it separately.
        Dim mysql As String = "update [friend] set name='" & name & "',sex='" & sex & "',birthday='" & birthday & "',phone='" & phone & "',handset='" & handset & "',email='" & email & "',qq='" & qq & "',web='" & web & "',address='" & address & "',other='" & other & "',groupid=" & groupid & " where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
            MsgBox("[" & name & "]的信息已经修改成功！", MsgBoxStyle.Information, "星河提示!")
            ModFriend = True
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Function

    '更新朋友信息
    Public Shared Function ModFriend(ByVal id As Long, ByVal name As String) As Boolean
        ' This overload only renames, and unlike the full overload it shows no success message.
        Provider.Oledb.replace(name)

        Dim mysql As String = "update [Friend] set [name]='" & name & "' where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
            ModFriend = True
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Function

    '查询所有朋友的信息
    Public Shared Sub GetAll()
        Dim mysql As String = "select uid,name from Friend"
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            AllNames.Clear()
            AllID.Clear()
            For Each dr As DataRow In myData.Tables(0).Rows
                AllID.Add(dr(0).ToString)
                AllNames.Add(dr(1).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '查询指定群组中朋友的信息
    Public Shared Sub GetAll(ByVal Groupid As Long)
        ' It works like the parameterless overload but is limited to one group. The lists are
        ' cleared only after the query succeeds, so a failed query leaves the previous results.
        Dim mysql As String = "select uid,name from Friend where GroupID=" & Groupid
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            AllNames.Clear()
            AllID.Clear()
            For Each dr As DataRow In myData.Tables(0).Rows
                AllID.Add(dr(0).ToString)
                AllNames.Add(dr(1).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '查询指定朋友的信息
    Public Shared Sub GetInfo(ByVal id As Long)
        Dim mysql As String = "Select * from friend where uid=" & id
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            ' Columns are read by position, so this relies on the friend table's order: uid, name,
            ' sex, birthday, phone, handset, email, qq, web, address, photo, other, groupid. If no
            ' row matches, Rows(0) throws before any field is assigned, and all fields keep their
            ' previous values. The id, groupid and birthday text are converted implicitly to Long
            ' and Date.
            _Friend.id = myData.Tables(0).Rows(0)(0).ToString
            name = myData.Tables(0).Rows(0)(1).ToString
            sex = myData.Tables(0).Rows(0)(2).ToString
            birthday = myData.Tables(0).Rows(0)(3).ToString
            phone = myData.Tables(0).Rows(0)(4).ToString
            handset = myData.Tables(0).Rows(0)(5).ToString
            email = myData.Tables(0).Rows(0)(6).ToString
            qq = myData.Tables(0).Rows(0)(7).ToString
            web = myData.Tables(0).Rows(0)(8).ToString
            address = myData.Tables(0).Rows(0)(9).ToString
            photo = myData.Tables(0).Rows(0)(10).ToString
            other = myData.Tables(0).Rows(0)(11).ToString
            groupid = myData.Tables(0).Rows(0)(12).ToString
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '模糊查询
    Public Shared Sub CaseFind(ByVal column As String, ByVal CaseString As String)
        Provider.Oledb.replace(CaseString)
        ' Unlike GetAll, the lists are emptied before the query, so a failed query leaves them
        ' empty rather than holding the previous result.
        AllNames.Clear()
        AllID.Clear()
        ' The column name is inserted as given, unbracketed and not passed through replace, so
        ' callers must pass an existing column name. The % on both sides matches the text anywhere
        ' in the value, so "abc" finds "xabcy".
        Dim mysql As String = "select [uid],[name] from [friend] where " & column & " like '%" & CaseString & "%'"
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            For Each dr As DataRow In myData.Tables(0).Rows
                AllID.Add(dr(0).ToString)
                AllNames.Add(dr(1).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")

        End Try
    End Sub

    '获得指定人名的id 同名同姓的人当时应该用姓名+单位+QQ来确定；这个知识作为一个认知而已
    Public Shared Sub GetIdByName(ByVal name As String)
        Provider.Oledb.replace(name)
        ' Only AllID is cleared and filled, and AllNames keeps its old contents, so afterwards the
        ' two lists no longer match by index. Several friends with the same name give several ids,
        ' and no match gives an empty list.
        AllID.Clear()

        Dim mysql As String = "select uid from friend where name='" & name & "'"
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            For Each dr As DataRow In myData.Tables(0).Rows
                AllID.Add(dr(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '用于查询今天是否有人过生日
    Public Shared Sub HaveBirthday()
        Dim mysql As String = "select uid,name,birthday from friend"
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            AllNames.Clear()
            AllID.Clear()
            Dim dr As DataRow
            Dim _birthday As Date
            For Each dr In myData.Tables(0).Rows
                ' A birthday that Date.Parse cannot read throws, which ends the loop. The message
                ' box is then shown, and the lists keep only the friends matched before that row.
                _birthday = Date.Parse(dr("birthday").ToString)
                ' Only day and month are compared, so the year is ignored: a birthday of 15 March
                ' 1990 matches on any 15 March, and one on 29 February matches only in leap years.
                If _birthday.Day = Now.Day And _birthday.Month = Now.Month Then
                    AllNames.Add(dr(1).ToString)
                    AllID.Add(dr(0).ToString)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '群组中的朋友总数
    Public Shared Function Total(ByVal GroupID As Long)
        ' No return type is declared, so the result is an Object holding the count as a String, or
        ' Nothing when the query fails.
        Dim mysql As String = "select count(*) from Friend where Groupid=" & GroupID
        Try
            Total = Provider.Oledb.ExecuteOne(mysql).ToString
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Function
    ''' <summary>
    ''' This overload takes no group and counts every friend in the table.
    ''' </summary>
    Public Shared Function Total()
        Dim mysql As String = "select count(*) from Friend"
        Try
            Total = Provider.Oledb.ExecuteOne(mysql).ToString
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Function

    '将朋友转移到另外的群组
    Public Shared Sub MoveToGroup(ByVal id As Long, ByVal Groupid As Long)
        ' The target group id is written as given; nothing here checks that such a group exists.
        Dim mysql As String = "update [Friend] set Groupid=" & Groupid & " where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub

    '更新相片
    Public Shared Sub UpdatePhoto(ByVal id As Long, ByVal photoPath As String)
        Provider.Oledb.replace(photoPath)
        ' Only the path text is stored in the friend row; the image file itself is not touched
        ' here.
        Dim mysql As String = "update [friend] set photo='" & photoPath & "' where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.Information, "星河提示!")
        End Try
    End Sub
End Class
