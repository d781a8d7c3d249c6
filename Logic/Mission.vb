Imports Microsoft.Win32
Imports System.Data.OleDb

''' <summary>
''' Every member is shared, so results come back through fields: GetAll fills AllID and GetInfo
''' fills Title, Time and show, and each later call overwrites what an earlier one left.
''' </summary>
Public Class Mission

    '定义变量
    Public Shared Title As String
    Public Shared Time As Date
    Public Shared show As Boolean

    '定义数组用于存储信息
    Public Shared AllID As New ArrayList

    '用于查询已保存的所以任务信息
    Public Shared Sub GetAll()
        Dim mysql As String = "select Uid from [mission]"
        ' Cleared before the query, so a failed read leaves AllID empty instead of holding the
        ' previous list.
        AllID.Clear()
        Try
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            For Each dr As DataRow In myData.Tables(0).Rows
                ' IDs are kept as strings, while GetInfo, Update and DelMission each take a Long.
                AllID.Add(dr(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("读取任务失败！", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    '用于获取指定任务的信息
    Public Shared Sub GetInfo(ByVal id As Long)
        Dim mysql As String
        mysql = "select * from [mission] where uid=" & id
        Try
            Dim myData As DataSet
            myData = Provider.Oledb.ExecuteDataSet(mysql)
            Dim dr As DataRow
            ' With no row for this uid, Rows(0) throws, the failure message is shown, and Title,
            ' Time and show keep the previous task's values.
            dr = myData.Tables(0).Rows(0)
            Title = dr("title").ToString
            ' The column's text is converted back to Date implicitly, so it must parse in the
            ' current culture.
            Time = dr("time").ToString
            ' Only the exact text 是 gives True; 否, empty text or any other value gives False, and
            ' Update writes only these two texts.
            If dr("show").ToString = "是" Then
                show = True
            Else
                show = False
            End If
        Catch ex As Exception
            MsgBox("读取任务失败！", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    '用于修改任务的信息

    Public Shared Sub Update(ByVal id As Long, ByVal show As Boolean)
        Dim _show As String
        If show = True Then
            _show = "是"
        Else
            _show = "否"
        End If
        Dim mysql As String = "update [mission] set show='" & _show & "' " _
        & "where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
            MsgBox("修改任务成功！", MsgBoxStyle.OKOnly)
        Catch ex As Exception
            MsgBox("修改任务失败！", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    '用于删除任务信息
    Public Shared Sub DelMission(ByVal id As Long)
        Dim mysql As String = "delete from [mission] where uid=" & id
        Try
            Provider.Oledb.Execute(mysql)
            MsgBox("删除任务成功！", MsgBoxStyle.OKOnly)
        Catch ex As Exception
            MsgBox("删除任务失败！", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    '添加任务信息
    Public Shared Sub NewMission(ByVal _title As String, ByVal Mdate As Date)
        Provider.Oledb.replace(_title)
        ' Dropping the time keeps the stored value to the day, the unit TodayMission compares with
        ' Now.Date.
        Mdate = Mdate.Date
        ' Mdate is joined in as text in the current culture's date format, and no show value is
        ' written here.
        Dim mysql As String = "insert into [mission]([title],[time]) values('" & _title & "','" & Mdate & "')"
        Try
            Provider.Oledb.Execute(mysql)
            MsgBox("添加任务成功！", MsgBoxStyle.OKOnly)
        Catch ex As Exception
            MsgBox("添加任务失败！", MsgBoxStyle.OKOnly)
        End Try
    End Sub

    '检查一下今天要干些什么哇
    Public Shared Function TodayMission() As String
        Dim _TodayString As String = "你今天有以下任务："
        Try
            Dim mysql As String = "select * from [Mission]"
            Dim myData As DataSet = Provider.Oledb.ExecuteDataSet(mysql)
            Dim dr As DataRow
            Dim mdate As Date
            For Each dr In myData.Tables(0).Rows
                ' A row whose time is null or does not parse makes CDate throw, which ends the
                ' loop and returns the failure text, dropping titles already collected.
                mdate = CDate(dr("time").ToString)
                If mdate.Date = Now.Date And dr("show").ToString = "是" Then
                    _TodayString = _TodayString & "[" & dr("title").ToString & "]"
                End If
            Next
            _TodayString = _TodayString & "---别忘记了把任务做完呀完"
            ' Equality with the heading plus closing text means no title was appended; for
            ' example, two visible tasks A and B due today give the heading, then [A][B], then the
            ' closing text.
            If _TodayString = "你今天有以下任务：---别忘记了把任务做完呀完" Then
                TodayMission = "呵呵今天没有任何的任务完"
            Else
                TodayMission = _TodayString
            End If
        Catch ex As Exception
            TodayMission = "读取任务失败！"
        End Try
    End Function

End Class
