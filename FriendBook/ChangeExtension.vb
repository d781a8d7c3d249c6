Imports System.IO
Imports System.Drawing.Imaging

''' <summary>
''' Converts picked pictures to the chosen format; each new file is written beside the original
''' with the format's extension.
''' </summary>
Public Class ChangeExtension

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        Me.cmbFormat.SelectedIndex = 0
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ConvertFiles(Me.OpenFileDialog1.FileNames)
        End If
    End Sub

    ''' <summary>
    ''' Writes each file in the format of cmbFormat; a file that cannot be read as a picture is
    ''' reported and skipped. Returns how many were written.
    ''' </summary>
    Friend Function ConvertFiles(ByVal files() As String) As Integer
        Dim formats() As ImageFormat = {ImageFormat.Jpeg, ImageFormat.Bmp, ImageFormat.Gif, ImageFormat.Png}
        Dim ext As String = "." & Me.cmbFormat.Text
        Dim count As Integer = 0
        Dim f As String
        For Each f In files
            Try
                Dim fi As New FileInfo(f)
                Dim img As Image = Image.FromFile(fi.FullName)
                ' Copied first, so that a picture can be written over its own file.
                Dim bmp As New Bitmap(img)
                img.Dispose()
                bmp.Save(Path.ChangeExtension(fi.FullName, ext), formats(Me.cmbFormat.SelectedIndex))
                bmp.Dispose()
                count = count + 1
            Catch ex As Exception
                MsgBox("[" & f & "]不是可以转换的图片！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "星河提示！")
            End Try
        Next
        MsgBox("共转换了" & count & "张图片！", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "星河提示！")
        Return count
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
