' Declares the Main form's two tree views, using WithEvents so handlers can bind to them.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents TreeView2 As System.Windows.Forms.TreeView

End Class
