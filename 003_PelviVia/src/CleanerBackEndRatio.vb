' Provides a dialog for choosing one of twelve preset water-to-cleaner ratios and a mix change
' distance for back-end cleaning. The constructor takes the starting distance and ratio,
' highlights the matching ratio label and shows the distance. Clicking a ratio label clears every
' highlight, stores that label's ratio and highlights it. OK closes only once a non-zero ratio is
' held, while Cancel sets the ratio to 0 and closes. The plus and minus buttons step the distance
' between 1 and 59. Dragging the Title or the form body moves the window.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Public Class CleanerBackEndRatio

    ''' <summary>
    ''' Selected ratio, where 0 means none: OK will not close at 0 and Cancel sets it to 0, so a 0
    ''' read after closing means cancelled.
    ''' </summary>
    Dim _mCleanerRatioBackEndValue As Integer = 0
    Public Property mCleanerRatioBackEndValue() As Integer
        Get
            Return _mCleanerRatioBackEndValue
        End Get
        Set(ByVal value As Integer) 
            _mCleanerRatioBackEndValue = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the constructor, then changed only by the plus and minus buttons, which keep it in
    ''' sync with lblMixDistance.
    ''' </summary>
    Dim _CleanerRatioBackEndDistance As Integer
    Public Property CleanerRatioBackEndDistance() As Integer
        Get
            Return _CleanerRatioBackEndDistance
        End Get
        Set(ByVal Value As Integer)
            _CleanerRatioBackEndDistance = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled during Load rather than in the constructor; the ratio click handler walks it to clear
    ''' every highlight before marking the clicked label.
    ''' </summary>
    Dim btns As New ArrayList 

    Sub New(ByVal BackEndDistance As Integer,ByVal CleanerRatioBackEndValue As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CleanerRatioBackEndDistance = BackEndDistance
        ' Runs before Load, while btns is still empty, which is why the starting highlight sets
        ' the label's colours directly.
        SetCleanerRatioBackEndValueOnFormOpen(CleanerRatioBackEndValue)
        lblMixDistance.Text = BackEndDistance.ToString
    End Sub

#Region "  HEADER FOOTER DRAG CODE"

    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, taken on mouse down so the form keeps
    ''' the same relative position while dragging; for example, Left 100 and cursor X 150 give posX
    ''' 50, and a move to X 200 puts Left at 150.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    Private Sub Header_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp, Me.MouseUp

        drag = False

    End Sub

    Private Sub Header_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove, Me.MouseMove

        If drag Then

            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX

        End If

        ' Runs on every move, whether or not a drag is in progress.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown, Me.MouseDown

        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top

    End Sub

#End Region

    ''' <summary>
    ''' Each of the twelve ratio labels, in ascending ratio order from 2 to 1000; the click handler
    ''' depends only on membership, not on order.
    ''' </summary>
    Private Sub LoadBtnsArrayList()
        btns.Add(lbl4)
        btns.Add(lbl5)
        btns.Add(lbl6)
        btns.Add(lbl7)
        btns.Add(lbl8)
        btns.Add(lbl10)
        btns.Add(lbl19)
        btns.Add(lbl24)
        btns.Add(lbl33)
        btns.Add(lbl36)
        btns.Add(lbl40)
        btns.Add(lbl50)
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "  Press plus or minus to adjust Mix Change Distance. Adjust distance to max to turn off function. Press one of the Water to Cleaner Ratio's above for the Back End Cleaning mix for this pattern. Go to Cleaner Pump Calibration on the keypad to make adjustments to any of these presets."
    End Sub

    Private Sub CleanerMainRatio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpText()
        LoadBtnsArrayList()
    End Sub

    ''' <summary>
    ''' Maps a ratio to its label, for example 40 to lbl10; a value that matches no preset, such as
    ''' 3, is still stored but nothing is highlighted.
    ''' </summary>
    Private Sub SetCleanerRatioBackEndValueOnFormOpen(ByVal RatioBackEndValue As Integer)
        mCleanerRatioBackEndValue = RatioBackEndValue
        Select Case RatioBackEndValue
            Case 2
                lbl4.BackColor = Color.LightYellow
                lbl4.ForeColor = Color.Black
            Case 4
                lbl5.BackColor = Color.LightYellow
                lbl5.ForeColor = Color.Black
            Case 8
                lbl6.BackColor = Color.LightYellow
                lbl6.ForeColor = Color.Black
            Case 10
                lbl7.BackColor = Color.LightYellow
                lbl7.ForeColor = Color.Black
            Case 20
                lbl8.BackColor = Color.LightYellow
                lbl8.ForeColor = Color.Black
            Case 40
                lbl10.BackColor = Color.LightYellow
                lbl10.ForeColor = Color.Black
            Case 80
                lbl19.BackColor = Color.LightYellow
                lbl19.ForeColor = Color.Black
            Case 100
                lbl24.BackColor = Color.LightYellow
                lbl24.ForeColor = Color.Black
            Case 200
                lbl33.BackColor = Color.LightYellow
                lbl33.ForeColor = Color.Black
            Case 400
                lbl36.BackColor = Color.LightYellow
                lbl36.ForeColor = Color.Black
            Case 800
                lbl40.BackColor = Color.LightYellow
                lbl40.ForeColor = Color.Black
            Case 1000
                lbl50.BackColor = Color.LightYellow
                lbl50.ForeColor = Color.Black
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Clears all highlights first, then maps the clicked label's Name to its ratio, for example
    ''' lbl19 to 80. Because the mapping uses Name strings, a label whose Name matches no case keeps
    ''' the previous ratio but is still highlighted.
    ''' </summary>
    Private Sub lbl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl4.Click, lbl5.Click, lbl6.Click, lbl7.Click, lbl8.Click, lbl10.Click, lbl19.Click, lbl24.Click, lbl33.Click, lbl36.Click, lbl40.Click, lbl50.Click

        Dim sndr As LabelControl = DirectCast(sender, LabelControl)
        For Each btn As LabelControl In btns
            btn.BackColor = Color.Transparent
            btn.ForeColor = Color.White
        Next
        Select Case sndr.Name
            Case "lbl4"
                mCleanerRatioBackEndValue = 2
            Case "lbl5"
                mCleanerRatioBackEndValue = 4
            Case "lbl6"
                mCleanerRatioBackEndValue = 8
            Case "lbl7"
                mCleanerRatioBackEndValue = 10
            Case "lbl8"
                mCleanerRatioBackEndValue = 20
            Case "lbl10"
                mCleanerRatioBackEndValue = 40
            Case "lbl19"
                mCleanerRatioBackEndValue = 80
            Case "lbl24"
                mCleanerRatioBackEndValue = 100
            Case "lbl33"
                mCleanerRatioBackEndValue = 200
            Case "lbl36"
                mCleanerRatioBackEndValue = 400
            Case "lbl40"
                mCleanerRatioBackEndValue = 800
            Case "lbl50"
                mCleanerRatioBackEndValue = 1000
            Case Else

        End Select
        sndr.BackColor = Color.LightYellow
        sndr.ForeColor = Color.Black
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only 0 is rejected, so a non-preset starting value such as 3 passes this check and is
        ' returned unchanged.
        If mCleanerRatioBackEndValue = 0 Then
            Common.doBalloon("Cleaner Ratio not selected", 4)
            Exit Sub
        End If

        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Zeroing the value is the only sign of a cancel for code that reads the property after
        ' the form closes.
        mCleanerRatioBackEndValue = 0
        Close()
    End Sub

    ''' <summary>
    ''' DirectCast requires every sender, including btnOK and btnCancel, to be a LabelControl.
    ''' Hovering enlarges the font to 24, and the matching leave handler sets it to 20.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.MouseEnter, btnCancel.MouseEnter, _
        lbl4.MouseEnter, lbl5.MouseEnter, lbl6.MouseEnter, lbl7.MouseEnter, lbl8.MouseEnter, lbl10.MouseEnter, lbl19.MouseEnter, lbl24.MouseEnter, lbl33.MouseEnter, _
        lbl36.MouseEnter, lbl40.MouseEnter, lbl50.MouseEnter
        Dim btn As LabelControl = DirectCast(sender, LabelControl)
        Dim bottomFont As Font = HoverFont(btn.Font.FontFamily, 24)
        btn.Font = bottomFont
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.MouseLeave, _
        btnCancel.MouseLeave, lbl4.MouseLeave, lbl5.MouseLeave, lbl6.MouseLeave, lbl7.MouseLeave, lbl8.MouseLeave, lbl10.MouseLeave, lbl19.MouseLeave, lbl24.MouseLeave, _
        lbl33.MouseLeave, lbl36.MouseLeave, lbl40.MouseLeave, lbl50.MouseLeave
        Dim btn As LabelControl = DirectCast(sender, LabelControl)
        Dim bottomFont As Font = HoverFont(btn.Font.FontFamily, 20)
        btn.Font = bottomFont
    End Sub

    ''' <summary>
    ''' Only shows the plus and minus buttons; no code in this form hides them again.
    ''' </summary>
    Private Sub btnChangeMixDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeMixDistance.Click
        btnMinus.Visible = True
        btnPlus.Visible = True
    End Sub

    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus.Click

        ' Reads the current value back from the label text. Starting from 1, the next value would
        ' be 0, so the handler exits and 1 is the lowest value it will set.
        Dim nxtDistance As Integer = CInt(lblMixDistance.Text)
        nxtDistance -= 1
        If nxtDistance = 0 Then Exit Sub
        lblMixDistance.Text = nxtDistance.ToString
        CleanerRatioBackEndDistance = nxtDistance
    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click

        ' Starting from 59, the next value would be 60, so the handler exits and 59 is the highest
        ' value it will set.
        Dim nxtDistance As Integer = CInt(lblMixDistance.Text)
        nxtDistance += 1
        If nxtDistance = 60 Then Exit Sub
        lblMixDistance.Text = nxtDistance.ToString
        CleanerRatioBackEndDistance = nxtDistance
    End Sub

    ''' <summary>
    ''' The plus and minus buttons use larger hover sizes than the ratio labels: 48 on enter and 36
    ''' on leave.
    ''' </summary>
    Private Sub btnMinus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus.MouseEnter, btnPlus.MouseEnter
        Dim btn As LabelControl = DirectCast(sender, LabelControl)
        Dim bottomFont As Font = HoverFont(btn.Font.FontFamily, 48)
        btn.Font = bottomFont
    End Sub

    Private Sub btnMinus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinus.MouseLeave, btnPlus.MouseLeave
        Dim btn As LabelControl = DirectCast(sender, LabelControl)
        Dim bottomFont As Font = HoverFont(btn.Font.FontFamily, 36)
        btn.Font = bottomFont
    End Sub
End Class
