Imports Logic
Imports FriendBook.Share.PublicVariable
Imports System.Threading
Imports FriendBook.Share
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class Main
    Inherits System.Windows.Forms.Form
#Region " Windows 窗体设计器生成的代码 "

    ' 注意: 以下过程是 Windows 窗体设计器所必需的
    ' 可以使用 Windows 窗体设计器修改它。
    ' 不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Main))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem62 = New System.Windows.Forms.MenuItem
        Me.line1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.line2 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.line3 = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.line5 = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.line4 = New System.Windows.Forms.MenuItem
        Me.mnuNotePassword = New System.Windows.Forms.MenuItem
        Me.mnuNoteCannelPassword = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem50 = New System.Windows.Forms.MenuItem
        Me.MenuItem61 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.line6 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem51 = New System.Windows.Forms.MenuItem
        Me.MenuItem58 = New System.Windows.Forms.MenuItem
        Me.MenuItem53 = New System.Windows.Forms.MenuItem
        Me.MenuItem54 = New System.Windows.Forms.MenuItem
        Me.MenuItem55 = New System.Windows.Forms.MenuItem
        Me.MenuItem56 = New System.Windows.Forms.MenuItem
        Me.MenuItem57 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton22 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton14 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton21 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton15 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton16 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton17 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton18 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton19 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton20 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton23 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton24 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton25 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton26 = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnLock = New System.Windows.Forms.Button
        Me.btnShutDown = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabFriend = New System.Windows.Forms.TabPage
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuGroupNew = New System.Windows.Forms.MenuItem
        Me.mnuGroupUpdate = New System.Windows.Forms.MenuItem
        Me.mnuGroupDel = New System.Windows.Forms.MenuItem
        Me.mnuGroupFriend = New System.Windows.Forms.MenuItem
        Me.mnuGroupTotal = New System.Windows.Forms.MenuItem
        Me.mnuGroupline = New System.Windows.Forms.MenuItem
        Me.mnuGroupAdmin = New System.Windows.Forms.MenuItem
        Me.mnuFriendShow = New System.Windows.Forms.MenuItem
        Me.mnuFriendPhoto = New System.Windows.Forms.MenuItem
        Me.mnuFriendUpdate = New System.Windows.Forms.MenuItem
        Me.MnuFriendDel = New System.Windows.Forms.MenuItem
        Me.mnuGroupFind = New System.Windows.Forms.MenuItem
        Me.mnuFriendMove = New System.Windows.Forms.MenuItem
        Me.TabOther = New System.Windows.Forms.TabPage
        Me.TreeView2 = New System.Windows.Forms.TreeView
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.noteGroupNew = New System.Windows.Forms.MenuItem
        Me.noteGroupMod = New System.Windows.Forms.MenuItem
        Me.noteGroupDel = New System.Windows.Forms.MenuItem
        Me.noteGroupNote = New System.Windows.Forms.MenuItem
        Me.noteGroupTen = New System.Windows.Forms.MenuItem
        Me.noteGroupTotal = New System.Windows.Forms.MenuItem
        Me.noteGroupLine = New System.Windows.Forms.MenuItem
        Me.noteGroupAdmin = New System.Windows.Forms.MenuItem
        Me.noteShow = New System.Windows.Forms.MenuItem
        Me.noteUpdate = New System.Windows.Forms.MenuItem
        Me.noteDel = New System.Windows.Forms.MenuItem
        Me.noteFind = New System.Windows.Forms.MenuItem
        Me.noteMove = New System.Windows.Forms.MenuItem
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Message = New System.Windows.Forms.Label
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem49 = New System.Windows.Forms.MenuItem
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabFriend.SuspendLayout()
        Me.TabOther.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem14, Me.MenuItem13, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem18, Me.MenuItem20, Me.MenuItem62, Me.line1, Me.MenuItem4, Me.MenuItem5, Me.line2, Me.MenuItem2})
        Me.MenuItem1.OwnerDraw = True
        Me.MenuItem1.Text = "文件(&F)"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 0
        Me.MenuItem18.OwnerDraw = True
        Me.MenuItem18.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.MenuItem18.Text = "帐号管理(N)..."
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 1
        Me.MenuItem20.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem21, Me.MenuItem46, Me.MenuItem22, Me.MenuItem23})
        Me.MenuItem20.OwnerDraw = True
        Me.MenuItem20.Text = "相册"
        Me.MenuItem20.Visible = False
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 0
        Me.MenuItem21.Text = "浏览相册(&L)"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 1
        Me.MenuItem46.Text = "创建相册(&C)"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "上传照片(&U)"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 3
        Me.MenuItem23.Text = "查找照片(&F)"
        '
        'MenuItem62
        '
        Me.MenuItem62.Index = 2
        Me.MenuItem62.OwnerDraw = True
        Me.MenuItem62.Text = "开机启动(&I)"
        '
        'line1
        '
        Me.line1.Index = 3
        Me.line1.OwnerDraw = True
        Me.line1.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.OwnerDraw = True
        Me.MenuItem4.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.MenuItem4.Text = "关闭(&Q)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.OwnerDraw = True
        Me.MenuItem5.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftQ
        Me.MenuItem5.Text = "关闭所有(&U)"
        '
        'line2
        '
        Me.line2.Index = 6
        Me.line2.OwnerDraw = True
        Me.line2.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.OwnerDraw = True
        Me.MenuItem2.Text = "退出(&X)"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 1
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem19, Me.MenuItem39, Me.MenuItem40, Me.line3, Me.MenuItem42, Me.MenuItem43, Me.MenuItem35})
        Me.MenuItem14.OwnerDraw = True
        Me.MenuItem14.Text = "好友信息(&R)"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 0
        Me.MenuItem19.OwnerDraw = True
        Me.MenuItem19.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MenuItem19.Text = "新朋友(&N)..."
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 1
        Me.MenuItem39.OwnerDraw = True
        Me.MenuItem39.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.MenuItem39.Text = "删除好友(&D)..."
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 2
        Me.MenuItem40.OwnerDraw = True
        Me.MenuItem40.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuItem40.Text = "查找好友(&F)..."
        '
        'line3
        '
        Me.line3.Index = 3
        Me.line3.OwnerDraw = True
        Me.line3.Text = "-"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 4
        Me.MenuItem42.OwnerDraw = True
        Me.MenuItem42.Shortcut = System.Windows.Forms.Shortcut.CtrlG
        Me.MenuItem42.Text = "好友分组管理(&A)"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 5
        Me.MenuItem43.OwnerDraw = True
        Me.MenuItem43.Text = "过生日的好友(&B)..."
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 6
        Me.MenuItem35.OwnerDraw = True
        Me.MenuItem35.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.MenuItem35.Text = "好友总数(&T)"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem37, Me.MenuItem38, Me.line5, Me.MenuItem41, Me.MenuItem45, Me.MenuItem34, Me.line4, Me.mnuNotePassword, Me.mnuNoteCannelPassword})
        Me.MenuItem13.OwnerDraw = True
        Me.MenuItem13.Text = "心情日记(&N)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 0
        Me.MenuItem16.OwnerDraw = True
        Me.MenuItem16.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftN
        Me.MenuItem16.Text = "新日记(&N)..."
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 1
        Me.MenuItem37.OwnerDraw = True
        Me.MenuItem37.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftD
        Me.MenuItem37.Text = "删除日记(&D)..."
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 2
        Me.MenuItem38.OwnerDraw = True
        Me.MenuItem38.Shortcut = System.Windows.Forms.Shortcut.ShiftF3
        Me.MenuItem38.Text = "查找日记(&F)..."
        '
        'line5
        '
        Me.line5.Index = 3
        Me.line5.OwnerDraw = True
        Me.line5.Text = "-"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 4
        Me.MenuItem41.OwnerDraw = True
        Me.MenuItem41.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftG
        Me.MenuItem41.Text = "日记分组管理(&G)"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 5
        Me.MenuItem45.OwnerDraw = True
        Me.MenuItem45.Text = "最近10篇日记(&T)..."
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 6
        Me.MenuItem34.OwnerDraw = True
        Me.MenuItem34.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftT
        Me.MenuItem34.Text = "日记总数(&T)"
        '
        'line4
        '
        Me.line4.Index = 7
        Me.line4.OwnerDraw = True
        Me.line4.Text = "-"
        '
        'mnuNotePassword
        '
        Me.mnuNotePassword.Index = 8
        Me.mnuNotePassword.OwnerDraw = True
        Me.mnuNotePassword.Text = "设置访问密码(&S)"
        '
        'mnuNoteCannelPassword
        '
        Me.mnuNoteCannelPassword.Index = 9
        Me.mnuNoteCannelPassword.OwnerDraw = True
        Me.mnuNoteCannelPassword.Text = "取消访问密码(&U)"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem36, Me.MenuItem8, Me.MenuItem50, Me.MenuItem61})
        Me.MenuItem10.OwnerDraw = True
        Me.MenuItem10.Text = "工具(&T)"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 0
        Me.MenuItem36.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem7})
        Me.MenuItem36.OwnerDraw = True
        Me.MenuItem36.Text = "照片管理(&P)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.OwnerDraw = True
        Me.MenuItem9.Text = "清除无用照片(&C)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.OwnerDraw = True
        Me.MenuItem7.Text = "列出好友照片(&L)..."
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem24, Me.MenuItem25})
        Me.MenuItem8.OwnerDraw = True
        Me.MenuItem8.Text = "数据库(&D)"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 0
        Me.MenuItem24.OwnerDraw = True
        Me.MenuItem24.Text = "备份(&C)..."
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.OwnerDraw = True
        Me.MenuItem25.Text = "还原(&R)..."
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 2
        Me.MenuItem50.OwnerDraw = True
        Me.MenuItem50.Text = "任务管理器(&M)..."
        '
        'MenuItem61
        '
        Me.MenuItem61.Index = 3
        Me.MenuItem61.OwnerDraw = True
        Me.MenuItem61.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftC
        Me.MenuItem61.Text = "图片格式转换(&O)..."
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem27, Me.MenuItem48, Me.MenuItem26, Me.line6, Me.MenuItem29, Me.MenuItem30, Me.MenuItem31, Me.MenuItem51})
        Me.MenuItem11.OwnerDraw = True
        Me.MenuItem11.Text = "窗口(W)"
        '
        'MenuItem27
        '
        Me.MenuItem27.Checked = True
        Me.MenuItem27.Index = 0
        Me.MenuItem27.OwnerDraw = True
        Me.MenuItem27.Text = "显示管理面板"
        '
        'MenuItem48
        '
        Me.MenuItem48.Checked = True
        Me.MenuItem48.Index = 1
        Me.MenuItem48.OwnerDraw = True
        Me.MenuItem48.Text = "显示任务"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 2
        Me.MenuItem26.OwnerDraw = True
        Me.MenuItem26.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.MenuItem26.Text = "刷新(&S)"
        '
        'line6
        '
        Me.line6.Index = 3
        Me.line6.OwnerDraw = True
        Me.line6.Text = "-"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 4
        Me.MenuItem29.OwnerDraw = True
        Me.MenuItem29.Text = "窗体层叠(&C)"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 5
        Me.MenuItem30.OwnerDraw = True
        Me.MenuItem30.Text = "水平平铺(&S)"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 6
        Me.MenuItem31.OwnerDraw = True
        Me.MenuItem31.Text = "垂直平铺(&H)"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 7
        Me.MenuItem51.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem58, Me.MenuItem53, Me.MenuItem54, Me.MenuItem55, Me.MenuItem56, Me.MenuItem57})
        Me.MenuItem51.OwnerDraw = True
        Me.MenuItem51.Text = "软件透明度"
        '
        'MenuItem58
        '
        Me.MenuItem58.Checked = True
        Me.MenuItem58.Index = 0
        Me.MenuItem58.OwnerDraw = True
        Me.MenuItem58.Text = "不透明"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 1
        Me.MenuItem53.OwnerDraw = True
        Me.MenuItem53.Text = "5%"
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 2
        Me.MenuItem54.OwnerDraw = True
        Me.MenuItem54.Text = "25%"
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 3
        Me.MenuItem55.OwnerDraw = True
        Me.MenuItem55.Text = "50%"
        '
        'MenuItem56
        '
        Me.MenuItem56.Index = 4
        Me.MenuItem56.OwnerDraw = True
        Me.MenuItem56.Text = "75%"
        '
        'MenuItem57
        '
        Me.MenuItem57.Index = 5
        Me.MenuItem57.OwnerDraw = True
        Me.MenuItem57.Text = "90%"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 5
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem17, Me.MenuItem28})
        Me.MenuItem12.OwnerDraw = True
        Me.MenuItem12.Text = "帮助(&H)"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.OwnerDraw = True
        Me.MenuItem15.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem15.Text = "帮助主题(&T)..."
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 1
        Me.MenuItem17.OwnerDraw = True
        Me.MenuItem17.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.MenuItem17.Text = "关于(&A)..."
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 2
        Me.MenuItem28.OwnerDraw = True
        Me.MenuItem28.Text = "作者信息(&C)..."
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton22, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11, Me.ToolBarButton12, Me.ToolBarButton13, Me.ToolBarButton14, Me.ToolBarButton21, Me.ToolBarButton15, Me.ToolBarButton16, Me.ToolBarButton17, Me.ToolBarButton18, Me.ToolBarButton19, Me.ToolBarButton20, Me.ToolBarButton23, Me.ToolBarButton24, Me.ToolBarButton25, Me.ToolBarButton26})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(640, 28)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 13
        Me.ToolBarButton3.ToolTipText = "修改用户密码"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 3
        Me.ToolBarButton4.ToolTipText = "用户管理"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 7
        Me.ToolBarButton6.ToolTipText = "列出所有朋友照片"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 12
        Me.ToolBarButton7.ToolTipText = "备份数据库"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton8.ToolTipText = "删除好友"
        '
        'ToolBarButton22
        '
        Me.ToolBarButton22.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 4
        Me.ToolBarButton10.ToolTipText = "新朋友"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.ImageIndex = 15
        Me.ToolBarButton11.ToolTipText = "删除好友"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.ImageIndex = 8
        Me.ToolBarButton12.ToolTipText = "查找好友"
        '
        'ToolBarButton13
        '
        Me.ToolBarButton13.ImageIndex = 17
        Me.ToolBarButton13.ToolTipText = "好友分组管理"
        '
        'ToolBarButton14
        '
        Me.ToolBarButton14.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton21
        '
        Me.ToolBarButton21.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton15
        '
        Me.ToolBarButton15.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton16
        '
        Me.ToolBarButton16.ImageIndex = 16
        Me.ToolBarButton16.ToolTipText = "写日记"
        '
        'ToolBarButton17
        '
        Me.ToolBarButton17.ImageIndex = 18
        Me.ToolBarButton17.ToolTipText = "删除日记"
        '
        'ToolBarButton18
        '
        Me.ToolBarButton18.ImageIndex = 19
        Me.ToolBarButton18.ToolTipText = "查找日记"
        '
        'ToolBarButton19
        '
        Me.ToolBarButton19.ImageIndex = 20
        Me.ToolBarButton19.ToolTipText = "日记分组管理"
        '
        'ToolBarButton20
        '
        Me.ToolBarButton20.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton23
        '
        Me.ToolBarButton23.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton24
        '
        Me.ToolBarButton24.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton25
        '
        Me.ToolBarButton25.ImageIndex = 21
        Me.ToolBarButton25.ToolTipText = "帮助"
        '
        'ToolBarButton26
        '
        Me.ToolBarButton26.ImageIndex = 11
        Me.ToolBarButton26.ToolTipText = "退出"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnLock)
        Me.Panel1.Controls.Add(Me.btnShutDown)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 426)
        Me.Panel1.TabIndex = 1
        '
        'btnLock
        '
        Me.btnLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLock.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLock.ImageIndex = 0
        Me.btnLock.ImageList = Me.ImageList1
        Me.btnLock.Location = New System.Drawing.Point(152, 0)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(24, 24)
        Me.btnLock.TabIndex = 1
        '
        'btnShutDown
        '
        Me.btnShutDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShutDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShutDown.Image = CType(resources.GetObject("btnShutDown.Image"), System.Drawing.Image)
        Me.btnShutDown.Location = New System.Drawing.Point(176, 0)
        Me.btnShutDown.Name = "btnShutDown"
        Me.btnShutDown.Size = New System.Drawing.Size(24, 24)
        Me.btnShutDown.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabFriend)
        Me.TabControl1.Controls.Add(Me.TabOther)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(200, 426)
        Me.TabControl1.TabIndex = 0
        '
        'tabFriend
        '
        Me.tabFriend.Controls.Add(Me.TreeView1)
        Me.tabFriend.Location = New System.Drawing.Point(4, 23)
        Me.tabFriend.Name = "tabFriend"
        Me.tabFriend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabFriend.Size = New System.Drawing.Size(192, 399)
        Me.tabFriend.TabIndex = 0
        Me.tabFriend.Text = "好友列表"
        Me.tabFriend.ToolTipText = "双击组名显示好友信息"
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.ContextMenu = Me.ContextMenu1
        Me.TreeView1.HotTracking = True
        Me.TreeView1.ImageIndex = 4
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 4
        Me.TreeView1.Size = New System.Drawing.Size(192, 382)
        Me.TreeView1.TabIndex = 0
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGroupNew, Me.mnuGroupUpdate, Me.mnuGroupDel, Me.mnuGroupFriend, Me.mnuGroupTotal, Me.mnuGroupline, Me.mnuGroupAdmin, Me.mnuFriendShow, Me.mnuFriendPhoto, Me.mnuFriendUpdate, Me.MnuFriendDel, Me.mnuGroupFind, Me.mnuFriendMove})
        '
        'mnuGroupNew
        '
        Me.mnuGroupNew.Index = 0
        Me.mnuGroupNew.Text = "添加一个新组(&N)..."
        '
        'mnuGroupUpdate
        '
        Me.mnuGroupUpdate.Index = 1
        Me.mnuGroupUpdate.Text = "修改组名(&U)..."
        '
        'mnuGroupDel
        '
        Me.mnuGroupDel.Index = 2
        Me.mnuGroupDel.Text = "删除该组(&D)"
        '
        'mnuGroupFriend
        '
        Me.mnuGroupFriend.Index = 3
        Me.mnuGroupFriend.Text = "添加一个朋友(&F)..."
        '
        'mnuGroupTotal
        '
        Me.mnuGroupTotal.Index = 4
        Me.mnuGroupTotal.Text = "统计该组朋友数(&T)"
        '
        'mnuGroupline
        '
        Me.mnuGroupline.Index = 5
        Me.mnuGroupline.Text = "-"
        '
        'mnuGroupAdmin
        '
        Me.mnuGroupAdmin.Index = 6
        Me.mnuGroupAdmin.Text = "分组管理器(&A)..."
        '
        'mnuFriendShow
        '
        Me.mnuFriendShow.Index = 7
        Me.mnuFriendShow.Text = "显示朋友信息(&I)"
        '
        'mnuFriendPhoto
        '
        Me.mnuFriendPhoto.Index = 8
        Me.mnuFriendPhoto.Text = "显示朋友照片(&P)"
        '
        'mnuFriendUpdate
        '
        Me.mnuFriendUpdate.Index = 9
        Me.mnuFriendUpdate.Text = "修改朋友姓名(&U)..."
        '
        'MnuFriendDel
        '
        Me.MnuFriendDel.Index = 10
        Me.MnuFriendDel.Text = "删除此朋友(&D)"
        '
        'mnuGroupFind
        '
        Me.mnuGroupFind.Index = 11
        Me.mnuGroupFind.Text = "查找朋友(&N)"
        '
        'mnuFriendMove
        '
        Me.mnuFriendMove.Index = 12
        Me.mnuFriendMove.Text = "移动到其他组(&M)"
        '
        'TabOther
        '
        Me.TabOther.Controls.Add(Me.TreeView2)
        Me.TabOther.Location = New System.Drawing.Point(4, 23)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(192, 399)
        Me.TabOther.TabIndex = 1
        Me.TabOther.Text = "心情日记"
        Me.TabOther.ToolTipText = "双击组名显示日记信息"
        '
        'TreeView2
        '
        Me.TreeView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView2.ContextMenu = Me.ContextMenu2
        Me.TreeView2.HotTracking = True
        Me.TreeView2.ImageIndex = 2
        Me.TreeView2.ImageList = Me.ImageList1
        Me.TreeView2.Location = New System.Drawing.Point(0, 0)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.SelectedImageIndex = 2
        Me.TreeView2.Size = New System.Drawing.Size(192, 382)
        Me.TreeView2.TabIndex = 0
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.noteGroupNew, Me.noteGroupMod, Me.noteGroupDel, Me.noteGroupNote, Me.noteGroupTen, Me.noteGroupTotal, Me.noteGroupLine, Me.noteGroupAdmin, Me.noteShow, Me.noteUpdate, Me.noteDel, Me.noteFind, Me.noteMove})
        '
        'noteGroupNew
        '
        Me.noteGroupNew.Index = 0
        Me.noteGroupNew.Text = "添加一个新组(&N)..."
        '
        'noteGroupMod
        '
        Me.noteGroupMod.Index = 1
        Me.noteGroupMod.Text = "修改组名(&U)..."
        '
        'noteGroupDel
        '
        Me.noteGroupDel.Index = 2
        Me.noteGroupDel.Text = "删除该组(&D)"
        '
        'noteGroupNote
        '
        Me.noteGroupNote.Index = 3
        Me.noteGroupNote.Text = "写日记(&F)..."
        '
        'noteGroupTen
        '
        Me.noteGroupTen.Index = 4
        Me.noteGroupTen.Text = "本组最近10篇日记"
        '
        'noteGroupTotal
        '
        Me.noteGroupTotal.Index = 5
        Me.noteGroupTotal.Text = "统计该组日记数(&T)"
        '
        'noteGroupLine
        '
        Me.noteGroupLine.Index = 6
        Me.noteGroupLine.Text = "-"
        '
        'noteGroupAdmin
        '
        Me.noteGroupAdmin.Index = 7
        Me.noteGroupAdmin.Text = "分组管理器(&A)..."
        '
        'noteShow
        '
        Me.noteShow.Index = 8
        Me.noteShow.Text = "显示日记信息(&I)"
        '
        'noteUpdate
        '
        Me.noteUpdate.Index = 9
        Me.noteUpdate.Text = "修改日记标题(&U)..."
        '
        'noteDel
        '
        Me.noteDel.Index = 10
        Me.noteDel.Text = "删除此日记(&D)"
        '
        'noteFind
        '
        Me.noteFind.Index = 11
        Me.noteFind.Text = "查找日记"
        '
        'noteMove
        '
        Me.noteMove.Index = 12
        Me.noteMove.Text = "移动到其他组"
        '
        'StatusBar1
        '
        Me.StatusBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusBar1.Location = New System.Drawing.Point(0, 432)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4})
        Me.StatusBar1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(640, 22)
        Me.StatusBar1.TabIndex = 4
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Text = "提示信息"
        Me.StatusBarPanel1.Width = 407
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.Text = "孤心夜雪联系册V2.1"
        Me.StatusBarPanel2.Width = 126
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel3.Text = "管理员"
        Me.StatusBarPanel3.ToolTipText = "管理员"
        Me.StatusBarPanel3.Width = 52
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel4.Text = "时间"
        Me.StatusBarPanel4.Width = 39
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'Message
        '
        Me.Message.ContextMenu = Me.ContextMenu3
        Me.Message.Font = New System.Drawing.Font("楷体_GB2312", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Message.ForeColor = System.Drawing.Color.Red
        Me.Message.Location = New System.Drawing.Point(408, 8)
        Me.Message.Name = "Message"
        Me.Message.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Message.Size = New System.Drawing.Size(200, 16)
        Me.Message.TabIndex = 6
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem47, Me.MenuItem49})
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 0
        Me.MenuItem47.Text = "不显示任务"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 1
        Me.MenuItem49.Text = "任务管理器"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 28)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 426)
        Me.Splitter1.TabIndex = 8
        Me.Splitter1.TabStop = False
        '
        'Main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(640, 454)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Message)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "孤心夜雪联系册"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabFriend.ResumeLayout(False)
        Me.TabOther.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
