' Shows a borderless dialog for picking one of twelve fixed water-to-cleaner ratio presets and
' returns the choice through mCleanerRatioValue. The constructor stores the current ratio and
' highlights the matching preset label. Clicking a preset clears every highlight, stores that
' preset's value and highlights it. OK will not close while the value is 0, and Cancel sets it to
' 0 before closing, so the caller can read 0 as no selection. Dragging the form or its title moves
' the window, and hovering a preset or button enlarges its font.
Imports PelviVia.Common
Imports DevExpress.XtraEditors
Public Class CleanerDefaultRatio

    'mCleanerRatioValue -> Declare Public mCleanerRatioValue to use this form without global.CleanerRatio class.
    'Initialing = 0. If the form open and none of the button are  selected then value return to the parent form as 0.

    Public Property mCleanerRatioValue As Integer = 0                 'Declare Public Variable = 0
    ''' <summary>
    ''' Filled in Load and used by the click handler to clear every preset's highlight. Load runs
    ''' before the form can receive clicks.
    ''' </summary>
    Private btns As New ArrayList                                     ' Create Empty ArrayList


    ''' <summary>
    ''' InitializeComponent must run first because the highlighting step uses labels that it
    ''' creates.
    ''' </summary>
    Public Sub New(ByVal CleanerMainRatioValue As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        SetCleanerRatioMainMixValueOnFormOpen(CleanerMainRatioValue)
    End Sub

    ' Dragging ForMBorderless
    Dim posX, posY As Integer                       'Declare Variable to make the form draggable become Integer


    Private drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, Title.MouseMove
        If drag Then
            ' For example, with Left at 100 and the mouse pressed at screen X 130, posX is 30.
            ' Moving to X 200 sets Left to 170, so the grab point stays under the cursor.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top

    End Sub


    ''' <summary>
    ''' The order does not matter, because the list is only used to reset colors.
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
        lblHelp.Text = "Press one of the Water to Cleaner Ratio's above for the default cleaning mix. Go to Cleaner Pump Calibration on the keypad to make adjustments to any of these presets."
    End Sub

    Private Sub CleanerMainRatio_Load(sender As Object, e As EventArgs) Handles Me.Load


        HelpText()
        LoadBtnsArrayList()

    End Sub
    Private Sub SetCleanerRatioMainMixValueOnFormOpen(ByVal RatioValue As Integer)

        mCleanerRatioValue = RatioValue
        ' Label names do not equal their values; for example, lbl4 maps to 2 and lbl50 maps to
        ' 1000. The click handler uses the same mapping in reverse, so the two must be changed
        ' together.
        Select Case RatioValue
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

        End Select
    End Sub

    Private Sub lbl4_Click(sender As Object, e As EventArgs) Handles lbl4.Click,
         lbl5.Click,
         lbl6.Click,
         lbl7.Click,
         lbl8.Click,
         lbl10.Click,
         lbl19.Click,
         lbl24.Click,
         lbl33.Click,
         lbl36.Click,
         lbl40.Click,
         lbl50.Click

        ' The cast relies on every control wired to this handler being a LabelControl.
        Dim SenderBtn As LabelControl = DirectCast(sender, LabelControl)
        ' This also removes the highlight the constructor set for the starting ratio.
        For Each f As LabelControl In btns
            f.BackColor = Color.Transparent
            f.ForeColor = Color.White
        Next
        ' Processes pending messages so the cleared colors can repaint before the new highlight is
        ' drawn.
        Application.DoEvents()
        ' Matching is done on the control's Name string. If a label is renamed in the designer,
        ' the value is left unchanged while that label still gets highlighted.
        Select Case SenderBtn.Name
            Case "lbl4"
                mCleanerRatioValue = 2
            Case "lbl5"
                mCleanerRatioValue = 4
            Case "lbl6"
                mCleanerRatioValue = 8
            Case "lbl7"
                mCleanerRatioValue = 10
            Case "lbl8"
                mCleanerRatioValue = 20
            Case "lbl10"
                mCleanerRatioValue = 40
            Case "lbl19"
                mCleanerRatioValue = 80
            Case "lbl24"
                mCleanerRatioValue = 100
            Case "lbl33"
                mCleanerRatioValue = 200
            Case "lbl36"
                mCleanerRatioValue = 400
            Case "lbl40"
                mCleanerRatioValue = 800
            Case "lbl50"
                mCleanerRatioValue = 1000
        End Select

        SenderBtn.BackColor = Color.LightYellow
        SenderBtn.ForeColor = Color.Black
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Not to close the form while nothing not been selected.
        ' If mCleanerRatioValue = 0 then show the balloon massage.
        If mCleanerRatioValue = 0 Then
            doBalloon("Cleaner Ratio not selected", 4)         'Display Balloon Massage
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Resetting here lets the caller tell a cancel apart, even when the form opened with a
        ' valid preset.
        mCleanerRatioValue = 0
        Me.Close()
    End Sub

    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles lbl4.MouseEnter, lbl5.MouseEnter, lbl6.MouseEnter, lbl7.MouseEnter, lbl8.MouseEnter, lbl10.MouseEnter, lbl19.MouseEnter, lbl24.MouseEnter, lbl33.MouseEnter, lbl36.MouseEnter, lbl40.MouseEnter, lbl50.MouseEnter, btnCancel.MouseEnter, btnOK.MouseEnter
        ' btnOK and btnCancel share this handler, so they must also be LabelControls for the cast
        ' to succeed.
        Dim senderButton As LabelControl = DirectCast(sender, LabelControl)
        ' The font grows to size 24 on hover, and the leave handler restores it to 20.
        senderButton.Font = HoverFont(senderButton.Font.FontFamily, 24)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles lbl4.MouseLeave, lbl5.MouseLeave, lbl6.MouseLeave, lbl7.MouseLeave, lbl8.MouseLeave, lbl10.MouseLeave, lbl19.MouseLeave, lbl24.MouseLeave, lbl33.MouseLeave, lbl36.MouseLeave, lbl40.MouseLeave, lbl50.MouseLeave, btnCancel.MouseLeave, btnOK.MouseLeave
        Dim senderButton As LabelControl = DirectCast(sender, LabelControl)
        senderButton.Font = HoverFont(senderButton.Font.FontFamily, 20)
    End Sub
End Class
