''' <summary>
''' Form for editing one diary note. The parameterized constructor stores the note's id, title and
''' group. Load fills the group dropdown and reads the note's details from Logic.Note. OK saves the
''' edits and updates the matching node's text in the parent Main window's TreeView2.
''' </summary>
Public Class OneNote

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    ''' <summary>
    ''' These hold the values the tree node was built from, so the node can be found and relabelled
    ''' when saving.
    ''' </summary>
    Private NoteID As Long, NoteTitle As String, NoteGroup As String
    Public Sub New(ByVal id As Long, ByVal title As String, ByVal GroupString As String)
        Me.New()

        Me.Text = id & "." & title
        NoteID = id
        NoteTitle = title
        NoteGroup = GroupString
        txtTitle.Text = title
        cmbGroup.Text = GroupString

    End Sub
    Private Sub OneNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '下拉框数据填充
            Dim i As Integer
            ' AllGroup is called before AllId and AllGroupName are read, and each item becomes
            ' "id.name", for example "3.Work".
            Logic.NoteGroup.AllGroup()
            For i = 0 To Logic.NoteGroup.AllGroupName.Count - 1
                Me.cmbGroup.Items.Add(Logic.NoteGroup.AllId(i) & "." & Logic.NoteGroup.AllGroupName(i))
            Next


            ' GetInfo fills Logic.Note's shared fields, which the following lines read.
            Logic.Note.GetInfo(Me.NoteID)
            Me.txtBody.Text = Logic.Note.Body
            Me.txtHeart.Text = Logic.Note.Heart
            Me.txtWeather.Text = Logic.Note.Weather
            Me.txtdate.Text = Logic.Note.Ndate.ToString
            ' Every DayOfWeek value has its own branch, so str always ends as one of the seven
            ' weekday names.
            Dim str As String
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Sunday Then
                str = "星期天"
            End If
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Monday Then
                str = "星期一"
            End If
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Tuesday Then
                str = "星期二"
            End If
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Wednesday Then
                str = "星期三"
            End If
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Thursday Then
                str = "星期四"
            End If
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Friday Then
                str = "星期五"
            End If
            If Logic.Note.Ndate.DayOfWeek = DayOfWeek.Saturday Then
                str = "星期六"
            End If
            Me.txtweek.Text = str
            Me.txtTitle.Focus()



        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' If VerifySelect returns False, nothing is saved.
            If Not VerifySelect("所在组", Me.cmbGroup) Then Return


            Logic.Note.ModNote(Me.NoteID, Me.txtTitle.Text, Me.txtWeather.Text, Me.txtHeart.Text, Me.txtBody.Text, GetID(Me.cmbGroup.Text))

            ' The form must have been opened as an MDI child of Main for TreeView2 to be reached.
            Dim mn As Main = Me.MdiParent
            UpdateNodeText(Me.NoteID & "." & Me.NoteTitle, Me.NoteID & "." & Me.txtTitle.Text.Trim, FindNode(Me.NoteGroup, mn.TreeView2))
            ' The stored title follows each save, so the next save finds the node by its current
            ' label; NoteGroup is left unchanged.
            Me.NoteTitle = Me.txtTitle.Text.Trim

        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Information, "日记本提示！")
        End Try
    End Sub

    Private Sub btnCannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCannel.Click
        Me.Close()
    End Sub

    Private Sub txtBody_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBody.KeyUp
        ' Tab inserts five spaces at the caret. Replacing Text resets the caret, so it is moved
        ' back past the spaces: a caret at 10 ends at 15.
        If e.KeyValue = Keys.Tab Then
            Dim p As Long = txtBody.SelectionStart
            e.Handled = True
            Me.txtBody.Text = Me.txtBody.Text.Insert(CInt(p), "     ")
            txtBody.SelectionStart = p + 5
            Me.txtBody.SelectionLength = 0
        End If
    End Sub

End Class
