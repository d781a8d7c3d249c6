Imports System.Threading
Imports Logic
Imports System.ComponentModel

Partial Public Class Main
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
End Class
