' Shows one page of the shared PhotoFile list as thumbnails, covering the index window given to
' the constructor. The load handler clamps that window to the list and hides a paging button at
' either end. The paging buttons replace this form with a new one on the next or previous
' nine-item window, in the same MDI parent. Item text is the photo's file name, which the menu
' handlers split at its dots into a friend ID and name, then open a OneFriend or OnePhoto child
' through Main.OpenOnce.
Imports Logic
Partial Public Class PhotoList

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Inclusive index range into PhotoFile, set by the second constructor before Load runs; Load
    ''' may lower LastPhoto.
    ''' </summary>
    Dim FirstPhoto As Long
    Dim LastPhoto As Long

    Public Sub New(ByVal first As Long, ByVal last As Long)
        Me.New()
        FirstPhoto = first
        LastPhoto = last
    End Sub

    Private Sub PhotoList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim photo As Long
            Dim photocounter As Byte
            Dim itemphoto As ListViewItem
            Try
                ' Clamp the end to the last valid index. For example, a request for 18..26 with 20
                ' files becomes 18..19, and Next is hidden below.
                If LastPhoto > (PhotoFile.Length - 1) Then
                    LastPhoto = PhotoFile.Length - 1
                End If
                If FirstPhoto <= 0 Then
                    btnPrevious.Visible = False
                End If
                If LastPhoto >= (PhotoFile.Length - 1) Then
                    btnNext.Visible = False
                End If
                ImageList1.Images.Clear()
                Me.Text = "好友照片从[" & FirstPhoto & "--" & LastPhoto & "]张"
                For photo = FirstPhoto To LastPhoto
                    ' The loaded image is copied into a new Bitmap and then disposed, so the file
                    ' on disk is not held open while the list shows it.
                    Using Img As Image = Bitmap.FromFile(PhotoFile(photo).FullName)
                        ImageList1.Images.Add(New Bitmap(Img))
                    End Using
                    itemphoto = New ListViewItem
                    ' Images and items are added in the same order, so the running counter matches
                    ' each item's position in ImageList1.
                    itemphoto.ImageIndex = photocounter
                    photocounter += 1
                    itemphoto.Text = PhotoFile(photo).Name
                    ListView1.Items.Add(itemphoto)
                Next
            Catch err2 As Exception
                MsgBox(err2.Source + err2.Message)
            End Try
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Dim Previous As PhotoList
        ' Steps back nine indices, so 9..17 gives 0..8, and Load then hides Previous because
        ' FirstPhoto is 0. The new form gets this form's MDI parent before this one closes.
        Previous = New PhotoList(FirstPhoto - 9, FirstPhoto - 1)
        Previous.MdiParent = Me.MdiParent
        Me.Close()
        Previous.Show()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim NextPhoto As PhotoList
        ' The next window starts right after this one, so 0..8 gives 9..17, and Load clamps its
        ' end to the list.
        NextPhoto = New PhotoList(LastPhoto + 1, LastPhoto + 9)
        NextPhoto.MdiParent = Me.MdiParent
        Me.Close()
        NextPhoto.Show()
    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        ' Both item actions read SelectedItems(0), so they are hidden when nothing is selected.
        If ListView1.SelectedItems.Count = 0 Then
            MenuItem1.Visible = False
            MenuItem2.Visible = False
        Else
            MenuItem1.Visible = True
            MenuItem2.Visible = True
        End If
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            Dim group As String
            Dim friendName As String
            Dim Select1 As ListViewItem = ListView1.SelectedItems(0)
            Dim ID As Long = GetID(Select1.Text.Trim)
            Dim n As String = Select1.Text.Trim
            ' The name lies between the first and second dots, so "12.Tom.jpg" gives ID 12 and
            ' name "Tom". Text without a second dot makes Substring throw, and the Catch below
            ' reports it.
            friendName = n.Substring(n.IndexOf(".") + 1)
            friendName = friendName.Substring(0, friendName.IndexOf("."))
            _Friend.GetInfo(ID)
            group = _Friend.groupid
            group &= "." & Logic.FriendGroup.GetInfo(group)
            Dim info As New OneFriend(ID, friendName, group)
            Dim MDI As Main = Me.MdiParent
            ' If OpenOnce returns True, the new form is disposed without being shown.
            If Not MDI.OpenOnce(info) Then
                info.MdiParent = Me.MdiParent
                info.Show()
            Else
                info.Dispose()
            End If
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            Dim Select1 As ListViewItem = ListView1.SelectedItems(0)
            Dim ID As Long = GetID(Select1.Text.Trim)
            Dim n As String = Select1.Text.Trim
            Dim friendName As String = n.Substring(n.IndexOf(".") + 1)
            friendName = friendName.Substring(0, friendName.IndexOf("."))
            Dim info As New OnePhoto(ID, friendName)
            Dim MDI As Main = Me.MdiParent
            If Not MDI.OpenOnce(info) Then
                info.MdiParent = Me.MdiParent
                info.Show()
            Else
                info.Dispose()
            End If
        Catch exp As Exception
            MsgBox(exp.Message + exp.Source, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "晨风提示！")
        End Try

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then
        Else
            ' Double-clicking a selected photo acts like the second menu item, which does not use
            ' its sender or arguments.
            MenuItem2_Click(Nothing, Nothing)
        End If
    End Sub


End Class
