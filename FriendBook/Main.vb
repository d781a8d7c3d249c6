' Holds the construction, disposal and field declarations of the main Windows Forms window,
' written as one part of a partial class. The constructor runs the base Form constructor and then
' InitializeComponent; Dispose releases the shared components container only on an explicit
' dispose and always passes the call on to Form. Every control field is declared WithEvents, so
' any handler that names one in a Handles clause follows whatever object is currently assigned to
' it. The private variables below carry state between other members of the class, and the code
' here gives them only their starting values.
Imports Friendbook.logic
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Runs when the form is created. It must finish before any control field is read, because each
    ''' WithEvents field is Nothing until something assigns it.
    ''' </summary>
    Public Sub New()
        ' Visual Basic requires an explicit base constructor call to be the first statement, so
        ' InitializeComponent runs only after the Form itself is set up.
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Follows the standard .NET dispose pattern. Disposing is True when Dispose() is called
    ''' directly and False on the finalizer path, where other managed objects must not be touched.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipping this block when disposing is False keeps the finalizer from reaching into the
        ' container, which may already have been finalized.
        If disposing Then
            ' The container field starts as Nothing and stays so if nothing ever assigns it, so
            ' calling Dispose without this check would throw a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called in both branches so that Form always releases its own resources, even when the
        ' container was skipped.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Components placed in this container are disposed together with the form through the Dispose
    ''' override above.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the same assembly. Assigning a new
    ''' object to a WithEvents field detaches Handles-bound handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton24 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton23 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton26 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton22 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton21 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton20 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton19 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton18 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ContextMenu, MainMenu, MenuItem, ToolBar and StatusBar are the older Windows Forms menu and
    ''' bar classes, not the ToolStrip family. Their items are wired through the MenuItems and
    ''' Buttons collections.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents line6 As System.Windows.Forms.MenuItem
    Friend WithEvents line5 As System.Windows.Forms.MenuItem
    Friend WithEvents line4 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents line3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Clicks on a ToolBar arrive as one ButtonClick event on the bar, with the pressed
    ''' ToolBarButton in its event arguments, rather than as an event on each button.
    ''' </summary>
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents mnuNoteCannelPassword As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotePassword As System.Windows.Forms.MenuItem
    Friend WithEvents TabOther As System.Windows.Forms.TabPage
    Friend WithEvents noteMove As System.Windows.Forms.MenuItem
    Friend WithEvents tabFriend As System.Windows.Forms.TabPage
    Friend WithEvents noteDel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents noteUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents noteShow As System.Windows.Forms.MenuItem
    Friend WithEvents line2 As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupAdmin As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupLine As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupTotal As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupNote As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupDel As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupMod As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupNew As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuGroupline As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFriendMove As System.Windows.Forms.MenuItem
    Friend WithEvents MnuFriendDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFriendUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents line1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFriendPhoto As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFriendShow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupTotal As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' An ImageList shares images by index with the controls bound to it, so changing its image
    ''' order changes what those controls show.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents mnuGroupAdmin As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupFriend As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupNew As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem62 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLock As System.Windows.Forms.Button
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents btnShutDown As System.Windows.Forms.Button
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers may touch
    ''' controls directly. It does not fire while that thread is blocked.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' StatusBarPanel objects show in a StatusBar only when its ShowPanels property is True.
    ''' Otherwise the bar displays its single Text value.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' A Splitter resizes the docked control next to it, so it works only when it and that control
    ''' share a dock edge.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem61 As System.Windows.Forms.MenuItem
    Friend WithEvents noteGroupTen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupFind As System.Windows.Forms.MenuItem
    Friend WithEvents noteFind As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton25 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' Same UI-thread timing as the other timers. Each Timer has its own Interval and Enabled
    ''' state.
    ''' </summary>
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem58 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem53 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem56 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem57 As System.Windows.Forms.MenuItem
#End Region

#Region " Private variables."
    ''' <summary>
    ''' Dim at class level declares a Private field. This one starts False and is changed only by
    ''' other members of the class.
    ''' </summary>
    Dim OnceLogin As Boolean = False
    ''' <summary>
    ''' Starts as Nothing, so any code reading it must check for that until a node has been
    ''' assigned.
    ''' </summary>
    Dim DropNode As TreeNode
    ''' <summary>
    ''' Starts False, so whatever it gates is off until another member sets it.
    ''' </summary>
    Dim CanMove As Boolean = False
    ''' <summary>
    ''' A single As clause gives both names the Integer type, and each starts at 0.
    ''' </summary>
    Dim BeginPos, EndPos As Integer
    ''' <summary>
    ''' No initializer, so it starts as Nothing rather than an empty string, and string operations
    ''' on it must allow for that.
    ''' </summary>
    Dim StrTitle As String
    ''' <summary>
    ''' Starts at 0 because Integer fields default to zero when no initializer is given.
    ''' </summary>
    Dim space As Integer
    ''' <summary>
    ''' The only field here with a nonzero starting value. Any code that reads it before assigning
    ''' it sees 19.
    ''' </summary>
    Dim Before As Integer = 19
#End Region
End Class
