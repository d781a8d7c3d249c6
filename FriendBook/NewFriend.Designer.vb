Partial Public Class NewFriend
    Inherits System.Windows.Forms.Form

	'窗体重写 Dispose，以清理组件列表。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows 窗体设计器需要该过程。
	Private components As System.ComponentModel.IContainer

	'注意:	以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents txtBirthday As System.Windows.Forms.TextBox
	Friend WithEvents txtTel As System.Windows.Forms.TextBox
	Friend WithEvents txthandset As System.Windows.Forms.TextBox
	Friend WithEvents txtEmail As System.Windows.Forms.TextBox
	Friend WithEvents txtQQ As System.Windows.Forms.TextBox
	Friend WithEvents txtWeb As System.Windows.Forms.TextBox
	Friend WithEvents txtAddress As System.Windows.Forms.TextBox
	Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
	Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents btnPhoto As System.Windows.Forms.Button
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents btnOk As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents btnCannel As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtOther As System.Windows.Forms.RichTextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NewFriend))
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.txtBirthday = New System.Windows.Forms.TextBox
		Me.txtTel = New System.Windows.Forms.TextBox
		Me.txthandset = New System.Windows.Forms.TextBox
		Me.txtEmail = New System.Windows.Forms.TextBox
		Me.txtQQ = New System.Windows.Forms.TextBox
		Me.txtWeb = New System.Windows.Forms.TextBox
		Me.txtAddress = New System.Windows.Forms.TextBox
		Me.cmbSex = New System.Windows.Forms.ComboBox
		Me.cmbGroup = New System.Windows.Forms.ComboBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.btnPhoto = New System.Windows.Forms.Button
		Me.btnOk = New System.Windows.Forms.Button
		Me.btnCannel = New System.Windows.Forms.Button
		Me.txtOther = New System.Windows.Forms.RichTextBox
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(24, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(42, 17)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "姓名："
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(24, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(42, 17)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "性别："
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(24, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(42, 17)
		Me.Label3.TabIndex = 0
		Me.Label3.Text = "生日："
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(24, 88)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(42, 17)
		Me.Label4.TabIndex = 0
		Me.Label4.Text = "电话："
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(24, 112)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(42, 17)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "手机："
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(24, 136)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(54, 17)
		Me.Label6.TabIndex = 0
		Me.Label6.Text = "E-MAIL："
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(24, 160)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(29, 17)
		Me.Label7.TabIndex = 0
		Me.Label7.Text = "QQ："
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(24, 184)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(66, 17)
		Me.Label8.TabIndex = 0
		Me.Label8.Text = "个人主页："
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(24, 208)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(66, 17)
		Me.Label9.TabIndex = 0
		Me.Label9.Text = "详细地址："
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(176, 104)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(54, 17)
		Me.Label10.TabIndex = 0
		Me.Label10.Text = "所有组："
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(176, 16)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(42, 17)
		Me.Label11.TabIndex = 0
		Me.Label11.Text = "备注："
		'
		'txtName
		'
		Me.txtName.Location = New System.Drawing.Point(72, 16)
		Me.txtName.MaxLength = 20
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(80, 21)
		Me.txtName.TabIndex = 1
		Me.txtName.Text = ""
		'
		'txtBirthday
		'
		Me.txtBirthday.Location = New System.Drawing.Point(72, 64)
		Me.txtBirthday.MaxLength = 250
		Me.txtBirthday.Name = "txtBirthday"
		Me.txtBirthday.Size = New System.Drawing.Size(80, 21)
		Me.txtBirthday.TabIndex = 1
		Me.txtBirthday.Text = "例：1986-03-15"
		Me.ToolTip1.SetToolTip(Me.txtBirthday, "例：1986-03-15")
		'
		'txtTel
		'
		Me.txtTel.Location = New System.Drawing.Point(72, 88)
		Me.txtTel.MaxLength = 30
		Me.txtTel.Name = "txtTel"
		Me.txtTel.Size = New System.Drawing.Size(80, 21)
		Me.txtTel.TabIndex = 1
		Me.txtTel.Text = ""
		'
		'txthandset
		'
		Me.txthandset.Location = New System.Drawing.Point(72, 112)
		Me.txthandset.MaxLength = 30
		Me.txthandset.Name = "txthandset"
		Me.txthandset.Size = New System.Drawing.Size(80, 21)
		Me.txthandset.TabIndex = 1
		Me.txthandset.Text = ""
		'
		'txtEmail
		'
		Me.txtEmail.Location = New System.Drawing.Point(72, 136)
		Me.txtEmail.MaxLength = 250
		Me.txtEmail.Name = "txtEmail"
		Me.txtEmail.Size = New System.Drawing.Size(80, 21)
		Me.txtEmail.TabIndex = 1
		Me.txtEmail.Text = ""
		'
		'txtQQ
		'
		Me.txtQQ.Location = New System.Drawing.Point(72, 160)
		Me.txtQQ.MaxLength = 20
		Me.txtQQ.Name = "txtQQ"
		Me.txtQQ.Size = New System.Drawing.Size(80, 21)
		Me.txtQQ.TabIndex = 1
		Me.txtQQ.Text = ""
		'
		'txtWeb
		'
		Me.txtWeb.Location = New System.Drawing.Point(88, 184)
		Me.txtWeb.MaxLength = 250
		Me.txtWeb.Name = "txtWeb"
		Me.txtWeb.Size = New System.Drawing.Size(248, 21)
		Me.txtWeb.TabIndex = 1
		Me.txtWeb.Text = ""
		'
		'txtAddress
		'
		Me.txtAddress.Location = New System.Drawing.Point(88, 208)
		Me.txtAddress.MaxLength = 250
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.Size = New System.Drawing.Size(248, 21)
		Me.txtAddress.TabIndex = 1
		Me.txtAddress.Text = ""
		'
		'cmbSex
		'
		Me.cmbSex.Items.AddRange(New Object() {"男", "女"})
		Me.cmbSex.Location = New System.Drawing.Point(72, 40)
		Me.cmbSex.Name = "cmbSex"
		Me.cmbSex.Size = New System.Drawing.Size(56, 20)
		Me.cmbSex.TabIndex = 2
		Me.cmbSex.Text = "男"
		'
		'cmbGroup
		'
		Me.cmbGroup.Location = New System.Drawing.Point(240, 104)
		Me.cmbGroup.Name = "cmbGroup"
		Me.cmbGroup.Size = New System.Drawing.Size(96, 20)
		Me.cmbGroup.TabIndex = 2
		Me.cmbGroup.Text = "1.我的好友"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(176, 144)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(66, 17)
		Me.Label12.TabIndex = 0
		Me.Label12.Text = "上传照片："
		'
		'btnPhoto
		'
		Me.btnPhoto.Location = New System.Drawing.Point(248, 144)
		Me.btnPhoto.Name = "btnPhoto"
		Me.btnPhoto.Size = New System.Drawing.Size(80, 24)
		Me.btnPhoto.TabIndex = 4
		Me.btnPhoto.Text = "选择照片"
		'
		'btnOk
		'
		Me.btnOk.Location = New System.Drawing.Point(112, 248)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.Size = New System.Drawing.Size(56, 23)
		Me.btnOk.TabIndex = 5
		Me.btnOk.Text = "确定"
		'
		'btnCannel
		'
		Me.btnCannel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCannel.Location = New System.Drawing.Point(208, 248)
		Me.btnCannel.Name = "btnCannel"
		Me.btnCannel.Size = New System.Drawing.Size(56, 23)
		Me.btnCannel.TabIndex = 5
		Me.btnCannel.Text = "取消"
		'
		'txtOther
		'
		Me.txtOther.Location = New System.Drawing.Point(176, 40)
		Me.txtOther.Name = "txtOther"
		Me.txtOther.Size = New System.Drawing.Size(192, 56)
		Me.txtOther.TabIndex = 6
		Me.txtOther.Text = ""
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.Filter = "位图文件|*.bmp|JPEG|*.JPG;*.jpeg;*.jpe|GIF|*.GIF|所有图形文件|*.bmp;*.gif;*.jpg;*.jpeg;*.jpe"
		Me.OpenFileDialog1.FilterIndex = 4
		Me.OpenFileDialog1.Title = "选择一张照片"
		'
		'NewFriend
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(255, Byte))
		Me.ClientSize = New System.Drawing.Size(392, 286)
		Me.Controls.Add(Me.txtOther)
		Me.Controls.Add(Me.btnOk)
		Me.Controls.Add(Me.btnPhoto)
		Me.Controls.Add(Me.cmbSex)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.txtBirthday)
		Me.Controls.Add(Me.txtTel)
		Me.Controls.Add(Me.txthandset)
		Me.Controls.Add(Me.txtEmail)
		Me.Controls.Add(Me.txtQQ)
		Me.Controls.Add(Me.txtWeb)
		Me.Controls.Add(Me.txtAddress)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.cmbGroup)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.btnCannel)
		Me.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(64, Byte), CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(402, 322)
		Me.MinimumSize = New System.Drawing.Size(402, 322)
		Me.Name = "NewFriend"
		Me.Text = "添加朋友"
		Me.ToolTip1.SetToolTip(Me, "例：1986-03-15")
		Me.ResumeLayout(False)

	End Sub

End Class
