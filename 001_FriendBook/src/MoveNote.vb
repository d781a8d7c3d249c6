Public Class MoveNote
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal id As Long, ByVal title As String, ByVal GroupString As String)
        MyBase.New()
    End Sub

End Class
