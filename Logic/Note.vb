Imports System.Data.SqlClient
Imports Provider
''' <summary>
''' Shared fields carry all results: the list methods fill AllID and AllNote in step, so position i
''' in both names the same note, and GetInfo fills the scalar fields for one note.
''' </summary>
Public Class Note
    Public Shared AllNote As New ArrayList
    Public Shared AllID As New ArrayList
#Region "属性"
    Public Shared Title, Weather, Body, Heart As String
    Public Shared Ndate As Date
    Public Shared GroupID As Long
    Public Shared Sub CaseFind(ByVal column As String, ByVal CaseString As String)
        OleDB.replace(CaseString)
        ' Both lists are emptied before the query, so a failed search leaves them empty.
        AllNote.Clear()
        AllID.Clear()
        ' The column name goes into the SQL unchanged and must be a real column of note; the text
        ' is matched anywhere in the value, so "ab" finds "cabin".
        Dim sql As String = "select [Nid],[ntitle] from [note] where " & _
                            column & " like '%" & CaseString & "%'"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            For Each row As DataRow In ds.Tables(0).Rows
                AllID.Add(row(0).ToString)
                AllNote.Add(row(1).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    ''' <summary>
    ''' Fills only AllID, leaving AllNote untouched, and gives one ID per note with exactly this
    ''' title, so duplicate titles give several.
    ''' </summary>
    Public Shared Sub GetIDByTitle(ByVal title As String)
        OleDB.replace(title)
        Dim sql As String = "select nid from [note] where ntitle='" & title & "'"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            ' Cleared only after the query succeeds, so on failure AllID keeps its earlier
            ' contents.
            AllID.Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                AllID.Add(row(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub GetInfo(ByVal id As Long)
        Dim sql As String = "select * From [note] where nid=" & id
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            ' With no note of this id, Rows(0) throws, and the fields keep the previous note's
            ' values.
            Dim row As DataRow = ds.Tables(0).Rows(0)
            ' Columns are read by position (1 title, 2 date, 3 heart, 4 weather, 5 body, 6 group),
            ' so the table's column order must not change.
            Title = row(1).ToString()
            Ndate = row(2).ToString()
            Heart = row(3).ToString()
            Weather = row(4).ToString()
            Body = row(5).ToString()
            ' The group text is converted implicitly to Long; a null group column gives empty
            ' text, and that conversion throws.
            GroupID = row(6).ToString()
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub
#End Region
#Region "增删改"
    ''' <summary>
    ''' GroupID is joined in without quotes, so it must be numeric text; ndate is not written, so
    ''' the date comes from the database side.
    ''' </summary>
    Public Shared Sub NewNote(ByVal title As String, ByVal weather As String, ByVal heart As String, ByVal body As String, ByVal GroupID As String)
        OleDB.replace(title)
        OleDB.replace(weather)
        OleDB.replace(heart)
        OleDB.replace(body)
        Dim sql As String = "insert into [note](ntitle,nweather,nheart,nbody,nGroupid) values('" & _
                            title & "','" & weather & "','" & heart & "','" & body & "'," & GroupID & ")"
        Try
            OleDB.Execute(sql)
            MsgBox("[" & title & "]日记添加成功！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub DelNote(ByVal id As Long)
        Dim sql As String = "delete from [note] where nid=" & id
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub DelNoteByGroupid(ByVal Groupid As Long)
        Dim sql As String = "delete from [note] where nGroupid=" & Groupid
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the update runs; when it throws, the function ends with no Return
    ''' and so gives False.
    ''' </summary>
    Public Shared Function ModNote(ByVal id As Long, ByVal title As String, ByVal weather As String, ByVal heart As String, ByVal body As String, ByVal GroupID As Long) As Boolean
        OleDB.replace(title)
        OleDB.replace(weather)
        OleDB.replace(heart)
        OleDB.replace(body)
        Dim sql As String = "update [note] set ntitle='" & title & "',nweather='" & weather & "',nheart='" & _
                            heart & "',nbody='" & body & "',nGroupid=" & GroupID & " where nid=" & id
        Try
            OleDB.Execute(sql)
            MsgBox("[" & title & "]日记信息修改成功！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示！")
            Return True
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Function

    ''' <summary>
    ''' Changes only the title; unlike the full ModNote, it shows no success message, and it gives
    ''' False on failure.
    ''' </summary>
    Public Shared Function ModNote(ByVal id As Long, ByVal title As String) As Boolean
        OleDB.replace(title)
        Dim sql As String = "update [note] set ntitle='" & title & "' where Nid=" & id
        Try
            OleDB.Execute(sql)
            Return True
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Function
#End Region
#Region "获取列表"

    Public Shared Sub GetAll()
        Dim sql As String = "select nid,ntitle from [note]"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            AllNote.Clear()
            AllID.Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                AllID.Add(row(0).ToString)
                AllNote.Add(row(1).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    ''' <summary>
    ''' Same as GetAll, but limited to one group's notes.
    ''' </summary>
    Public Shared Sub GetAll(ByVal GroupID As Long)
        Dim sql As String = "select nid,ntitle from [Note] where NGroupId=" & GroupID
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            AllNote.Clear()
            AllID.Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                AllID.Add(row(0).ToString)
                AllNote.Add(row(1).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    ''' <summary>
    ''' Declared with no return type, so it returns an Object holding the count as text, such as
    ''' "3", or Nothing when the query fails.
    ''' </summary>
    Public Shared Function Total(ByVal GroupID As Long)
        Dim sql As String = "select count(*) from [note] where [nGroupid]=" & GroupID
        Try
            Return OleDB.ExecuteOne(sql).ToString()
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Function

    Public Shared Function Total()
        Dim sql As String = "select count(*) from [note]"
        Try
            Return OleDB.ExecuteOne(sql).ToString()
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Function

    ''' <summary>
    ''' Only the group column changes; the new group id is not checked against any group table.
    ''' </summary>
    Public Shared Sub MoveToGroup(ByVal id As Long, ByVal Groupid As Long)
        Dim sql = "update [note] set [nGroupid]=" & Groupid & " where [nid]=" & id
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub GetTenNote(ByVal GroupID As Long)
        ' Newest first by ndate; in Access, TOP also returns rows tied with the tenth, so more
        ' than ten can come back.
        Dim sql As String = "select top 10 [nid],[ntitle] from [note] where NGroupID=" & GroupID & " order by ndate desc"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            AllID.Clear()
            AllNote.Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                AllID.Add(row(0).ToString)
                AllNote.Add(row(1).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the grouped version, but across all groups.
    ''' </summary>
    Public Shared Sub GetTenNote()
        Dim sql As String = "select top 10 [nid],[ntitle] from [note] order by ndate desc"
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            AllID.Clear()
            AllNote.Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                AllID.Add(row(0).ToString)
                AllNote.Add(row(1).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Source + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

#End Region
End Class
