Imports System.IO

''' <summary>
''' Shows one picture of the album in its own window; the window's Text is the picture's path.
''' </summary>
Public Class OnePhotoInAlbum

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Public Sub New(ByVal path As String)
        Me.New()
        Me.Text = path
    End Sub

    Private Sub OnePhotoInAlbum_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.PictureBox1.Image = Image.FromFile(New FileInfo(Me.Text).FullName)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "星河提示！")
        End Try
    End Sub

End Class
