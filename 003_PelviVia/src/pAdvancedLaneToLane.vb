' Runs a page where the operator picks a travel direction, steps the lane forward or back, and
' adjusts eight step values held in the PLC through the FINSHostLinkCom serial driver. Load builds
' the connection, queues reads of the lane range at D23291 (two words) and of the step values from
' D23111 (eight words), and clears the direction bits 20.00 and 20.01. Each read comes back later
' through mOmron_DataReceived, which copies the words into labels. The plus and minus handlers
' take the current value from those labels, write the new one to D23111 through D23118, and queue
' a fresh read. The chosen step is known only by label colour: ChangeLabelColor paints one label
' LightYellow, and the adjust handlers test BackColor to find it.
Imports OmronDriver131.Omron
Imports OmronDriver131.Common
Public Class pAdvancedLaneToLane

    ''' <summary>
    ''' Declared WithEvents so the ComError and DataReceived handlers below bind to whichever
    ''' instance InitializeOmron assigns; it stays Nothing until Load runs.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom

    Private Sub KillOmron()
        ' Clearing the field after Dispose lets InitializeOmron, whose guard tests IsNothing,
        ' build a fresh connection the next time the page loads.
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The connection is released before the page hands control back to the walk settings page.
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        ' Toggles only between Maximized and Normal, so a click while the window is Minimized also
        ' ends up Maximized.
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
    ''' posX and posY hold the cursor's offset from the main form's top-left corner, taken at
    ''' mouse-down, and drag is True while the button is held; together they let a header drag move
    ''' the whole frameless window.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        ' The cursor is set back to the default on every move, dragging or not.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        ' Example: cursor at screen X 500 with the form's Left at 300 gives posX 200; moving to X
        ' 550 then sets Left to 350, so the form keeps the same grab point under the cursor.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    ''' <summary>
    ''' Holds the eight step labels in step order, so a label's position here is the index that
    ''' ChangeLabelColor compares against; for example, index 2 is lblStep3.
    ''' </summary>
    Dim btn As New ArrayList

    Private Sub pAdvancedLaneToLane_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The order of these adds must match the indexes passed by the lblStepN click handlers
        ' (step 1 is index 0).
        btn.Add(lblStep1)
        btn.Add(lblStep2)
        btn.Add(lblStep3)
        btn.Add(lblStep4)
        btn.Add(lblStep5)
        btn.Add(lblStep6)
        btn.Add(lblStep7)
        btn.Add(lblStep8)

        HelpText()

        ' The connection must exist before the reads below are queued; any exception they throw is
        ' swallowed, and the page still opens with its controls set up.
        InitializeOmron()
        Try
            ' Both reads are only queued; their values reach the labels later through
            ' mOmron_DataReceived.
            mOmron.ReadAny("D23291", 2)
            mOmron.ReadAny("D23111", 8)

            ' Clearing both direction bits opens the page with no direction chosen, which matches
            ' the buttons set below: neither highlighted, Next and Last hidden, and the adjust
            ' buttons disabled.
            mOmron.WriteData("20.00", "0")
            mOmron.WriteData("20.01", "0")
        Catch ex As Exception

        End Try


        btnLeftToRight.Text = "Left To Right"
        btnLeftToRight.BackColor = Color.Transparent
        btnLeftToRight.ForeColor = Color.White

        btnRightToLeft.Text = "Right To Left"
        btnRightToLeft.BackColor = Color.Transparent
        btnRightToLeft.ForeColor = Color.White

        btnNextLane.Visible = False
        btnLastLane.Visible = False

        EnablePusMinusButtons(False)

    End Sub

    Public Sub AlwaysRunMe()

    End Sub

    Private Sub InitializeOmron()
        ' Creates and configures the connection only once; KillOmron is what resets the field so
        ' that a later load builds a new one.
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200

            ' PortStatus 0 selects 7 data bits, even parity and two stop bits; 1 selects 8 data
            ' bits, no parity and one stop bit. Other values leave these three properties as the
            ' driver sets them.
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm

            mOmron.TreatDataAsHex = True
            ' In async mode ReadAny and WriteData return at once and results arrive through
            ' events, which is why every handler here queues a read after a write instead of
            ' reading a return value.
            mOmron.AsyncMode = True

            ' The form is handed to the driver as its synchronizing object, and the event handlers
            ' below update controls directly.
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    ''' <summary>
    ''' Fills the four help labels, one for each page of the Tab control that btnHelpBack and
    ''' btnHelpNext step through.
    ''' </summary>
    Private Sub HelpText()
        lblHelp1.Text = "In SUPER ADVANCE LANE TO LANE there are 4 more " & _
               "adjustments, two turning and two straight, used to maneuver around " & _
                    "objects." & vbCr & vbCr & _
                    "There is a 6 step version and an 8 step version. The 6 step version uses " & _
                    "steps 1, 2, 3, 4, 7 & 8. To enable the 6 step version increase the values " & _
                    "of step 3 & 4 to a value greater than 40. " & vbCr & vbCr & _
                    "If you put a value greater than 40 in steps 5 & 6 all 8 step will be used. " & _
                    "Put 40 back in step 3 thru 6 and the function turns off. " & vbCr & vbCr & _
                    "Use your NEXT and LAST buttons to advance lanes or back up lanes."
        lblHelp2.Text = "To aid in finding out just what the starting values should be, menu to " & _
                    "OUTPUT/INPUT TEST.  Press OUTPUT TEST button and then press DRIVE MOTORS. The " & _
                    "yellow counter above the STOP button is our aid." & vbCr & vbCr & _
                    "The counter will make it very easy to find just what each turn and straight value " & _
                    "should be. You must first have an idea what path the machine is going to take." & vbCr & vbCr & _
                    "First make sure the machine is parked on the approach behind the foul line where it " & _
                    "will normally stop afterrunning a lane and reset the counter."
        lblHelp3.Text = "If the machine needs to backup farther than where it normally stops, then press " & _
                    "the reverse button and stop the machine at the new location and write down the number in " & _
                    "the counter. This will be added to step #1" & _
                    vbCr & vbCr & "Reset the counter and press the turning button and stop the machine at the proper " & _
                    "angle, record the counter value for step #2." & vbCr & vbCr & "Do the same procedure for the rest of " & _
                    "the steps then enter the data in its proper places."
        lblHelp4.Text = "It is very important that when the machine TURNS TO FACE THE LANE that the machine is in " & _
                    "the same spot as it came out of the lane for STEP #1." & vbCr & vbCr & _
                    "This ensures that the Cleaner, Duster, Squeegee and Oil all happen in their proper places " & _
                    "on the lane."
    End Sub

    ''' <summary>
    ''' Highlights exactly one step label, the one at btnIndex in btn, in LightYellow with black
    ''' text, and resets all others. That colour is the only record of the selected step, and the
    ''' plus and minus handlers rely on it. An index outside 0 to 7 leaves every label
    ''' unhighlighted.
    ''' </summary>
    Private Sub ChangeLabelColor(ByVal btnIndex As Integer)
        Dim i As Integer = 0
        For Each lbl As Label In btn
            If i = btnIndex Then
                lbl.BackColor = Color.LightYellow
                lbl.ForeColor = Color.Black
            Else
                lbl.BackColor = Color.Transparent
                lbl.ForeColor = Color.White
            End If
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Clears every highlight, so after this call none of the plus or minus branches match until a
    ''' step is clicked again.
    ''' </summary>
    Private Sub SetLableToDefault()
        For Each lbl As Label In btn
            lbl.BackColor = Color.Transparent
            lbl.ForeColor = Color.White
        Next
    End Sub

    ''' <summary>
    ''' The four adjust buttons are enabled only after a step label is clicked; each direction
    ''' change disables them again.
    ''' </summary>
    Private Sub EnablePusMinusButtons(enable As Boolean)
        btnMinus1.Enabled = enable
        btnMinus10.Enabled = enable

        btnPlus1.Enabled = enable
        btnPlus10.Enabled = enable
    End Sub

    ''' <summary>
    ''' Step labels become clickable only while a direction is active, through TurnOnLeftToRight or
    ''' TurnOnRightToLeft.
    ''' </summary>
    Private Sub EnableSteps(enable As Boolean)
        lblStep1.Enabled = enable
        lblStep2.Enabled = enable
        lblStep3.Enabled = enable
        lblStep4.Enabled = enable
        lblStep5.Enabled = enable
        lblStep6.Enabled = enable
        lblStep7.Enabled = enable
        lblStep8.Enabled = enable
    End Sub

    Private Sub btnHelpBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpBack.Click
        ' Index 0 is the first help tab, so Back does nothing there.
        If Not Tab.SelectedIndex = 0 Then
            Tab.SelectedIndex -= 1
        End If
    End Sub

    Private Sub btnHelpNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpNext.Click
        ' Index 3 is the last of the four help tabs, so Next stops there.
        If Not Tab.SelectedIndex = 3 Then
            Tab.SelectedIndex += 1
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes only queue their requests, so a port that can't be opened or a request
    ''' that fails is reported here.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        ' The balloon stays generic because the handler never reads the error details in e.
        doBalloon("Check Connections.", 3)
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
        ' Routing depends on the address each read was queued with: "D23291" carries the start and
        ' end lane, and "D23111" carries the eight step values in order, so Values(0) is step 1
        ' and Values(7) is step 8.
        Select Case e.PlcAddress
            Case "D23291"
                lblStartLane.Text = e.Values(0)
                lblEndLane.Text = e.Values(1)
            Case "D23111"
                lblStep1Value.Text = e.Values(0)
                lblStep2Value.Text = e.Values(1)
                lblStep3Value.Text = e.Values(2)
                lblStep4Value.Text = e.Values(3)
                lblStep5Value.Text = e.Values(4)
                lblStep6Value.Text = e.Values(5)
                lblStep7Value.Text = e.Values(6)
                lblStep8Value.Text = e.Values(7)
        End Select
    End Sub

    Private Sub btnNextLane_Click(sender As Object, e As EventArgs) Handles btnNextLane.Click
        Try
            ' Sets bit 20.04 and clears it right away, so the bit ends at 0 and the next click
            ' raises it again; both writes are queued in order.
            mOmron.WriteData("20.04", "1")
            mOmron.WriteData("20.04", "0")
            ' Queued after the pulse, so the lane range and step values shown reflect the PLC
            ' state once both reads return.
            mOmron.ReadAny("D23291", 2)
            mOmron.ReadAny("D23111", 8)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLastLane_Click(sender As Object, e As EventArgs) Handles btnLastLane.Click
        Try
            ' Same pulse-and-refresh pattern as btnNextLane, on bit 20.05, the bit used for going
            ' back a lane.
            mOmron.WriteData("20.05", "1")
            mOmron.WriteData("20.05", "0")
            mOmron.ReadAny("D23291", 2)
            mOmron.ReadAny("D23111", 8)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the page to a no-direction state: both direction bits at 0, both buttons plain and
    ''' enabled, Next and Last hidden, and steps and adjust buttons disabled with no step selected.
    ''' Unlike the Load path, there is no Try here, so an exception from WriteData reaches the
    ''' caller.
    ''' </summary>
    Private Sub TurnOffBothDirectionButtons()
        mOmron.WriteData("20.01", "0")
        mOmron.WriteData("20.00", "0")

        btnRightToLeft.BackColor = Color.Transparent
        btnRightToLeft.ForeColor = Color.White
        btnLeftToRight.Enabled = True
        btnLeftToRight.BackColor = Color.Transparent
        btnLeftToRight.ForeColor = Color.White
        btnRightToLeft.Enabled = True

        btnNextLane.Visible = False
        btnLastLane.Visible = False

        EnablePusMinusButtons(False)
        EnableSteps(False)
        SetLableToDefault()
    End Sub

    Private Sub TurnOnLeftToRight()
        ' Everything is reset before the new direction is set, so only one direction bit and one
        ' direction button are ever left on.
        TurnOffBothDirectionButtons()

        ' 20.00 is the left-to-right bit; 20.01 is cleared again even though the reset above
        ' already cleared it.
        mOmron.WriteData("20.00", "1")
        mOmron.WriteData("20.01", "0")

        btnLeftToRight.BackColor = Color.LightYellow
        btnLeftToRight.ForeColor = Color.Black

        btnNextLane.Visible = True
        btnLastLane.Visible = True

        ' Steps become clickable, but the adjust buttons stay off until a step is picked, because
        ' the reset also cleared every step highlight.
        EnablePusMinusButtons(False)
        EnableSteps(True)

        ' Refreshes the lane range and step values for the direction just chosen.
        mOmron.ReadAny("D23291", 2)
        mOmron.ReadAny("D23111", 8)
    End Sub

    Private Sub TurnOnRightToLeft()
        TurnOffBothDirectionButtons()

        ' Mirror of TurnOnLeftToRight with the bits swapped: 20.01 on and 20.00 off.
        mOmron.WriteData("20.01", "1")
        mOmron.WriteData("20.00", "0")

        btnRightToLeft.BackColor = Color.LightYellow
        btnRightToLeft.ForeColor = Color.Black

        btnNextLane.Visible = True
        btnLastLane.Visible = True

        EnablePusMinusButtons(False)
        EnableSteps(True)

        mOmron.ReadAny("D23291", 2)
        mOmron.ReadAny("D23111", 8)
    End Sub

    Private Sub btnLeftToRight_Click(sender As Object, e As EventArgs) Handles btnLeftToRight.Click
        TurnOnLeftToRight()
    End Sub

    Private Sub btnRighToLeft_Click(sender As Object, e As EventArgs) Handles btnRightToLeft.Click
        TurnOnRightToLeft()
    End Sub

    ''' <summary>
    ''' Each step label selects its own index in btn, 0 for step 1 through 7 for step 8, and then
    ''' unlocks the adjust buttons.
    ''' </summary>
    Private Sub lblStep1_Click(sender As Object, e As EventArgs) Handles lblStep1.Click
        ChangeLabelColor(0)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep2_Click(sender As Object, e As EventArgs) Handles lblStep2.Click
        ChangeLabelColor(1)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep3_Click(sender As Object, e As EventArgs) Handles lblStep3.Click
        ChangeLabelColor(2)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep4_Click(sender As Object, e As EventArgs) Handles lblStep4.Click
        ChangeLabelColor(3)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep5_Click(sender As Object, e As EventArgs) Handles lblStep5.Click
        ChangeLabelColor(4)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep6_Click(sender As Object, e As EventArgs) Handles lblStep6.Click
        ChangeLabelColor(5)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep7_Click(sender As Object, e As EventArgs) Handles lblStep7.Click
        ChangeLabelColor(6)
        EnablePusMinusButtons(True)
    End Sub

    Private Sub lblStep8_Click(sender As Object, e As EventArgs) Handles lblStep8.Click
        ChangeLabelColor(7)
        EnablePusMinusButtons(True)
    End Sub

    ''' <summary>
    ''' At most one branch runs, because ChangeLabelColor leaves at most one step label LightYellow.
    ''' Each branch takes the value shown for that step, subtracts 10, and writes it to the matching
    ''' word from D23111 to D23118. Example: step 3 selected and showing 45 writes 35 to D23113. A
    ''' label that CInt cannot convert throws, and the empty Catch ends the handler with nothing
    ''' written.
    ''' </summary>
    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Try
            If lblStep1.BackColor = Color.LightYellow Then
                ' This read is only queued, so the CInt below uses the label text from the last
                ' DataReceived, not the result of this request.
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep1Value.Text)
                intNum -= 10
                ' Step n lives at D2311n, the word at offset n-1 from D23111, which is why the
                ' refresh reads all eight words from D23111.
                mOmron.WriteData("D23111", intNum.ToString)

                ' Queues a refresh so the label picks up the written value once the PLC answers.
                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep2Value.Text)
                intNum -= 10
                mOmron.WriteData("D23112", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep3Value.Text)
                intNum -= 10
                mOmron.WriteData("D23113", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep4Value.Text)
                intNum -= 10
                mOmron.WriteData("D23114", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep5Value.Text)
                intNum -= 10
                mOmron.WriteData("D23115", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep6.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep6Value.Text)
                intNum -= 10
                mOmron.WriteData("D23116", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep7.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep7Value.Text)
                intNum -= 10
                mOmron.WriteData("D23117", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep8.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep8Value.Text)
                intNum -= 10
                mOmron.WriteData("D23118", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as btnMinus10 but adds 10. Example: step 8 selected and showing 40 writes 50 to D23118,
    ''' then re-reads all eight steps.
    ''' </summary>
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Try

            If lblStep1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep1Value.Text)
                intNum += 10
                mOmron.WriteData("D23111", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep2Value.Text)
                intNum += 10
                mOmron.WriteData("D23112", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep3Value.Text)
                intNum += 10
                mOmron.WriteData("D23113", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep4Value.Text)
                intNum += 10
                mOmron.WriteData("D23114", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep5Value.Text)
                intNum += 10
                mOmron.WriteData("D23115", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep6.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep6Value.Text)
                intNum += 10
                mOmron.WriteData("D23116", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep7.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep7Value.Text)
                intNum += 10
                mOmron.WriteData("D23117", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep8.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep8Value.Text)
                intNum += 10
                mOmron.WriteData("D23118", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as btnMinus10 with a step of 1. Example: step 5 showing 41 writes 40 to D23115.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Try
            If lblStep1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep1Value.Text)
                intNum -= 1
                mOmron.WriteData("D23111", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep2Value.Text)
                intNum -= 1
                mOmron.WriteData("D23112", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep3Value.Text)
                intNum -= 1
                mOmron.WriteData("D23113", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep4Value.Text)
                intNum -= 1
                mOmron.WriteData("D23114", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep5Value.Text)
                intNum -= 1
                mOmron.WriteData("D23115", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep6.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep6Value.Text)
                intNum -= 1
                mOmron.WriteData("D23116", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep7.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep7Value.Text)
                intNum -= 1
                mOmron.WriteData("D23117", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep8.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep8Value.Text)
                intNum -= 1
                mOmron.WriteData("D23118", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as btnMinus10 with a step of 1 added. Example: step 4 showing 40 writes 41 to D23114.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Try
            If lblStep1.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep1Value.Text)
                intNum += 1
                mOmron.WriteData("D23111", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep2.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep2Value.Text)
                intNum += 1
                mOmron.WriteData("D23112", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep3.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep3Value.Text)
                intNum += 1
                mOmron.WriteData("D23113", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep4.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep4Value.Text)
                intNum += 1
                mOmron.WriteData("D23114", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep5.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep5Value.Text)
                intNum += 1
                mOmron.WriteData("D23115", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep6.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep6Value.Text)
                intNum += 1
                mOmron.WriteData("D23116", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep7.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep7Value.Text)
                intNum += 1
                mOmron.WriteData("D23117", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If

            If lblStep8.BackColor = Color.LightYellow Then
                mOmron.ReadAny("D23111", 8)
                Dim intNum As New Integer
                intNum = CInt(lblStep8Value.Text)
                intNum += 1
                mOmron.WriteData("D23118", intNum.ToString)

                mOmron.ReadAny("D23111", 8)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shared by the four adjust buttons and both direction buttons, all LabelControl instances, so
    ''' the cast of sender holds for each handled control. Hover enlarges the font to size 20
    ''' through HoverFont.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnPlus10.MouseEnter, btnPlus1.MouseEnter, btnMinus1.MouseEnter, btnMinus10.MouseEnter, btnLeftToRight.MouseEnter, btnRightToLeft.MouseEnter
        Dim Btn As DevExpress.XtraEditors.LabelControl = sender
        Btn.Font = HoverFont(Btn.Font.FontFamily, 20)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnMinus1.MouseLeave, btnMinus10.MouseLeave, btnLeftToRight.MouseLeave, btnRightToLeft.MouseLeave
        Dim Btn As DevExpress.XtraEditors.LabelControl = sender
        ' Back to size 16 when the pointer leaves, keeping the font family the control already
        ' had.
        Btn.Font = HoverFont(Btn.Font.FontFamily, 16)
    End Sub
End Class
