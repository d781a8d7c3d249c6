Imports System.Data.SqlClient
Imports Provider
Public Class NoteGroup
    ''' <summary>
    ''' Filled only by AllGroup, which adds to this list and AllId in step, so index i here and
    ''' index i in AllId come from the same noteGroup row.
    ''' </summary>
    Public Shared AllGroupName As New ArrayList
    Public Shared AllId As New ArrayList

    Public Shared Function GetInfo(ByVal id As Long) As String
        Dim sql As String
        sql = "select * from [NoteGroup] where [GroupID]=" & id
        Try
            Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
            ' Uses the first matching row and returns its second column as text; if no row
            ' matches, Rows(0) throws, a message box is shown and the function returns Nothing.
            Dim row As DataRow = ds.Tables(0).Rows(0)
            Return (row(1).ToString())
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Function

    Public Shared Sub NewGroup(ByVal GroupName As String)
        OleDB.replace(GroupName)
        Dim sql As String = "insert into noteGroup(Groupname) values('" & GroupName & "')"
        ' Failures are shown in a message box rather than raised, so callers get no sign that the
        ' insert failed.
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub DelGroup(ByVal id As Long)
        Dim sql As String = "delete from noteGroup where GroupId=" & id
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub ModGroupInfo(ByVal id As Long, ByVal Groupname As String)
        OleDB.replace(Groupname)
        Dim sql As String = "update noteGroup set Groupname='" & Groupname & "' where Groupid=" & id
        Try
            OleDB.Execute(sql)
        Catch ex As Exception
            MsgBox(ex.Source & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "孤心夜雪提示!")
        End Try
    End Sub

    Public Shared Sub AllGroup()
        Dim sql As String = "select * from noteGroup"
        ' Not inside a Try, so a query error reaches the caller; the lists are cleared only after
        ' the query succeeds and otherwise keep their earlier contents.
        Dim ds As DataSet = OleDB.ExecuteDataSet(sql)
        AllGroupName.Clear()
        AllId.Clear()
        Dim row As DataRow
        For Each row In ds.Tables(0).Rows
            AllId.Add(row(0).ToString())
            AllGroupName.Add(row(1).ToString())
        Next
    End Sub

End Class
