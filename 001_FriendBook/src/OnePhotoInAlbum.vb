Public Class OnePhotoInAlbum
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal path As String)
        MyBase.New()
    End Sub

End Class
