Public Class DelFriend
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
    End Sub

End Class
