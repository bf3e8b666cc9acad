' A form page that edits four lane values and a last-lane enable bit on an Omron PLC through a
' serial FINS Host Link driver. On load it builds the driver from the saved port settings and asks
' for the four-word block at D10100 and the bit H4.08. Replies come back through DataReceived,
' which fills the value labels and the toggle label. Clicking one of the four selector labels
' highlights it, and the step buttons use that highlight to pick which word to write. Each step
' surrounds its write with two block reads and adds 2 to mBlockRepliesDue, so the labels are
' repainted only once, after the last reply.
Imports OmronDriver131.Omron
Imports OmronDriver131.Common

Public Class pMoonWalk
    ''' <summary>
    ''' Created lazily by IntilizeOmronDriver and disposed by Header_BackRequest. Its ComError and
    ''' DataReceived events drive all display updates on this page.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' Holds the four selector labels in the order that ChangeLabelColor's index uses: 0 and 1 are
    ''' the first left-right and right-left labels, 2 and 3 the second pair.
    ''' </summary>
    Dim btn As New ArrayList
    ''' <summary>
    ''' Block replies still to come from step clicks; only the last one refreshes the value labels.
    ''' </summary>
    Dim mBlockRepliesDue As Integer

    '================ HEADER EVENTS ================================
    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' Any exception from disposing the driver is swallowed, so the page still goes back to
        ' machine setup.
        Try
            mOmron.Dispose()
            mOmron = Nothing
        Catch ex As Exception
        End Try
        mMain.LoadPage(mMain.States.MachineSetup, Me)
    End Sub
    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub
    Private Sub MaxBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        ' Toggles between maximized and normal; a minimized window is switched to maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub MinBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Drag state shared by the three mouse handlers below. posX and posY are the cursor's offset
    ''' from the main form's top-left corner, taken at mouse-down.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            ' Keeps the recorded offset constant. For example, a cursor at X 500 over a form whose
            ' Left is 300 gives posX 200; when the cursor moves to 520, Left becomes 320.
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
    '================ END HEADER EVENTS ================================
    Private Sub IntilizeOmronDriver()
        ' Runs only when no driver exists, so calling it again keeps the current connection and
        ' its settings.
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and 2 stop bits; 1 selects 8 data
            ' bits, no parity and 1 stop bit. Any other value leaves the driver's own defaults for
            ' these three properties.
            Select Case My.Settings.PortStatus
                Case 0 '7,E,2
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1 '8,N,1
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            ' Requests do not wait for an answer; their results arrive through DataReceived or
            ' ComError.
            mOmron.AsyncMode = True
            ' Events are raised through this form, so the handlers below can set label properties
            ' directly.
            mOmron.SynchronizingObject = Me
        End If
    End Sub


    Private Sub pMoonWalk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The order of these four Add calls must match the indexes 0 to 3 passed to
        ' ChangeLabelColor by the selector click handlers.
        btn.Add(lblLeftRightWalkPoll1)
        btn.Add(lblRightLeftWalkPoll1)
        btn.Add(lblLeftRightWalkPoll2)
        btn.Add(lblRightLeftWalkPoll2)
        HelpText()
        IntilizeOmronDriver()
        Try
            ' Results fill the labels through DataReceived; if the port fails, ComError says so and
            ' the value labels stay blank.
            mOmron.ReadAny("D10100", 4)
            ' Reads the enable bit so the toggle label starts out showing the PLC's current state.
            mOmron.ReadAny("H4.08", 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub HelpText()
        lblHelp1.Text = "Press on MOON WALK TO LAST LANE to enable or disable. This feature is so the machine can backup to the end pairs that are built next to walls." & vbCr & "The MOON WALK TO POLES OR WALLS is for when there is a pole or wall to walk around that the machine must backup to first before it does its walk around." & vbCr & vbCr & "To set this function put the lane number in that is two lanes from the pole or wall. If the pole is next to lane 2 you will enter 1 for a value for left to right ravel."
    End Sub

    ''' <summary>
    ''' Highlights only the label at btnIndex and resets the other three. The LightYellow back color
    ''' it sets is the selection state that the step handlers test; for example, ChangeLabelColor(2)
    ''' selects the second left-right label.
    ''' </summary>
    Private Sub ChangeLabelColor(ByVal btnIndex As Integer)
        Dim ctrl As DevExpress.XtraEditors.LabelControl
        Dim index As Integer = 0
        For Each ctrl In btn
            If index = btnIndex Then
                ctrl.BackColor = Color.LightYellow
                ctrl.ForeColor = Color.Black
            Else
                ctrl.BackColor = Color.Transparent
                ctrl.ForeColor = Color.White
            End If
            index += 1
        Next
    End Sub

    Private Sub lblMoonWalkLasLaneDisabled_Click(sender As Object, e As EventArgs) Handles lblMoonWalkLasLaneDisabled.Click
        ' The label's back color is the only record of the toggle's state. The handler flips the
        ' label and writes the opposite value to H4.08; a back color other than these two matches
        ' no case, so nothing is written.
        Select Case lblMoonWalkLasLaneDisabled.BackColor
            Case Color.Transparent
                lblMoonWalkLasLaneDisabled.Text = "Moon Walk To Last Lane Enabled"
                lblMoonWalkLasLaneDisabled.BackColor = Color.LightYellow
                lblMoonWalkLasLaneDisabled.ForeColor = Color.Black
                mOmron.WriteData("H4.08", "1")
            Case Color.LightYellow
                lblMoonWalkLasLaneDisabled.Text = "Moon Walk To Last Lane Disabled"
                lblMoonWalkLasLaneDisabled.BackColor = Color.Transparent
                lblMoonWalkLasLaneDisabled.ForeColor = Color.White
                mOmron.WriteData("H4.08", "0")
        End Select
    End Sub

    Private Sub lblLeftRightWalkPoll1_Click(sender As Object, e As EventArgs) Handles lblLeftRightWalkPoll1.Click
        ChangeLabelColor(0)
        ' The step buttons are enabled only here, so they cannot act before a value label has been
        ' selected.
        btnMinus1.Enabled = True
        btnMinus10.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
    End Sub

    Private Sub lblRightLeftWalkPoll1_Click(sender As Object, e As EventArgs) Handles lblRightLeftWalkPoll1.Click
        ChangeLabelColor(1)
        btnMinus1.Enabled = True
        btnMinus10.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
    End Sub

    Private Sub lblLeftRightWalkPoll2_Click(sender As Object, e As EventArgs) Handles lblLeftRightWalkPoll2.Click
        ChangeLabelColor(2)
        btnMinus1.Enabled = True
        btnMinus10.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
    End Sub

    Private Sub lblRightLeftWalkPoll2_Click(sender As Object, e As EventArgs) Handles lblRightLeftWalkPoll2.Click
        ChangeLabelColor(3)
        btnMinus1.Enabled = True
        btnMinus10.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
    End Sub

    ''' <summary>
    ''' Each If block tests a different selector label, but ChangeLabelColor highlights just one at
    ''' a time, so at most one block runs per click.
    ''' </summary>
    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Try
            If lblLeftRightWalkPoll1.BackColor = Color.LightYellow Then
                ' The first of the two block reads that the += 2 below accounts for.
                mOmron.ReadAny("D10100", 4)
                ' The displayed text is converted implicitly. If it is blank or not a number, for
                ' instance after a failed load read, the conversion throws and the empty Catch
                ' skips the write. A read has already been sent by then, and its reply repaints
                ' the labels right away.
                Dim number As Integer = lblLeftRightPoll1Value.Text
                number -= 10
                ' Writes only this label's own word: D10100 to D10103 map to the same four labels
                ' that DataReceived fills from Values(0) to Values(3).
                mOmron.WriteData("D10100", number.ToString())
                lblLeftRightPoll1Value.Text = number.ToString()
                ' Counts this block's two reads, the one above and the one just below, so only the
                ' second reply repaints the labels.
                mBlockRepliesDue += 2
                ' Reads the whole block back so the labels show what the PLC actually holds after
                ' the write.
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll1Value.Text
                number -= 10
                mOmron.WriteData("D10101", number.ToString())
                lblRightLeftPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblLeftRightWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll2Value.Text
                number -= 10
                mOmron.WriteData("D10102", number.ToString())
                lblLeftRightPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll2Value.Text
                number -= 10
                mOmron.WriteData("D10103", number.ToString())
                lblRightLeftPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnMinus10_Click with a step of -1: read, write this label's word, update
    ''' the label, count two replies, read again.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Try
            If lblLeftRightWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll1Value.Text
                number -= 1
                mOmron.WriteData("D10100", number.ToString())
                lblLeftRightPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll1Value.Text
                number -= 1
                mOmron.WriteData("D10101", number.ToString())
                lblRightLeftPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblLeftRightWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll2Value.Text
                number -= 1
                mOmron.WriteData("D10102", number.ToString())
                lblLeftRightPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll2Value.Text
                number -= 1
                mOmron.WriteData("D10103", number.ToString())
                lblRightLeftPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnMinus10_Click with a step of +1.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Try
            If lblLeftRightWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll1Value.Text
                number += 1
                mOmron.WriteData("D10100", number.ToString())
                lblLeftRightPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll1Value.Text
                number += 1
                mOmron.WriteData("D10101", number.ToString())
                lblRightLeftPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblLeftRightWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll2Value.Text
                number += 1
                mOmron.WriteData("D10102", number.ToString())
                lblLeftRightPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll2Value.Text
                number += 1
                mOmron.WriteData("D10103", number.ToString())
                lblRightLeftPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as btnMinus10_Click with a step of +10; for example, 7 becomes 17 and is
    ''' written to the selected word.
    ''' </summary>
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Try
            If lblLeftRightWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll1Value.Text
                number += 10
                mOmron.WriteData("D10100", number.ToString())
                lblLeftRightPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll1Value.Text
                number += 10
                mOmron.WriteData("D10101", number.ToString())
                lblRightLeftPoll1Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblLeftRightWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblLeftRightPoll2Value.Text
                number += 10
                mOmron.WriteData("D10102", number.ToString())
                lblLeftRightPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

            If lblRightLeftWalkPoll2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D10100", 4)
                Dim number As Integer = lblRightLeftPoll2Value.Text
                number += 10
                mOmron.WriteData("D10103", number.ToString())
                lblRightLeftPoll2Value.Text = number.ToString()
                mBlockRepliesDue += 2
                mOmron.ReadAny("D10100", 4)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A failed request sends no reply, so no block replies are awaited any more.
    ''' </summary>
    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        ' Without this reset, later block replies would be ignored while the count waited for
        ' replies that never come.
        mBlockRepliesDue = 0
        doBalloon("Check Connections.", 3)
    End Sub

    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        ' Replies are routed by the address string that was requested, so these cases must match
        ' the ReadAny addresses exactly.
        Select Case e.PlcAddress
            Case "D10100"
                ' Counts the reply down. With the count at 2 after a click, the first reply makes
                ' it 1 and exits, and the second makes it 0 and repaints. Load-time replies arrive
                ' with the count at 0 and repaint at once.
                If mBlockRepliesDue > 0 Then mBlockRepliesDue -= 1
                If mBlockRepliesDue > 0 Then Exit Sub
                ' Values(0) to Values(3) are the four words D10100 to D10103, in the same order
                ' the step handlers write them.
                lblLeftRightPoll1Value.Text = CInt(e.Values(0)).ToString()
                lblRightLeftPoll1Value.Text = CInt(e.Values(1)).ToString()
                lblLeftRightPoll2Value.Text = CInt(e.Values(2)).ToString()
                lblRightLeftPoll2Value.Text = CInt(e.Values(3)).ToString()

            Case "H4.08"
                ' Applies the same text and colors as the click handler, so a later click toggles
                ' from the PLC's value. Values other than 0 or 1 leave the label unchanged.
                Select Case CInt(e.Values(0))
                    Case 0
                        lblMoonWalkLasLaneDisabled.Text = "Moon Walk To Last Lane Disabled"
                        lblMoonWalkLasLaneDisabled.BackColor = Color.Transparent
                        lblMoonWalkLasLaneDisabled.ForeColor = Color.White

                    Case 1
                        lblMoonWalkLasLaneDisabled.Text = "Moon Walk To Last Lane Enabled"
                        lblMoonWalkLasLaneDisabled.BackColor = Color.LightYellow
                        lblMoonWalkLasLaneDisabled.ForeColor = Color.Black
                End Select
        End Select
    End Sub
End Class
