' Adds a new contact through a form: the load step fills the group list, the photo button only
' records a chosen file path, and OK validates input, saves the contact through _Friend, works out
' its new id, copies the photo and adds a node to the parent Main window's tree. The Path field
' carries the photo choice from the photo button to OK. The first field makes the birthday hint
' clear on the first focus after each save.
Imports System.IO
Imports System.IO.Path
Imports System.Collections
Imports Logic

Partial Public Class NewFriend

	Public Sub New()
		MyBase.New()

		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()

		'在 InitializeComponent() 调用之后添加任何初始化
	End Sub

	''' <summary>
	''' The group text is set before Load fills cmbGroup's items, so it is shown as typed even if it
	''' matches no item.
	''' </summary>
	Public Sub New(ByVal GroupString As String)
		Me.New()
		Me.cmbGroup.Text = GroupString
	End Sub

    Private PhotoName As String
    ''' <summary>
    ''' Set back to True after a successful save, so the hint restored at that point is cleared
    ''' again on the next focus.
    ''' </summary>
    Private first As Boolean = True 'First=T  是第一次点击textbox
    ''' <summary>
    ''' Stays Nothing until a file is chosen; then File.Exists is False on OK and no photo is
    ''' copied.
    ''' </summary>
    Private Path As String

	Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
		Me.Close()
    End Sub

    Private Sub NewFriend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Logic.FriendGroup.AllGroup()
        Dim i As Integer
        For i = 0 To Logic.FriendGroup.AllGroupName.Count - 1 '为“所在组”的combobox装载数据
            ' AllId and AllGroupName are read as parallel lists by index, giving items like
            ' "2.Family"; this "id.name" text is later matched against tree node text.
            cmbGroup.Items.Add(Logic.FriendGroup.AllId(i) & "." & Logic.FriendGroup.AllGroupName(i))
        Next
    End Sub

    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        Try
            OpenFileDialog1.InitialDirectory = "c:\"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Path = OpenFileDialog1.FileName
                btnPhoto.Text = "重新选择"
            End If
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If Not _public.VerifySelect("性别", cmbSex) Then Exit Sub '验证性别是否选择
            If Not _public.VerifySelect("所在组", cmbGroup) Then Exit Sub '验证所在组是否选择
            '当 "姓名"不为空时在执行以下操作
            If txtName.Text = "" Then
                MsgBox("请先输入好友的姓名！", MsgBoxStyle.Information, "晨风提示！")
                Exit Sub
            End If
            Dim mydate As Date '声明一个日期变量mydate
            Try
                '判断生日是否正确，若不正确将系统时间给mydate
                If txtBirthday.Text = "" Or txtBirthday.Text = "例：1986-03-15" Then
                    mydate = Now
                Else
                    mydate = Date.Parse(txtBirthday.Text)
                End If
            Catch ex As Exception
                mydate = Now
            End Try
            Dim h As Integer, NewId As Long, tmpId As String
            'GetIdByName(text) 的gettext为姓名
            _Friend.GetIdByName(txtName.Text.Trim)
            ' A copy, since the next GetIdByName refills _Friend.AllID itself.
            Dim AllId As New ArrayList(_Friend.AllID)
            _Friend.NewFriend(txtName.Text, cmbSex.Text, mydate, txtTel.Text, txthandset.Text, txtEmail.Text, txtQQ.Text, txtWeb.Text, txtAddress.Text, "晨风联系册,我是李明,你是谁", txtOther.Text, _public.GetID(cmbGroup.Text))
            ' If old ids were {3,7} and the lookup now gives {3,7,12}, only 12 is absent from the
            ' copy, so NewId becomes 12; with no earlier namesake, the single match is taken at
            ' index 0.
            If AllId.Count > 0 Then
                '判断新添加朋友的Id
                _Friend.GetIdByName(txtName.Text)
                For h = 0 To _Friend.AllID.Count - 1
                    tmpId = _Friend.AllID(h)
                    ' The new contact's id is the one that none of the old ids equals.
                    If Not AllId.Contains(tmpId) Then NewId = _Friend.AllID(h)
                Next
            Else
                '获取新添加朋友的Id
                _Friend.GetIdByName(txtName.Text)
                NewId = _Friend.AllID(0)
            End If
            If IO.File.Exists(Path) Then
                '与图片相关的
                Dim MyFile As New IO.FileInfo(Path)
                Dim extension As String
                extension = MyFile.Extension
                ' The overwrite flag lets a copy with the same id and name replace an older file;
                ' id 12, name Tom and ".jpg" give "12.Tom.jpg".
                MyFile.CopyTo(Application.StartupPath + "\photo\" + CType(NewId, String) + "." + txtName.Text + extension, True)
                PhotoName = txtName.Text + extension
                _Friend.UpdatePhoto(NewId, CType(NewId, String) + "." + txtName.Text + extension)
            End If
            '在treeview 添加朋友（节点）信息
            Dim mytreenode As New TreeNode    '设置新节点
            mytreenode.Text = CType(NewId, String) + "." + txtName.Text.Trim
            ' If the form has no MdiParent of type Main, a later member access throws and the
            ' outer Catch shows the message.
            Dim myMain As Main = CType(MdiParent, Main)
            Dim tn As TreeNode
            ' Only top-level nodes whose text equals the combobox text exactly receive the node;
            ' with no match the contact is saved but not shown.
            For Each tn In myMain.TreeView1.Nodes
                If tn.Text = cmbGroup.Text Then
                    tn.Nodes.Add(mytreenode)
                    tn.Expand()
                End If
            Next
            '初始化窗体
            txtAddress.Text = ""
            ' Sex and group are left as chosen, so the next contact reuses them.
            txtBirthday.Text = "例：1986-03-15"
            txtEmail.Text = ""
            txthandset.Text = ""
            txtName.Text = ""
            txtOther.Text = ""
            txtQQ.Text = ""
            txtTel.Text = ""
            txtWeb.Text = ""
            btnPhoto.Text = "上传照片"
            Path = Nothing
            '初始化first
            first = True
        Catch ex As Exception
            MsgBox(ex.Message + ex.Source, MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to the Enter (focus) event, not a mouse event.
    ''' </summary>
    Private Sub txtBirthday_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBirthday.Enter
        If first Then
            txtBirthday.Text = ""
            first = False
        End If
    End Sub

End Class
