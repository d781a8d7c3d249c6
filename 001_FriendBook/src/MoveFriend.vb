Public Class MoveFriend
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal id As Long, ByVal name As String, ByVal GroupString As String)
        MyBase.New()
    End Sub

End Class
