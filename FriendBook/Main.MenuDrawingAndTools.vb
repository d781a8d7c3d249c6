' Custom-paints the form's owner-drawn menus and handles several tool and settings menu commands.
' Drop-down items get a white or old-lace background with a purple-to-white strip on the left,
' top-level items get a control-colored or bisque box, and separators get a purple line; the
' measure handlers set the sizes these draw handlers fill. A timer scrolls StrTitle through the
' Message label as a marquee, keeping its position in the form's BeginPos, EndPos, space and
' Before fields between ticks. Other handlers open tool windows as MDI children, set the form's
' opacity from a group of mutually exclusive menu checks, and toggle start-up through
' _public.StartApp.
Imports System.IntPtr

Imports System.DateTime
Imports System.Globalization.DateTimeFormatInfo
Imports System.Drawing.Drawing2D

Imports Logic.Public
Imports Logic.PictureHandle

Partial Public Class Main

    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

#End Region

    Private Sub MenuItem_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MenuItem2.DrawItem, MenuItem4.DrawItem, MenuItem5.DrawItem, MenuItem8.DrawItem, MenuItem16.DrawItem, MenuItem18.DrawItem, MenuItem19.DrawItem, MenuItem24.DrawItem, MenuItem25.DrawItem, MenuItem9.DrawItem, MenuItem26.DrawItem, MenuItem27.DrawItem, mnuNotePassword.DrawItem, mnuNoteCannelPassword.DrawItem, MenuItem15.DrawItem, MenuItem17.DrawItem, MenuItem28.DrawItem, MenuItem29.DrawItem, MenuItem30.DrawItem, MenuItem31.DrawItem, MenuItem34.DrawItem, MenuItem35.DrawItem, MenuItem7.DrawItem, MenuItem37.DrawItem, MenuItem38.DrawItem, MenuItem39.DrawItem, MenuItem40.DrawItem, MenuItem41.DrawItem, MenuItem42.DrawItem, MenuItem43.DrawItem, MenuItem45.DrawItem, MenuItem48.DrawItem, MenuItem50.DrawItem, MenuItem51.DrawItem, MenuItem53.DrawItem, MenuItem54.DrawItem, MenuItem55.DrawItem, MenuItem56.DrawItem, MenuItem57.DrawItem, MenuItem58.DrawItem, MenuItem61.DrawItem, MenuItem62.DrawItem, MenuItem36.DrawItem
        Dim point As Integer = e.Bounds.X
        ' The strip's width is the item's X plus MaxLength and its height the item's. For an item
        ' at X=0 it is 20 wide, starting at the item's top.
        Dim rect As New Rectangle(point, e.Bounds.Y, e.Bounds.X + MaxLength, e.Bounds.Height)
        ' Angle 0 runs the gradient horizontally, from the purple tone at the strip's left edge to
        ' white at its right edge.
        Dim lgb As New LinearGradientBrush(rect, Color.FromArgb(255, 150, 121, 251), Color.White, 0)
        ' Selected items get an old-lace background and others white; this is painted first so the
        ' strip and text land on top of it.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.OldLace, e.Bounds)
        Else
            e.Graphics.FillRectangle(Brushes.White, e.Bounds)
        End If
        e.Graphics.FillRectangle(lgb, rect)
        lgb.Dispose()
        Dim ItemFont As New Font("宋体", 9)
        ' Ampersands are removed because DrawString prints them literally; the text starts at
        ' X+25, clear of the gradient strip.
        e.Graphics.DrawString(CType(sender, MenuItem).Text.Replace("&", ""), ItemFont, Brushes.OrangeRed, e.Bounds.X + 25, e.Bounds.Y + 5)
        ' A checked item shows an asterisk at X+5, inside the strip, in place of the system check
        ' mark.
        If (e.State And DrawItemState.Checked) = DrawItemState.Checked Then e.Graphics.DrawString("*", ItemFont, Brushes.BlueViolet, e.Bounds.X + 5, e.Bounds.Y + 5)
        ItemFont.Dispose()
    End Sub

    ''' <summary>
    ''' Paints top-level menu bar items: a selected one becomes a bisque box with an indian-red
    ''' border, and the others use the control color so they blend into the bar.
    ''' </summary>
    Private Sub Main_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MenuItem1.DrawItem, MenuItem10.DrawItem, MenuItem11.DrawItem, MenuItem12.DrawItem, MenuItem13.DrawItem, MenuItem14.DrawItem
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.Bisque, e.Bounds)
            e.Graphics.DrawRectangle(Pens.IndianRed, e.Bounds)
        Else
            e.Graphics.FillRectangle(SystemBrushes.Control, e.Bounds)
            e.Graphics.DrawRectangle(SystemPens.Control, e.Bounds)
        End If
        Dim ItemFont As New Font("宋体", 9)
        e.Graphics.DrawString((CType(sender, MenuItem).Text).Replace("&", ""), ItemFont, Brushes.Black, e.Bounds.X + 5, e.Bounds.Y + 4)
        ItemFont.Dispose()
    End Sub

    Private Sub Main_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles MenuItem1.MeasureItem, MenuItem10.MeasureItem, MenuItem11.MeasureItem, MenuItem12.MeasureItem, MenuItem13.MeasureItem, MenuItem14.MeasureItem
        Dim Length As Byte
        Dim str As String

        str = CType(sender, MenuItem).Text
        ' Keeps the text up to and including the first "(", so "File(&F)" gives "File(" of length
        ' 5; text without "(" gets IndexOf -1 and an empty string.
        str = str.Substring(0, str.IndexOf("(") + 1)
        ' Length is a Byte, so a kept prefix longer than 255 characters overflows on this
        ' assignment.
        Length = str.Length
        e.ItemHeight = 18
        ' Width is 14 pixels per kept character plus 3, so the 5-character example gives 73 and an
        ' item without "(" gets only 3.
        e.ItemWidth = 14 * Length + 3
    End Sub

    Private Sub Line_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles line1.DrawItem, line2.DrawItem, line3.DrawItem, line4.DrawItem, line5.DrawItem, line6.DrawItem
        Dim mypen As New Pen(Color.Purple)
        ' The line runs one pixel below the item's top, from X+25, where item text starts, to the
        ' right edge.
        e.Graphics.DrawLine(mypen, e.Bounds.X + 25, e.Bounds.Y + 1, e.Bounds.X + e.Bounds.Width, e.Bounds.Y + 1)
        mypen.Dispose()
    End Sub

    Private Sub Line_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles line1.MeasureItem, line2.MeasureItem, line3.MeasureItem, line4.MeasureItem, line5.MeasureItem, line6.MeasureItem
        ' Only the fixed string is measured in the form's font, so every separator requests the
        ' same width, that string's width plus 50, with a 5-pixel height.
        Dim s As SizeF = e.Graphics.MeasureString("宋体", Me.Font)
        e.ItemHeight = 5
        e.ItemWidth = CInt(s.Width) + 50
    End Sub

#Region "台词------------------------------------------------"

    '台词 最大长度
    Const MaxLength As Int32 = 20
#End Region

    '末尾重复之前 空格部分 一共多少空格
    '开始阶段由右方向左推进 所以一开始是右方显示最多空格，而且没有内容，随后显示内容，渐渐没有空格 最后只是内容，再随后因为抹掉部分内容 中间有空格生成

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The label is rebuilt on each tick as leading spaces, then the current window of
        ' StrTitle, then trailing spaces.
        Message.Text = ""

        ' When the window's start reaches StrTitle's last index, the cycle restarts with an empty
        ' window and 19 leading spaces, so the text enters again from the right.
        If BeginPos >= StrTitle.Length - 1 Then
            BeginPos = 0
            EndPos = 0
            space = 0
            Before = 19
        End If


        ' When the window's end reaches the last index, it stops growing and one more trailing
        ' space is added per tick. StrTitle must not be empty: its last index would be -1 and the
        ' Substring below would throw.
        If EndPos >= StrTitle.Length - 1 Then
            EndPos = StrTitle.Length - 1
            space = space + 1
        End If
        '须注意的地方
        '1.初始条件 EndPos >= BeginPos  
        Static subStr As String
        ' subStr is Static, so on ticks where this test fails the label repeats the previous text.
        ' Trace from a reset: tick 1 takes an empty string and leaves Before at 18 and EndPos at
        ' 1; tick k takes the first k-1 characters and leaves Before at 19-k, so the text grows in
        ' from the right.
        If EndPos - BeginPos + space <= MaxLength Then
            subStr = StrTitle.Substring(BeginPos, EndPos - BeginPos)
            Before = Before - 1
            EndPos = EndPos + 1
        End If
        ' From tick 19, Before is at or below zero and BeginPos advances together with EndPos, so
        ' the window slides at a fixed 18 characters. Once EndPos stops, the left edge keeps
        ' trimming while the trailing spaces grow.
        If Before <= 0 Then
            BeginPos = BeginPos + 1
        End If

        '显示剩余的空格
        If Before > 1 Then
            ' Before counts the leading spaces; a value of 1 or less writes none.
            For i As Byte = 1 To Before
                Message.Text = Message.Text & " "
            Next
        End If


        Message.Text = Message.Text & subStr

        ' space counts the ticks since the window's end reached StrTitle's last index.
        For i As Byte = 1 To space
            Message.Text = Message.Text & " "
        Next

    End Sub

    '打开任务管理器
    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click
        StatusBarPanel1.Text = "任务管理器！"
        Dim frm As New FriendBook.MissionMsg()

        ' A new MissionMsg is created before calling OpenOnce. If OpenOnce returns True, the form
        ' is disposed instead of shown; otherwise it becomes an MDI child of this form.
        If OpenOnce(frm) = False Then
            frm.MdiParent = Me
            frm.Show()
        Else
            frm.Dispose()
        End If

    End Sub
    '打开任务管理器
    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
        ' Passing Nothing works because MenuItem50_Click reads neither argument.
        Call MenuItem50_Click(Nothing, Nothing)
    End Sub

#Region "设置透明度---只使用右键菜单------------------------------------------------"
    ''' <summary>
    ''' Clears the checks on all six opacity items, so each handler below leaves only its own item
    ''' checked.
    ''' </summary>
    Private Sub AllMnuFalse()
        MenuItem53.Checked = False
        MenuItem54.Checked = False
        MenuItem55.Checked = False
        MenuItem56.Checked = False
        MenuItem57.Checked = False
        MenuItem58.Checked = False
    End Sub

    Private Sub MenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem53.Click
        AllMnuFalse()
        MenuItem53.Checked = True
        ' MenuItem53 to MenuItem58 map in order to opacities 0.05, 0.25, 0.5, 0.75, 0.9 and 1.0.
        Me.Opacity = 0.05
    End Sub
    Private Sub MenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem54.Click
        AllMnuFalse()
        MenuItem54.Checked = True
        Me.Opacity = 0.25
    End Sub
    Private Sub MenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click
        AllMnuFalse()
        MenuItem55.Checked = True
        Me.Opacity = 0.5
    End Sub
    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click
        AllMnuFalse()
        MenuItem56.Checked = True
        Me.Opacity = 0.75
    End Sub
    Private Sub MenuItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem57.Click
        AllMnuFalse()
        MenuItem57.Checked = True
        Me.Opacity = 0.9
    End Sub
    Private Sub MenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem58.Click
        AllMnuFalse()
        MenuItem58.Checked = True
        Me.Opacity = 1.0
    End Sub
#End Region


#Region "图片扩展名转换----------------------------------------------------------"
    '图片扩展名转换
    Private Sub MenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem61.Click
        StatusBarPanel1.Text = "图片扩展名转换！"
        Dim frm As New FriendBook.ChangeExtension()

        ' This uses the same open-once pattern as the task window: the new ChangeExtension form is
        ' either shown as an MDI child or disposed.
        If OpenOnce(frm) = False Then
            frm.MdiParent = Me
            frm.Show()
        Else
            frm.Dispose()
        End If
    End Sub
#End Region

#Region "设置程序启动--利用了工程包---------------------------------------------"
    ''' <summary>
    ''' The check mark is flipped first and its new state is passed to StartApp, so Checked means
    ''' start-up is requested.
    ''' </summary>
    Private Sub MenuItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem62.Click
        '设置程序启动
        If MenuItem62.Checked = True Then
            MenuItem62.Checked = False
            StatusBarPanel1.Text = "取消程序开机启动"
        Else
            MenuItem62.Checked = True
            StatusBarPanel1.Text = "设置程序开机启动"
        End If
        ' If StartApp throws, the error is shown and the check mark goes back to the old state.
        Try
            _public.StartApp(MenuItem62.Checked)
        Catch ex As Exception
            MenuItem62.Checked = Not MenuItem62.Checked
            MsgBox(ex.Message, MsgBoxStyle.Information, "友情小筑提示！")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Only updates the status bar; the opacity itself is set by the MenuItem53 to MenuItem58
    ''' handlers.
    ''' </summary>
    Private Sub MenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem51.Click
        StatusBarPanel1.Text = "设置窗口的透明度！"
    End Sub

End Class
