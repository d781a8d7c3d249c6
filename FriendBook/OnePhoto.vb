Imports Logic
Imports System.IO

''' <summary>
''' Shows one friend's photo from the photo folder under the start-up path.
''' </summary>
Public Class OnePhoto

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Public Sub New(ByVal id As Long, ByVal name As String)
        Me.New()
        FriendID = id
        FriendName = name
        Me.Text = "[" & name & "]的照片"
    End Sub

    Private FriendID As Long
    Private FriendName As String

    Private Sub OnePhoto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            _Friend.GetInfo(FriendID)
            Dim PhotoPath As String = Application.StartupPath & "\photo\" & _Friend.photo
            If File.Exists(PhotoPath) Then
                ' Mono opens the file only by its mapped full name.
                PictureBox1.Image = Image.FromFile(New FileInfo(PhotoPath).FullName)
            Else
                MsgBox("[" & FriendName & "]还没有照片！", MsgBoxStyle.Information, "晨风提示！")
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

End Class
