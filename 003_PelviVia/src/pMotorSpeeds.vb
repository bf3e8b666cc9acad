' Shows twelve motor speed values read from a lane machine controller over an Omron FINS host link
' serial connection, and lets the user nudge one chosen value up or down by 1 or 10. Nothing
' connects until a speed label is tapped: ActiveUpDown calls StartSubs, which builds the driver
' once, subscribes once to twelve values starting at D01880, and highlights the tapped control in
' light yellow. The subscription callback copies each received value into its control. The plus
' and minus handlers read the highlighted control's text, adjust it and write it back to that
' control's register, so the screen changes only when the next update arrives. Going back
' unsubscribes, disposes the driver and clears the handle so a later visit starts afresh.
Imports DevExpress.XtraEditors
Imports OmronDriver131.Omron

Public Class pMotorSpeeds

#Region "Local Declarations"
    ''' <summary>
    ''' Horizontal offset of the cursor from the main form's left edge, taken on mouse down so the
    ''' form keeps that offset while it is dragged.
    ''' </summary>
    Private posX As Integer
    ''' <summary>
    ''' Vertical counterpart of posX, measured from the main form's top edge.
    ''' </summary>
    Private posY As Integer
    ''' <summary>
    ''' True from mouse down until mouse up; while it is set, mouse moves reposition the main form.
    ''' </summary>
    Private drag As Boolean
    ''' <summary>
    ''' Declared WithEvents so mOmron_ComError is hooked to each driver instance assigned here. It
    ''' stays Nothing until the first speed label is tapped, and KillOmron sets it back to Nothing.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' Handle returned by Subscribe. Zero means no live subscription; StartSubs subscribes only
    ''' while it is zero, so repeated taps never add a second subscription.
    ''' </summary>
    Dim SubAllMotorSpeeds As Integer

#End Region

#Region "Public Routines"

    Public Sub AlwaysRunMe()

    End Sub

#End Region

#Region "OmronDriver"

    ''' <summary>
    ''' Disposes the driver and clears the field so IntilizeOmronDriver builds a new one next time.
    ''' If mOmron is already Nothing, the Dispose call throws, and the caller's Try absorbs it.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

#End Region

#Region "Header"

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        Try
            ' If no speed was ever tapped, mOmron is Nothing. The Unsubscribe call then throws,
            ' KillOmron is skipped, and the empty Catch swallows the error.
            mOmron.Unsubscribe(SubAllMotorSpeeds)
            KillOmron()
        Catch ex As Exception

        End Try
        ' Reset outside the Try so that, whatever happened above, the next StartSubs makes a new
        ' subscription instead of relying on a stale handle.
        SubAllMotorSpeeds = 0

        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        ' Closing is handed to Common.CloseBradatix. This page does no cleanup of its own on this
        ' path.
        Common.CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        ' Switches between maximized and normal. Any other state, such as minimized, falls to the
        ' Else branch and is maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If

    End Sub

    Private Sub MinBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Wired to both the header and the page itself, so a drag that starts on either one ends on
    ''' release.
    ''' </summary>
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            ' Places the form so the cursor keeps the offset it had at mouse down. Example: form
            ' at Left 400, Top 250 with the cursor at (500,300) gives an offset of (100,50);
            ' moving the cursor to (600,320) puts the form at Left 500, Top 270.
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If

        ' Runs on every move, dragging or not, so the page always shows the default cursor.
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        ' The offset is stored in screen coordinates, from Cursor.Position and the form's Left and
        ' Top, not from e.X and e.Y. The child control under the mouse therefore does not affect
        ' it.
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub
#End Region

    Private Sub pMotorSpeeds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the help text is set on load. The serial connection waits until the user picks a
        ' speed.
        HelpText()
    End Sub

    ''' <summary>
    ''' Builds and configures the driver only when none exists, so calling it on every tap is cheap
    ''' after the first time. Settings are read only at creation, so later changes to PortStatus or
    ''' Comm take effect only after the driver is disposed and rebuilt.
    ''' </summary>
    Private Sub IntilizeOmronDriver()

        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity, 2 stop bits, and 1 selects 8 data
            ' bits, no parity, 1 stop bit. Any other value leaves these three properties at the
            ' driver's defaults.
            Select Case My.Settings.PortStatus
                Case 0 '7 E     2
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1 '8 N     1
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' The subscription callback writes control text directly, so it relies on the form
            ' being set as the synchronizing object.
            mOmron.SynchronizingObject = Me
        End If
    End Sub

#Region "Start Subs"
    ''' <summary>
    ''' Runs on every speed tap. The 250 ms sleep blocks the UI thread each time, even when a
    ''' subscription already exists.
    ''' </summary>
    Private Sub StartSubs()
        IntilizeOmronDriver()
        System.Threading.Thread.Sleep(250)
        Try
            ' Subscribes only when no handle is held. If Subscribe throws, the handle stays zero
            ' and the next tap tries again.
            If SubAllMotorSpeeds = 0 Then
                ' The third argument is 250, and the callback handles updates for this starting
                ' address.
                SubAllMotorSpeeds = mOmron.Subscribe("D01880", 12, 250, AddressOf MultipleSubscribeDataReceived)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Value i belongs to register D01880+i. Even offsets feed the forward controls and odd offsets
    ''' the reverse ones. Example: index 7 is D01887 and goes to udReverse22, the same register the
    ''' plus and minus buttons write for that control.
    ''' </summary>
    Private Sub MultipleSubscribeDataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs)
        ' Updates for any other address are ignored.
        Select Case e.PlcAddress
            Case "D01880"
                Dim data(11) As String
                For i As Integer = 0 To data.Length - 1
                    data(i) = e.Values(i)
                    Select Case i 'put data into controls
                        ' Each value passes through CDec before display. A value it cannot convert
                        ' throws out of the callback, and the controls after it keep their
                        ' previous text.
                        Case 0 : udForward10.Text = CDec(e.Values(0)).ToString
                        Case 1 : udReverse10.Text = CDec(e.Values(1)).ToString
                        Case 2 : udForward14.Text = CDec(e.Values(2)).ToString
                        Case 3 : udReverse14.Text = CDec(e.Values(3)).ToString
                        Case 4 : udForward18.Text = CDec(e.Values(4)).ToString
                        Case 5 : udReverse18.Text = CDec(e.Values(5)).ToString
                        Case 6 : udForward22.Text = CDec(e.Values(6)).ToString
                        Case 7 : udReverse22.Text = CDec(e.Values(7)).ToString
                        Case 8 : udForward26.Text = CDec(e.Values(8)).ToString
                        Case 9 : udReverse26.Text = CDec(e.Values(9)).ToString
                        Case 10 : udForward30.Text = CDec(e.Values(10)).ToString
                        Case 11 : udReverse30.Text = CDec(e.Values(11)).ToString
                    End Select
                Next
        End Select
    End Sub
#End Region

#Region "Button Control"

    ''' <summary>
    ''' Called by every speed label. It makes sure the subscription is running, greys all twelve
    ''' controls, then marks only the chosen one light yellow. The back colour is the only selection
    ''' state; the plus and minus handlers read it to decide which register to write.
    ''' </summary>
    Private Sub ActiveUpDown(ByVal ud As UpDown)
        StartSubs()
        udForward10.BackColor = Color.LightGray
        udForward14.BackColor = Color.LightGray
        udForward18.BackColor = Color.LightGray
        udForward22.BackColor = Color.LightGray
        udForward26.BackColor = Color.LightGray
        udForward30.BackColor = Color.LightGray
        udReverse10.BackColor = Color.LightGray
        udReverse14.BackColor = Color.LightGray
        udReverse18.BackColor = Color.LightGray
        udReverse22.BackColor = Color.LightGray
        udReverse26.BackColor = Color.LightGray
        udReverse30.BackColor = Color.LightGray
        ' Every UpDown value has its own case, so Case Else never runs for the values the label
        ' handlers pass in.
        Select Case ud
            Case UpDown.forward10 : udForward10.BackColor = Color.LightYellow
            Case UpDown.forward14 : udForward14.BackColor = Color.LightYellow
            Case UpDown.forward18 : udForward18.BackColor = Color.LightYellow
            Case UpDown.forward22 : udForward22.BackColor = Color.LightYellow
            Case UpDown.forward26 : udForward26.BackColor = Color.LightYellow
            Case UpDown.forward30 : udForward30.BackColor = Color.LightYellow
            Case UpDown.reverse10 : udReverse10.BackColor = Color.LightYellow
            Case UpDown.reverse14 : udReverse14.BackColor = Color.LightYellow
            Case UpDown.reverse18 : udReverse18.BackColor = Color.LightYellow
            Case UpDown.reverse22 : udReverse22.BackColor = Color.LightYellow
            Case UpDown.reverse26 : udReverse26.BackColor = Color.LightYellow
            Case UpDown.reverse30 : udReverse30.BackColor = Color.LightYellow
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' The twelve checks are independent. Because ActiveUpDown leaves at most one control yellow, a
    ''' click sends at most one write. If nothing is highlighted, nothing is sent.
    ''' </summary>
    Private Sub btnMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus1.Click
        Try
            If udForward10.BackColor = Color.LightYellow Then
                ' The new value is based on the text on screen, not on a fresh read from the
                ' controller. If the text is empty, as before the first update, or not an integer,
                ' the cast throws, the Catch swallows it and nothing is written.
                Dim num As Integer = CType(udForward10.Text, Integer)
                num -= 1
                ' Example: udForward10 shows 57, so "56" is written to D01880. The control shows
                ' 56 only after the subscription delivers it. No lower bound is applied.
                mOmron.WriteData("D01880", num.ToString)
            End If
            If udForward14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward14.Text, Integer)
                num -= 1
                mOmron.WriteData("D01882", num.ToString)

            End If
            If udForward18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward18.Text, Integer)
                num -= 1
                mOmron.WriteData("D01884", num.ToString)
            End If
            If udForward22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward22.Text, Integer)
                num -= 1
                mOmron.WriteData("D01886", num.ToString)
            End If
            If udForward26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward26.Text, Integer)
                num -= 1
                mOmron.WriteData("D01888", num.ToString)
            End If
            If udForward30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward30.Text, Integer)
                num -= 1
                mOmron.WriteData("D01890", num.ToString)
            End If
            ' Reverse registers use the odd addresses, one above their forward partner: Reverse10
            ' is D01881, next to Forward10 at D01880.
            If udReverse10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse10.Text, Integer)
                num -= 1
                mOmron.WriteData("D01881", num.ToString)
            End If
            If udReverse14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse14.Text, Integer)
                num -= 1
                mOmron.WriteData("D01883", num.ToString)
            End If
            If udReverse18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse18.Text, Integer)
                num -= 1
                mOmron.WriteData("D01885", num.ToString)
            End If
            If udReverse22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse22.Text, Integer)
                num -= 1
                mOmron.WriteData("D01887", num.ToString)
            End If
            If udReverse26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse26.Text, Integer)
                num -= 1
                mOmron.WriteData("D01889", num.ToString)
            End If
            If udReverse30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse30.Text, Integer)
                num -= 1
                mOmron.WriteData("D01891", num.ToString)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same selection rules as btnMinus1_Click, with a step of 10 instead of 1.
    ''' </summary>
    Private Sub btnMinus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus10.Click
        Try
            If udForward10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward10.Text, Integer)
                ' Example: udForward10 shows 5, so -5 is written to D01880. The step is not
                ' clamped at zero.
                num -= 10
                mOmron.WriteData("D01880", num.ToString)
            End If
            If udForward14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward14.Text, Integer)
                num -= 10
                mOmron.WriteData("D01882", num.ToString)
            End If
            If udForward18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward18.Text, Integer)
                num -= 10
                mOmron.WriteData("D01884", num.ToString)
            End If
            If udForward22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward22.Text, Integer)
                num -= 10
                mOmron.WriteData("D01886", num.ToString)
            End If
            If udForward26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward26.Text, Integer)
                num -= 10
                mOmron.WriteData("D01888", num.ToString)
            End If
            If udForward30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward30.Text, Integer)
                num -= 10
                mOmron.WriteData("D01890", num.ToString)
            End If
            If udReverse10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse10.Text, Integer)
                num -= 10
                mOmron.WriteData("D01881", num.ToString)
            End If
            If udReverse14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse14.Text, Integer)
                num -= 10
                mOmron.WriteData("D01883", num.ToString)
            End If
            If udReverse18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse18.Text, Integer)
                num -= 10
                mOmron.WriteData("D01885", num.ToString)
            End If
            If udReverse22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse22.Text, Integer)
                num -= 10
                mOmron.WriteData("D01887", num.ToString)
            End If
            If udReverse26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse26.Text, Integer)
                num -= 10
                mOmron.WriteData("D01889", num.ToString)
            End If
            ' Example: udReverse30 shows 120, so "110" is written to D01891, the last of the
            ' twelve registers.
            If udReverse30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse30.Text, Integer)
                num -= 10
                mOmron.WriteData("D01891", num.ToString)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same selection rules as btnMinus1_Click, adding 1. Two quick clicks before an update arrives
    ''' both read the same text, so together they raise the value by only 1.
    ''' </summary>
    Private Sub btnPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.Click
        Try
            If udForward10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward10.Text, Integer)
                num += 1
                mOmron.WriteData("D01880", num.ToString)
            End If
            If udForward14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward14.Text, Integer)
                num += 1
                mOmron.WriteData("D01882", num.ToString)
            End If
            If udForward18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward18.Text, Integer)
                num += 1
                mOmron.WriteData("D01884", num.ToString)
            End If
            If udForward22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward22.Text, Integer)
                num += 1
                mOmron.WriteData("D01886", num.ToString)
            End If
            If udForward26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward26.Text, Integer)
                num += 1
                mOmron.WriteData("D01888", num.ToString)
            End If
            If udForward30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward30.Text, Integer)
                num += 1
                mOmron.WriteData("D01890", num.ToString)
            End If
            If udReverse10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse10.Text, Integer)
                num += 1
                mOmron.WriteData("D01881", num.ToString)
            End If
            If udReverse14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse14.Text, Integer)
                num += 1
                mOmron.WriteData("D01883", num.ToString)
            End If
            If udReverse18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse18.Text, Integer)
                num += 1
                mOmron.WriteData("D01885", num.ToString)
            End If
            If udReverse22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse22.Text, Integer)
                num += 1
                mOmron.WriteData("D01887", num.ToString)
            End If
            If udReverse26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse26.Text, Integer)
                num += 1
                mOmron.WriteData("D01889", num.ToString)
            End If
            If udReverse30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse30.Text, Integer)
                num += 1
                mOmron.WriteData("D01891", num.ToString)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same selection rules as btnMinus1_Click, adding 10 to the displayed value. No upper bound is
    ''' applied before the write.
    ''' </summary>
    Private Sub btnPlus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus10.Click
        Try
            ' Example: udForward10 shows 57, so "67" is written to D01880.
            If udForward10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward10.Text, Integer)
                num += 10
                mOmron.WriteData("D01880", num.ToString)
            End If
            If udForward14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward14.Text, Integer)
                num += 10
                mOmron.WriteData("D01882", num.ToString)
            End If
            If udForward18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward18.Text, Integer)
                num += 10
                mOmron.WriteData("D01884", num.ToString)
            End If
            If udForward22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward22.Text, Integer)
                num += 10
                mOmron.WriteData("D01886", num.ToString)
            End If
            If udForward26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward26.Text, Integer)
                num += 10
                mOmron.WriteData("D01888", num.ToString)
            End If
            If udForward30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udForward30.Text, Integer)
                num += 10
                mOmron.WriteData("D01890", num.ToString)
            End If
            If udReverse10.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse10.Text, Integer)
                num += 10
                mOmron.WriteData("D01881", num.ToString)
            End If
            If udReverse14.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse14.Text, Integer)
                num += 10
                mOmron.WriteData("D01883", num.ToString)
            End If
            If udReverse18.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse18.Text, Integer)
                num += 10
                mOmron.WriteData("D01885", num.ToString)
            End If
            If udReverse22.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse22.Text, Integer)
                num += 10
                mOmron.WriteData("D01887", num.ToString)
            End If
            If udReverse26.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse26.Text, Integer)
                num += 10
                mOmron.WriteData("D01889", num.ToString)
            End If
            If udReverse30.BackColor = Color.LightYellow Then
                Dim num As Integer = CType(udReverse30.Text, Integer)
                num += 10
                mOmron.WriteData("D01891", num.ToString)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Picks which control ActiveUpDown highlights. The numbering lists all forward speeds before
    ''' all reverse ones, so it does not match register order, where forward and reverse alternate;
    ''' the values are never used as offsets.
    ''' </summary>
    Private Enum UpDown
        forward10 = 0
        forward14 = 1
        forward18 = 2
        forward22 = 3
        forward26 = 4
        forward30 = 5
        reverse10 = 6
        reverse14 = 7
        reverse18 = 8
        reverse22 = 9
        reverse26 = 10
        reverse30 = 11
    End Enum

    ''' <summary>
    ''' LabelClicked carries no arguments, so these handlers take none. Each one only passes its
    ''' matching selector to ActiveUpDown.
    ''' </summary>
    Private Sub btnForward10_Click() Handles btnForward10.LabelClicked
        ActiveUpDown(UpDown.forward10)
    End Sub

    Private Sub btnForward14_Click() Handles btnForward14.LabelClicked
        ActiveUpDown(UpDown.forward14)
    End Sub

    Private Sub btnForward18_Click() Handles btnForward18.LabelClicked
        ActiveUpDown(UpDown.forward18)
    End Sub

    Private Sub btnForward22_Click() Handles btnForward22.LabelClicked
        ActiveUpDown(UpDown.forward22)
    End Sub

    Private Sub btnForward26_Click() Handles btnForward26.LabelClicked
        ActiveUpDown(UpDown.forward26)
    End Sub

    Private Sub btnForward30_Click() Handles btnForward30.LabelClicked
        ActiveUpDown(UpDown.forward30)
    End Sub

    Private Sub btnReverse10_Click() Handles btnReverse10.LabelClicked
        ActiveUpDown(UpDown.reverse10)
    End Sub

    Private Sub btnReverse14_Click() Handles btnReverse14.LabelClicked
        ActiveUpDown(UpDown.reverse14)
    End Sub

    Private Sub btnReverse18_Click() Handles btnReverse18.LabelClicked
        ActiveUpDown(UpDown.reverse18)
    End Sub

    Private Sub btnReverse22_Click() Handles btnReverse22.LabelClicked
        ActiveUpDown(UpDown.reverse22)
    End Sub

    Private Sub btnReverse26_Click() Handles btnReverse26.LabelClicked
        ActiveUpDown(UpDown.reverse26)
    End Sub

    Private Sub btnReverse30_Click() Handles btnReverse30.LabelClicked
        ActiveUpDown(UpDown.reverse30)
    End Sub
#End Region

#Region "Help Text"
    ''' <summary>
    ''' ControlChars.Cr pairs separate the paragraphs of the help shown in lblHelp.
    ''' </summary>
    Private Sub HelpText()
        lblHelp.Text = "Tap on any of the drive speeds to enable adjustment. When enabled the button will turn yellow then the value can be increased or decreased by 1 or 10." &
                        ControlChars.Cr & ControlChars.Cr &
                        "Press AUTO SPEED ADJUST on the Lane Machine Keypad if you want the machine to set the speeds." &
                        ControlChars.Cr & ControlChars.Cr &
                        "This process will take about 20 minutes. The machine will strip and oil 6 lanes while adjusting its speeds."""
    End Sub
#End Region

#Region "Plus and Minus Button Effect"
    ''' <summary>
    ''' Enlarges the hovered plus or minus label to 24 points, keeping its font family. DirectCast
    ''' assumes all four senders are LabelControl instances.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.MouseEnter, btnPlus10.MouseEnter, btnMinus1.MouseEnter, btnMinus10.MouseEnter
        Dim ctrl As LabelControl = DirectCast(sender, LabelControl)
        ctrl.Font = HoverFont(ctrl.Font.FontFamily, 24)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.MouseLeave, btnPlus10.MouseLeave, btnMinus1.MouseLeave, btnMinus10.MouseLeave
        Dim ctrl As LabelControl = DirectCast(sender, LabelControl)
        ' Restores the 20-point size when the pointer leaves, undoing the MouseEnter change.
        ctrl.Font = HoverFont(ctrl.Font.FontFamily, 20)
    End Sub
#End Region

    ''' <summary>
    ''' Raised through WithEvents for communication errors on the current driver. It only shows a
    ''' balloon with 3 as its second argument; the subscription and driver are left as they are.
    ''' </summary>
    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        Common.doBalloon("This screen requires a live connection to lane machine", 3)
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udReverse26.Click

    End Sub

#Region "Event Declarations"

    'Load Completed 
    Private Event LoadCompleted()

#End Region

End Class
