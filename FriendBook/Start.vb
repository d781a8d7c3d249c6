Imports Logic

''' <summary>
''' Points the data classes at database\dalnezo.dat under the program folder, asks for a login
''' and then runs the main window. Cancel at the login ends the program.
''' </summary>
Module Start
    Public Sub Main()
        UserInfo.SetConnectString("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\database\dalnezo.dat")
        Dim frmLogin As New Login
        If frmLogin.ShowDialog() <> DialogResult.OK Then Exit Sub
        Application.Run(New Main)
    End Sub
End Module
