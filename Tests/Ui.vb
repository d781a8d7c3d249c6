Imports System.Reflection
Imports FriendBook
Imports Logic

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: a fresh database from the shipped schema for every test, Main opened as the
''' program opens it, and the program's message and input boxes answered from a queue. An answer
''' is a button text ("Yes", "No", "OK", "Cancel") for a message box, or the text to type for an
''' input box (Nothing cancels it), or "user/password" for a Login window (Nothing cancels it). A
''' dialog with no answer left is cancelled and recorded.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly Answers As New Queue(Of String)
    ''' <summary>The message or prompt of every dialog that came up, in order.</summary>
    Protected ReadOnly Shown As New List(Of String)
    Protected ReadOnly Unanswered As New List(Of String)
    Protected ReadOnly DataFolder As String
    Private WithEvents Pump As New Timer With {.Interval = 50}
    Private PickDialog As FileDialog, PickNames As String, PickTicks As Integer

    Protected Sub New()
        DataFolder = Path.Combine(Path.GetTempPath(), "fbtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(DataFolder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "database", "dalnezo.sql"), Path.Combine(DataFolder, "dalnezo.sql"))
        UserInfo.SetConnectString("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataFolder & "\dalnezo.dat")
        _public.UserName = "admin"
        Pump.Start()
    End Sub

    Protected Sub Answer(ByVal ParamArray texts As String())
        For Each t As String In texts
            Answers.Enqueue(t)
        Next
    End Sub

    ''' <summary>Answers the dialog's next showing as a user would: opens the folder, types the
    ''' names (several in quotes) and presses Open.</summary>
    Protected Sub Pick(ByVal dialog As FileDialog, ByVal folder As String, ByVal names As String)
        dialog.InitialDirectory = folder
        PickDialog = dialog
        PickNames = names
    End Sub

    Private Function DialogPart(ByVal name As String) As Control
        Return GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(PickDialog)
    End Function

    Protected Function OpenMain() As Main
        Dim frm As New Main
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Raises a control's event as the user would, through its protected OnX method.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
    End Sub

    Protected Function NodeTexts(ByVal nodes As TreeNodeCollection) As List(Of String)
        Dim texts As New List(Of String)
        For Each n As TreeNode In nodes
            texts.Add(n.Text)
        Next
        Return texts
    End Function

    Private Sub Pump_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Pump.Tick
        If PickDialog IsNot Nothing AndAlso DialogPart("form").Visible Then
            ' Mono's file view makes its thumbnails on a thread at first; closing then deadlocks.
            PickTicks += 1
            If PickTicks < 4 Then Exit Sub
            DialogPart("fileNameComboBox").Text = PickNames
            CType(DialogPart("openSaveButton"), Button).PerformClick()
            PickDialog = Nothing
            PickTicks = 0
            Exit Sub
        End If
        For Each f As Form In Application.OpenForms
            If Not f.Modal OrElse Not f.Visible Then Continue For
            ' A Login waits while its own message box is open.
            If TypeOf f Is Login AndAlso f IsNot Application.OpenForms(Application.OpenForms.Count - 1) Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim buttons As New List(Of Button)
            Dim box As TextBox = Nothing
            For Each c As Control In f.Controls
                If TypeOf c Is Button Then buttons.Add(c)
                If TypeOf c Is TextBox Then box = c
                If text Is Nothing AndAlso TypeOf c Is Label Then Shown.Add(c.Text)
            Next
            If text IsNot Nothing Then Shown.Add(text.GetValue(f))
            If box Is Nothing AndAlso text Is Nothing Then Continue For
            If Answers.Count = 0 Then
                Unanswered.Add(Shown(Shown.Count - 1))
                buttons(buttons.Count - 1).PerformClick()
                Exit Sub
            End If
            Dim reply As String = Answers.Dequeue()
            If TypeOf f Is Login Then
                ' A Login is answered "user/password", or Nothing for 取消.
                If reply Is Nothing Then
                    CType(f, Login).btnCannel.PerformClick()
                Else
                    CType(f, Login).txtUserName.Text = reply.Split("/"c)(0)
                    CType(f, Login).txtPassword.Text = reply.Split("/"c)(1)
                    CType(f, Login).btnOk.PerformClick()
                End If
            ElseIf box IsNot Nothing Then
                If reply Is Nothing Then
                    buttons.Find(Function(b) b.Text = "Cancel").PerformClick()
                Else
                    box.Text = reply
                    buttons.Find(Function(b) b.Text = "OK").PerformClick()
                End If
            Else
                buttons.Find(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
            End If
            Exit Sub
        Next
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Pump.Stop()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            f.Dispose()
        Next
    End Sub

End Class
