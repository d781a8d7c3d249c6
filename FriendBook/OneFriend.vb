' Shows one friend's record in an MDI child window and saves edits back through _Friend. The
' constructor stores the id, name and group string in fields. Load uses them to fill the group
' list, the detail boxes and the photo from the "photo" folder under the startup path. Saving
' writes every field. When the trimmed name has changed, it also renames the photo file, the tree
' node in the parent Main window and the cached birthday name. FriendNoPhoto and photoname carry
' the photo state between Load, save and the photo menu.
Imports Logic
Imports System.IO

Public Class OneFriend

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Use this overload to open a friend. The parameterless one leaves FriendID at 0 and
    ''' FriendName empty, which Load then queries and shows. The caption uses the same "id.name"
    ''' form as the tree node that save renames.
    ''' </summary>
    Public Sub New(ByVal id As Long, ByVal name As String, ByVal GroupString As String)
        Me.New()
        Me.Text = id & "." & name
        FriendID = id
        FriendName = name
        FriendGroup = GroupString
        cmbGroup.Text = GroupString
    End Sub

    Private FriendID As Long
    Private FriendName As String
    Private FriendGroup As String
    Private photoname As String
    ''' <summary>
    ''' Set only when Load finds no photo file. A save then skips the file rename, and a cancelled
    ''' photo dialog shows the default image.
    ''' </summary>
    Private FriendNoPhoto As Boolean

    Private Sub OneFriend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            Logic.FriendGroup.AllGroup()
            ' Each entry is formatted "id.name", so group 3 named Family appears as "3.Family".
            For i = 0 To Logic.FriendGroup.AllGroupName.Count - 1
                cmbGroup.Items.Add(Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i))
            Next
            txtName.Text = FriendName
            _Friend.GetInfo(FriendID)
            cmbSex.Text = _Friend.sex
            txtBirthday.Text = _Friend.birthday
            txtAge.Text = FriendAge(_Friend.birthday)
            txtTel.Text = _Friend.phone
            txthandset.Text = _Friend.handset
            txtEmail.Text = _Friend.email
            txtQQ.Text = _Friend.qq
            txtWeb.Text = _Friend.web
            If txtWeb.Text <> "" Then
                btnGoToWeb.Visible = True
            Else
                btnGoToWeb.Visible = False
            End If
            If txtEmail.Text <> "" Then
                Button3.Visible = True
            Else
                Button3.Visible = False
            End If
            txtAddress.Text = _Friend.address
            txtOther.Text = _Friend.other
            photoname = _Friend.photo
            ' Falls back to the first ImageList1 image when the stored name has no file in the
            ' photo folder.
            If IO.File.Exists(Application.StartupPath & "\photo\" & photoname) Then
                photo.Image = Image.FromFile(New FileInfo(Application.StartupPath & "\photo\" & photoname).FullName)
            Else
                photo.Image = ImageList1.Images(0)
                FriendNoPhoto = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "星河提示！")
        End Try
    End Sub

    Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Counts calendar years plus one and ignores month and day. For example, birth year 1990 in
    ''' 2024 gives |1990-2024|+1 = 35.
    ''' </summary>
    Private Function FriendAge(ByVal birthday As Date) As Integer
        FriendAge = Math.Abs(birthday.Year - Now.Year) + 1
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Passes Nothing for both arguments, which the save handler never reads.
        btnOk_Click(Nothing, Nothing)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If Not _public.VerifySelect("性别", cmbSex) Then Exit Sub
            If Not _public.VerifySelect("所在组", cmbGroup) Then Exit Sub
            _Friend.ModFriend(FriendID, txtName.Text, cmbSex.Text, txtBirthday.Text, _
            txtTel.Text, txthandset.Text, txtEmail.Text, txtQQ.Text, _
            txtWeb.Text, txtAddress.Text, txtOther.Text, _public.GetID(cmbGroup.Text))
            ' Only a changed trimmed name needs the photo, node, caption and birthday list brought
            ' in line.
            If FriendName = txtName.Text.Trim Then
            Else
                If Not FriendNoPhoto Then
                    ' Image.FromFile keeps the file open, so the image must be released before
                    ' MoveTo can rename it.
                    photo.Image.Dispose()
                    Dim f As New FileInfo(Application.StartupPath & "\photo\" & photoname)
                    Dim ext = f.Extension
                    ' The new file name is id, trimmed name and the old extension. For example, id
                    ' 7, name Li and ".jpg" give "7.Li.jpg".
                    photoname = FriendID & "." & txtName.Text.Trim & ext
                    f.MoveTo(Application.StartupPath & "\photo\" & photoname)
                    _Friend.UpdatePhoto(FriendID, photoname)
                    photo.Image = Image.FromFile(New FileInfo(Application.StartupPath & "\photo\" & photoname).FullName)
                End If
                Dim mymain As Main = CType(MdiParent, Main)
                ' The node is looked up under this window's group string and retitled from the old
                ' "id.name" to the new one.
                _public.UpdateNodeText(FriendID & "." & FriendName, FriendID & "." & txtName.Text.Trim, _public.FindNode(Me.FriendGroup, mymain.TreeView1))
                FriendName = txtName.Text.Trim
                Me.Text = FriendID & "." & FriendName
                Dim i As Integer
                ' BirthdayNames is indexed in step with birthdayIds, so the matching position is
                ' the one updated.
                For i = 0 To _public.birthdayIds.Count - 1
                    If _public.birthdayIds(i) = FriendID Then _public.BirthdayNames(i) = FriendName
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "星河提示！")
        End Try
    End Sub

    Private Sub btnGoToWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToWeb.Click
        Try
            If Not Me.txtWeb.Text.StartsWith("http://") AndAlso Not Me.txtWeb.Text.StartsWith("https://") Then Me.txtWeb.Text = "http://" & Me.txtWeb.Text
            Process.Start(Me.txtWeb.Text)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "星河提示！")
        End Try

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            Dim oldpic = photoname
            ' Released before the dialog so CopyTo can overwrite the current photo file when the
            ' new one gets the same name, and taken out of the box, which must not paint it now.
            photo.Image.Dispose()
            photo.Image = Nothing
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim fullpath = Me.OpenFileDialog1.FileName
                Dim f As New FileInfo(fullpath)
                Dim ext = f.Extension
                ' The file is named from the saved FriendName, not the name box, so an unsaved
                ' rename is not used here.
                photoname = FriendID & "." & FriendName & ext
                f.CopyTo(Application.StartupPath & "\photo\" & photoname, True)
                FriendNoPhoto = False
                photo.Image = Image.FromFile(New FileInfo(Application.StartupPath & "\photo\" & photoname).FullName)
                _Friend.UpdatePhoto(FriendID, photoname)
            Else
                ' On cancel, the picture shown before the dialog comes back, read again from its
                ' file.
                If FriendNoPhoto Then
                    photo.Image = ImageList1.Images(0)
                Else
                    photo.Image = Image.FromFile(New FileInfo(Application.StartupPath & "\photo\" & oldpic).FullName)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "星河提示！")
            ' The old picture was released above, so the default one takes its place.
            photo.Image = ImageList1.Images(0)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Process.Start("mailto:" & Me.txtEmail.Text)
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "星河提示！")
        End Try

    End Sub

    Private Sub txtOther_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOther.KeyUp
        ' Tab inserts five spaces at the caret instead of moving focus. The caret is then placed
        ' after them.
        If e.KeyValue = System.Windows.Forms.Keys.Tab Then
            Dim point As Long = txtOther.SelectionStart
            e.Handled = True
            Me.txtOther.Text = txtOther.Text.Insert(point, "     ")
            txtOther.SelectionStart = point + 5
            txtOther.SelectionLength = 0
        End If
    End Sub
End Class
