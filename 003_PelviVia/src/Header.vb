' A title-bar user control that shows a title, a go-to label and back, home, minimize, maximize
' and exit picture boxes, and turns clicks on those boxes into request events for the host to act
' on. Its appearance properties read and write the child controls directly, so the labels and
' boxes hold that state. A mouse press on the control or its two labels starts a drag that moves
' mMain by following the screen cursor. MouseDown, MouseMove and MouseUp share the drag flag and
' offset fields to do this. The resize direction property only picks the matching resize cursor.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Public Class Header


#Region "Events"

    Event BackRequest As EventHandler
    Event HomeRequest As EventHandler
    Event ExitRequest As EventHandler
    Event MinimizeRequest As EventHandler
    Event MaximizeRequest As EventHandler


    Public Delegate Sub HeaderMouseDownEventHandler(ByVal sender As Object, ByVal e As Integer)
    Public Event HeaderMouseDown As HeaderMouseDownEventHandler

    Public Delegate Sub HeaderMouseMoveEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event HeaderMouseMove As HeaderMouseMoveEventHandler

    Public Delegate Sub HeaderMouseUpEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event HeaderMouseUp As HeaderMouseUpEventHandler
#End Region

#Region "Fields"


    ''' <summary>
    ''' posX and posY hold the cursor's offset from mMain's top-left corner at mouse down, in screen
    ''' pixels. drag is true from mouse down until mouse up.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean
    <DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    <DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Integer
    End Function
    ''' <summary>
    ''' These are the standard Win32 message for a non-client left button press and the hit-test
    ''' code for the caption area. Sent together, they make Windows treat a press as a press on a
    ''' window's title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Private _FrameWidth As Integer = 5

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Apperance"

    ''' <summary>
    ''' None of these properties keeps a field; each one forwards to a child control, so changes
    ''' made directly on those controls show up here too.
    ''' </summary>
    <Browsable(True), DefaultValue(True)> _
    Public Overloads Property HeaderBackColor() As System.Drawing.Color
        Get
            Return BackColor
        End Get
        Set(value As System.Drawing.Color)
            BackColor = value
        End Set
    End Property

    <Browsable(True), DefaultValue(True)> _
    Public Overloads Property HeaderForeColor() As System.Drawing.Color
        Get
            Return lblTitle.ForeColor
        End Get
        Set(value As System.Drawing.Color)
            lblTitle.ForeColor = value
        End Set
    End Property

    <Browsable(True), DefaultValue(True)> _
    Public Overloads Property BackButtonVisible() As Boolean
        Get
            Return pictureBoxBack.Visible
        End Get
        Set(value As Boolean)
            pictureBoxBack.Visible = value
        End Set
    End Property
    <Browsable(True), DefaultValue(True)> _
    Public Overloads Property HomeButtonVisible() As Boolean
        Get
            Return HomeBox.Visible
        End Get
        Set(value As Boolean)
            HomeBox.Visible = value
        End Set
    End Property
    <Browsable(True), DefaultValue(True)> _
    Public Overloads Property MinimizeButtonVisible() As Boolean
        Get
            Return MinimizeBox.Visible
        End Get
        Set(value As Boolean)
            MinimizeBox.Visible = value
        End Set
    End Property
    <Browsable(True), DefaultValue(True)> _
    Public Overloads Property MaximizeButtonVisible() As Boolean
        Get
            Return MaximizeBox.Visible
        End Get
        Set(value As Boolean)
            MaximizeBox.Visible = value
        End Set
    End Property

    <Browsable(True), DefaultValue(True)> _
   Public Overloads Property GoToVisible() As Boolean
        Get
            Return lblGoTo.Visible
        End Get
        Set(value As Boolean)
            lblGoTo.Visible = value
        End Set
    End Property

    <Browsable(True), DefaultValue("Title")> _
    Public Overloads Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
        End Set
    End Property

    <Browsable(True), DefaultValue("Go To")> _
    Public Overloads Property GoToPage() As String
        Get
            Return lblGoTo.Text
        End Get
        Set(value As String)
            lblGoTo.Text = value
        End Set
    End Property

#End Region

#Region "RalatedEvents"

    Private Sub bBack_Click(sender As Object, e As EventArgs) Handles pictureBoxBack.Click
        ' Each click handler raises its request with Nothing as the event arguments, so handlers
        ' can rely only on the sender.
        RaiseEvent BackRequest(Me, Nothing)
    End Sub

    Private Sub bHome_Click(sender As Object, e As EventArgs) Handles HomeBox.Click
        RaiseEvent HomeRequest(Me, Nothing)
    End Sub

    Private Sub bExit_Click(sender As Object, e As EventArgs) Handles ExitBox.Click
        RaiseEvent ExitRequest(Me, Nothing)
    End Sub

    Private Sub bMinimize_Click(sender As Object, e As EventArgs) Handles MinimizeBox.Click
        RaiseEvent MinimizeRequest(Me, Nothing)
    End Sub

    Private Sub bMaximize_Click(sender As Object, e As EventArgs) Handles MaximizeBox.Click
        RaiseEvent MaximizeRequest(Me, Nothing)
    End Sub

#End Region

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, lblGoTo.MouseUp, lblTitle.MouseUp
        ' Clearing the flag ends the drag. A release over a child control other than the two
        ' labels does not reach this handler.
        drag = False

    End Sub


    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, lblGoTo.MouseMove, lblTitle.MouseMove
        ' The new position keeps the offset taken at mouse down. For example, with the cursor at
        ' (500, 300) and mMain at Left 400, Top 250, the offset is (100, 50). Moving the cursor to
        ' (520, 310) places mMain at Left 420, Top 260.
        If (drag) Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If

        ' This runs on every move, dragging or not, so a resize cursor set through resizeDir lasts
        ' only until the pointer next moves over the control or its labels.
        Cursor = Cursors.Default

    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, lblGoTo.MouseDown, lblTitle.MouseDown
        drag = True
        ' The offset is measured from the screen cursor position, so mMain's Left and Top are
        ' treated here as screen coordinates.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub


    ''' <summary>
    ''' Hands the move to Windows. Releasing capture lets the parent receive the simulated caption
    ''' press, and the system's own move loop then drags the parent; the control then queues a
    ''' redraw of itself.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(MyBase.Parent.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        MyBase.Invalidate()
    End Sub

#Region "Properties"

    Public Enum ResizeDirection
        None
        Left
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
    End Enum

    <Browsable(False)> _
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            ' Opposite corners share a diagonal cursor: BottomLeft and TopRight use NESW, TopLeft
            ' and BottomRight use NWSE. Opposite edges share a straight cursor. Case Else covers
            ' integers cast to the enum that match no member.
            Select Case value
                Case ResizeDirection.BottomLeft
                    Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight
                    Cursor = Cursors.SizeNWSE
                Case ResizeDirection.Left
                    Cursor = Cursors.SizeWE
                Case ResizeDirection.Right
                    Cursor = Cursors.SizeWE
                Case ResizeDirection.Top
                    Cursor = Cursors.SizeNS
                Case ResizeDirection.TopLeft
                    Cursor = Cursors.SizeNWSE
                Case ResizeDirection.TopRight
                    Cursor = Cursors.SizeNESW
                Case ResizeDirection.Bottom
                    Cursor = Cursors.SizeNS
                Case ResizeDirection.None
                    Cursor = Cursors.Default
                Case Else
                    Cursor = Cursors.Default
            End Select
        End Set
    End Property


    ''' <summary>
    ''' Get or Set the width of the frame
    ''' </summary>
    <Category("gTitleBar") _
    , Description("Get or Set the width of the frame") _
    , DefaultValue(5) _
    > _
    Public Property FrameWidth() As Integer
        Get
            Return _FrameWidth
        End Get
        Set(value As Integer)
            ' Invalidate queues a repaint, so a new width takes effect on the next paint.
            _FrameWidth = value
            MyBase.Invalidate()
        End Set
    End Property

#End Region

End Class
