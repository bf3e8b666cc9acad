' Machine setup page that reads a set of PLC settings through an Omron host-link serial driver,
' shows each one as a clickable label, and writes changes back when a label or lane button is
' pressed. On load the driver is created and one read is issued per setting. The replies arrive
' through the DataReceived event, which sets each label's caption and colors by PLC address. From
' then on the label captions are the page's only copy of the settings: each click handler picks
' the value to write from the current caption. Leaving the page disposes the driver so the next
' load builds a new one, and the header events also drag, resize and close the main window.
Imports OmronDriver131.Common
Imports System.IO.Ports
Imports OmronDriver131

Public Class pMachineSetup

    ''' <summary>
    ''' Driver for the PLC link. Declared WithEvents so mOmron_ComError and mOmron_DataReceived
    ''' attach to whatever instance is assigned. IntilizeOmronDriver creates it only while it is
    ''' Nothing, and KillOmron sets it back to Nothing.
    ''' </summary>
    Private WithEvents mOmron As Omron.FINSHostLinkCom
    Private Event LoadCompleted()
    ''' <summary>
    ''' Offset of the cursor from the main window's top-left corner in screen pixels. It is captured
    ''' on mouse-down and kept constant during a drag.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    ''' <summary>
    ''' True between a mouse-down and the next mouse-up on the header or page; mouse moves only
    ''' reposition the window while it is set.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Program version text built from the three words read at D16100; it is only copied into
    ''' lblProgramVersion.
    ''' </summary>
    Dim Version As String
    ''' <summary>
    ''' Checked by the action handlers before they navigate or write to the PLC. It starts True and
    ''' nothing in this class changes it, so those checks currently always pass.
    ''' </summary>
    Dim EnableMenu As Boolean = True

    Public Sub AlwaysRunMe()

    End Sub

    ''' <summary>
    ''' Disposes the driver and clears the field. Because IntilizeOmronDriver only builds a driver
    ''' when the field is Nothing, this is what makes the next visit to the page create a fresh one
    ''' with the current port settings.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

    ''' <summary>
    ''' Closes the PLC driver before handing control to the Tools page, with a 150 ms pause between
    ''' the two steps.
    ''' </summary>
    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        KillOmron()
        Threading.Thread.Sleep(150)
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub

    ''' <summary>
    ''' Releases the driver before the application-wide close routine runs.
    ''' </summary>
    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        KillOmron()
        CloseBradatix()
    End Sub

    ''' <summary>
    ''' Toggles the main window, not this page, between maximized and normal.
    ''' </summary>
    Private Sub MaxBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, places the main window so the cursor keeps the offset recorded on
    ''' mouse-down. Example: with mMain.Left at 100 and the cursor at X 250, the offset is 150;
    ''' moving the cursor to X 300 sets Left to 150. The cursor is reset to the default arrow on
    ''' every move, whether or not a drag is active.
    ''' </summary>
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag = True Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts a drag and records where inside the main window the press happened. Both the cursor
    ''' and window positions are screen coordinates, so their difference is the in-window offset.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    ''' <summary>
    ''' Shows the first help tab and fills the help text, then lets pending window messages run so
    ''' the page can paint. This happens before LoadData, which creates the driver and sleeps the UI
    ''' thread for 150 ms.
    ''' </summary>
    Private Sub pMachineSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Tab.SelectedIndex = 0
        HelpText()
        Application.DoEvents()
        LoadData()
    End Sub

    ''' <summary>
    ''' Creates the driver if needed and requests every setting shown on the page. With AsyncMode
    ''' on, the values are applied later by mOmron_DataReceived, matched on the same address strings
    ''' used here. D16100 is read three words long for the version; every other address is read as a
    ''' single value. If any call throws, the Catch silently ends the sequence, so later addresses
    ''' are not requested and their labels keep their designer captions.
    ''' </summary>
    Private Sub LoadData()
        IntilizeOmronDriver()
        Threading.Thread.Sleep(150)
        Try
            mOmron.ReadAny("D23304", 1) ''# of lanes
            mOmron.ReadAny("H4.05", 1)  ''Flex Walker IO switch
            mOmron.ReadAny("H12.09", 1)  ''Squegee Wipe
            mOmron.ReadAny("H18.05", 1)  ''System Menu Enabled
            mOmron.ReadAny("H12.03", 1)  ''IonQuickStart
            mOmron.ReadAny("H4.09", 1)  ''AutoBurnConditions
            mOmron.ReadAny("H0.05", 1)  ''Vacuum
            mOmron.ReadAny("H18.02", 1)  ''Buzzer
            mOmron.ReadAny("H12.08", 1)  ''PwStart
            mOmron.ReadAny("D16100", 3)  '' Version Number

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds and configures the driver once; if it already exists, nothing is changed even when
    ''' the settings have since been edited. My.Settings.PortStatus picks the frame format: 0 gives
    ''' 7 data bits, even parity and two stop bits; 1 gives 8 data bits, no parity and one stop bit;
    ''' any other value leaves the driver's own defaults. The form is passed as SynchronizingObject,
    ''' and the event handlers below update controls directly.
    ''' </summary>
    Private Sub IntilizeOmronDriver()
        If IsNothing(mOmron) Then
            mOmron = New Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits = 7
                    mOmron.Parity = Parity.Even
                    mOmron.StopBits = StopBits.Two
                Case 1
                    mOmron.DataBits = 8
                    mOmron.Parity = Parity.None
                    mOmron.StopBits = StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex() = True
            mOmron.AsyncMode() = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    ''' <summary>
    ''' Fills the three help tabs. The third tab covers only features whose labels ToggleIONButtons
    ''' hides in Flex mode, which matches btnHelpNext stopping one tab earlier in that mode.
    ''' </summary>
    Private Sub HelpText()

        lblHelp1.Text = "MACHINE SETUP is the area for special functions. " & vbCr & vbCr & _
        "The machine Operating System is able to operate a FLEX WALKER or FLEX. When the button is pressed the machine name will change." & vbCr & vbCr & _
        "The PASSWORD START is used to lock the machine. Disable this and the machine will not need a password just to operate." & vbCr & vbCr & _
        "CHANGE PASSWORDS and SET TIME  and DATE when pressed will advance to their screens."

        lblHelp2.Text = "To change NUMBER OF LANES press on the Lane label and plus minus buttons will enable, increment up or down the lanes." & vbCr & vbCr & _
        "The SQUEEGEE WIPE is a function to help remove excess cleaner off the blades. Disable this and the machine will not do the jog in the pit." & vbCr & vbCr & _
        "SYSTEM MENU should never be enabled unless you need access to the SPECIAL FUNCTIONS of the Touch Screen." & vbCr & vbCr & _
        "FLEX QUICK START eliminates the need to enter a STARTING and ENDING LANE."

        lblHelp3.Text = "MOON WALK SETUP has its own page for help." & vbCr & vbCr & _
        "AUTO BURN is for when the 7DAY PLANNER is set to use ZONES. When the pattern changes to the next ZONE the machine will run the first" & vbCr & _
        " two lane twice before continuing on, press on function to enable." & vbCr & vbCr & _
        "VACUUM DISABLED ON APPROACH can be enabled by pressing the button. This  will cause the vacuum to turn on as it exits the lane." & vbCr & vbCr & _
        "APPROACH BUZZER can be disabled if the noise is just too much."

    End Sub

    ''' <summary>
    ''' Steps back one help tab, stopping at the first (index 0).
    ''' </summary>
    Private Sub btnHelpBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpBack.Click
        If Not Tab.SelectedIndex = 0 Then
            Tab.SelectedIndex -= 1
        End If
    End Sub

    ''' <summary>
    ''' Steps forward through the help tabs. It goes up to index 2 normally, but only up to index 1
    ''' when the machine label reads Flex. The check compares the caption, so it follows whatever
    ''' mOmron_DataReceived or lblSwitchMachines_Click last wrote there.
    ''' </summary>
    Private Sub btnHelpNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpNext.Click
        If Me.lblSwitchMachines.Text <> "Flex" Then
            If Not Tab.SelectedIndex = 2 Then
                Tab.SelectedIndex += 1
            End If
        Else
            If Not Tab.SelectedIndex = 1 Then
                Tab.SelectedIndex += 1
            End If
        End If
    End Sub
#Region "Write and Read Values"

    ''' <summary>
    ''' Opens the password page when actions are allowed.
    ''' </summary>
    Private Sub lblChangePasswords_Click(sender As Object, e As EventArgs) Handles lblChangePasswords.Click
        If EnableMenu Then
            mMain.LoadPage(mMain.States.ChangePasswords, Me)
        End If
    End Sub


    ''' <summary>
    ''' A communication error from the driver only shows a balloon message; no reconnect or retry is
    ''' attempted here.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Check Connections", 3)
    End Sub

    ''' <summary>
    ''' Applies each PLC reply to the page by address. Every on/off setting follows the same rule:
    ''' value 0 gets a transparent background and white text, and value 1 gets a light-yellow
    ''' background and black text. The highlight therefore marks the bit being 1, not the feature
    ''' being on; for H12.08 a 1 means Password Start OFF, while for H12.03 a 1 means Quick Start
    ''' ON. Values other than 0 or 1 match no Case and leave the label unchanged, and unlisted
    ''' addresses are ignored.
    ''' </summary>
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D16100"
                ' The version string is the three words from D16100, each converted by HexToString
                ' and joined in read order.
                Version = HexToString(e.Values(0)) + HexToString(e.Values(1)) + HexToString(e.Values(2))
                Me.lblProgramVersion.Text = Version

            Case "D23304"
                ' Shown as a plain decimal. The lane buttons parse this caption back with CInt, so
                ' it must stay a bare number.
                Me.lblNumberLanesValue.Text = CInt(e.Values(0)).ToString ''NumberOfLanes
            ' H4.05 selects the machine type. A 0 means Flex Walker, which shows the Moon Walk,
            ' Auto Burn, vacuum and buzzer labels. A 1 means Flex, which shows Quick Start and
            ' hides those four. SetMachine is given the same 0 or 1.
            Case "H4.05" ''FlexWalker
                Select Case CInt(e.Values(0))
                    Case 0
                        SetMachine(0)
                        Me.lblSwitchMachines.Text = "Flex Walker"
                        Me.lblSwitchMachines.BackColor = Color.Transparent
                        Me.lblSwitchMachines.ForeColor = Color.White
                        Me.lblIONQuickStartOFF.Visible = False
                        ToggleIONButtons(False)
                    Case 1
                        SetMachine(1)
                        Me.lblSwitchMachines.Text = "Flex"
                        Me.lblSwitchMachines.BackColor = Color.LightYellow
                        Me.lblSwitchMachines.ForeColor = Color.Black
                        Me.lblIONQuickStartOFF.Visible = True
                        ToggleIONButtons(True)
                End Select

            Case "H12.08" ''PasswordStart
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblPasswordStart.Text = "Password Start ON"
                        Me.lblPasswordStart.BackColor = Color.Transparent
                        Me.lblPasswordStart.ForeColor = Color.White
                    Case 1
                        Me.lblPasswordStart.Text = "Password Start OFF"
                        Me.lblPasswordStart.BackColor = Color.LightYellow
                        Me.lblPasswordStart.ForeColor = Color.Black
                End Select
            Case "H12.09" ''Squegee_Wipe
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblSqueegeeWipeON.Text = "Squeegee Wipe ON"
                        Me.lblSqueegeeWipeON.BackColor = Color.Transparent
                        Me.lblSqueegeeWipeON.ForeColor = Color.White
                    Case 1
                        Me.lblSqueegeeWipeON.Text = "Squeegee Wipe OFF"
                        Me.lblSqueegeeWipeON.BackColor = Color.LightYellow
                        Me.lblSqueegeeWipeON.ForeColor = Color.Black
                End Select
            Case "H18.05" ''SystemMenuEnabled
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblSystemMenuEnabled.Text = "System Menu Enabled"
                        Me.lblSystemMenuEnabled.BackColor = Color.Transparent
                        Me.lblSystemMenuEnabled.ForeColor = Color.White
                    Case 1
                        Me.lblSystemMenuEnabled.Text = "System Menu Disabled"
                        Me.lblSystemMenuEnabled.BackColor = Color.LightYellow
                        Me.lblSystemMenuEnabled.ForeColor = Color.Black
                End Select
            Case "H12.03" ''IonStart
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblIONQuickStartOFF.Text = "Flex Quick Start OFF"
                        Me.lblIONQuickStartOFF.BackColor = Color.Transparent
                        Me.lblIONQuickStartOFF.ForeColor = Color.White
                    Case 1
                        Me.lblIONQuickStartOFF.Text = "Flex Quick Start ON"
                        Me.lblIONQuickStartOFF.BackColor = Color.LightYellow
                        Me.lblIONQuickStartOFF.ForeColor = Color.Black
                End Select
            Case "H4.09" ''AutoBurnConditions
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblAutoBurnOFF.Text = "Auto Burn OFF"
                        Me.lblAutoBurnOFF.BackColor = Color.Transparent
                        Me.lblAutoBurnOFF.ForeColor = Color.White
                    Case 1
                        Me.lblAutoBurnOFF.Text = "Auto Burn ON"
                        Me.lblAutoBurnOFF.BackColor = Color.LightYellow
                        Me.lblAutoBurnOFF.ForeColor = Color.Black
                End Select
            Case "H0.05" ''VacuumOnApproach
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblVacuumDisabledOnTheApproach.Text = "Vacuum Disabled On The Approach"
                        Me.lblVacuumDisabledOnTheApproach.BackColor = Color.Transparent
                        Me.lblVacuumDisabledOnTheApproach.ForeColor = Color.White
                    Case 1
                        Me.lblVacuumDisabledOnTheApproach.Text = "Vacuum Enabled On The Approach"
                        Me.lblVacuumDisabledOnTheApproach.BackColor = Color.LightYellow
                        Me.lblVacuumDisabledOnTheApproach.ForeColor = Color.Black
                End Select
            Case "H18.02" ''BuzzerEnable
                Select Case CInt(e.Values(0))
                    Case 0
                        Me.lblApproachBuzzerON.Text = "Approach Buzzer ON"
                        Me.lblApproachBuzzerON.BackColor = Color.Transparent
                        Me.lblApproachBuzzerON.ForeColor = Color.White
                    Case 1
                        Me.lblApproachBuzzerON.Text = "Approach Buzzer OFF"
                        Me.lblApproachBuzzerON.BackColor = Color.LightYellow
                        Me.lblApproachBuzzerON.ForeColor = Color.Black
                End Select


        End Select
    End Sub
#End Region

#Region "PLUS MINUS BUTTONS"


    ''' <summary>
    ''' Turns all four lane adjust buttons on or off together. They are enabled only from
    ''' lblNumberOfLanes_Click and disabled by each toggle label's click, so a lane change needs the
    ''' lane label pressed first.
    ''' </summary>
    Private Sub EnablePlusMinusButtons(ByVal Enable As Boolean)
        Me.btnMinus1.Enabled = Enable
        Me.btnMinus10.Enabled = Enable
        Me.btnPlus1.Enabled = Enable
        Me.btnPlus10.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Opens the lane popup anchored to the lane label and unlocks the plus/minus buttons. Closing
    ''' the popup with lblReadClose does not lock them again.
    ''' </summary>
    Private Sub lblNumberOfLanes_Click(sender As Object, e As EventArgs) Handles lblNumberOfLanes.Click
        If EnableMenu Then
            Me.PopLanes.ParentControl = Me.lblNumberOfLanes
            Me.PopLanes.ShowPopup(Point.Empty)
            EnablePlusMinusButtons(True)
        End If
    End Sub

    ''' <summary>
    ''' Lowers the lane count by 10 only if the result stays at least 2; otherwise nothing is
    ''' written, with no clamping. Example: 11 gives 1, which is below 2, so the count stays 11; 15
    ''' gives 5, and 5 is written. The follow-up read makes mOmron_DataReceived refresh the caption
    ''' from the PLC rather than setting it here. A caption that is not a number makes CInt throw,
    ''' and the Catch then skips the write.
    ''' </summary>
    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Try
            Dim value As Integer = CInt(Me.lblNumberLanesValue.Text)
            value = value - 10
            If value < 2 Then Exit Sub
            mOmron.WriteData("D23304", value.ToString)
            mOmron.ReadAny("D23304", 1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rule as btnMinus10_Click with a step of 1, so 2 is the smallest count that can be
    ''' reached.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Try
            Dim value As Integer = CInt(Me.lblNumberLanesValue.Text)
            value = value - 1
            If value < 2 Then Exit Sub
            mOmron.WriteData("D23304", value.ToString)
            mOmron.ReadAny("D23304", 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises the count by 1 up to a maximum of 90; at 90 the click does nothing.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Try
            Dim value As Integer = CInt(Me.lblNumberLanesValue.Text)
            value = value + 1
            If value > 90 Then Exit Sub
            mOmron.WriteData("D23304", value.ToString)
            mOmron.ReadAny("D23304", 1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Raises the count by 10 only if the result is at most 90. Example: 85 gives 95, so nothing is
    ''' written and the count stays 85; 80 gives 90, which is allowed and written.
    ''' </summary>
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Try
            Dim value As Integer = CInt(Me.lblNumberLanesValue.Text)
            value = value + 10
            If value > 90 Then Exit Sub
            mOmron.WriteData("D23304", value.ToString)
            mOmron.ReadAny("D23304", 1)
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Toggle Buttons"

    ''' <summary>
    ''' Switches the page between the two machine layouts. With isION True, only Quick Start is
    ''' visible among these five labels; with False, Quick Start is hidden and the Moon Walk, Auto
    ''' Burn, vacuum and buzzer labels are shown.
    ''' </summary>
    Private Sub ToggleIONButtons(ByVal isION As Boolean)
        Select Case isION
            Case False
                Me.lblIONQuickStartOFF.Visible = isION
                Me.lblMoonWalkSetup.Visible = True
                Me.lblAutoBurnOFF.Visible = True
                Me.lblVacuumDisabledOnTheApproach.Visible = True
                Me.lblApproachBuzzerON.Visible = True
            Case True
                Me.lblIONQuickStartOFF.Visible = isION
                Me.lblMoonWalkSetup.Visible = False
                Me.lblAutoBurnOFF.Visible = False
                Me.lblVacuumDisabledOnTheApproach.Visible = False
                Me.lblApproachBuzzerON.Visible = False
        End Select
    End Sub



    ''' <summary>
    ''' Asks for confirmation first; answering No leaves everything untouched, including the lane
    ''' buttons. The next state is chosen from the current caption. The caption, colors, layout and
    ''' SetMachine are then updated locally without reading H4.05 back. The caption changes before
    ''' WriteData, so if the write throws, the Catch ends the handler with the new caption but the
    ''' old layout and machine setting.
    ''' </summary>
    Private Sub lblSwitchMachines_Click(sender As Object, e As EventArgs) Handles lblSwitchMachines.Click
        If DoQuestionBalloon("Change this setting?", "OK") = DialogResult.No Then Exit Sub
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblSwitchMachines.Text
                    Case "Flex Walker"
                        Me.lblSwitchMachines.Text = "Flex"
                        Me.lblSwitchMachines.BackColor = Color.LightYellow
                        Me.lblSwitchMachines.ForeColor = Color.Black
                        mOmron.WriteData("H4.05", "1")
                        ToggleIONButtons(True)
                        SetMachine(1)
                    Case "Flex"
                        Me.lblSwitchMachines.Text = "Flex Walker"
                        Me.lblSwitchMachines.BackColor = Color.Transparent
                        Me.lblSwitchMachines.ForeColor = Color.White
                        mOmron.WriteData("H4.05", "0")
                        ToggleIONButtons(False)
                        SetMachine(0)
                End Select

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggle pattern shared by the handlers that follow. It locks the lane buttons, reads the
    ''' state from the caption, and flips the caption and colors. It then writes 1 for the
    ''' highlighted state or 0 for the plain one. There is no read-back, so the caption is taken to
    ''' match the PLC. A caption matching neither Case, for example before the first reply arrives,
    ''' writes nothing.
    ''' </summary>
    Private Sub lblSqueegeeWipeON_Click(sender As Object, e As EventArgs) Handles lblSqueegeeWipeON.Click
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblSqueegeeWipeON.Text
                    Case "Squeegee Wipe ON"
                        Me.lblSqueegeeWipeON.Text = "Squeegee Wipe OFF"
                        Me.lblSqueegeeWipeON.BackColor = Color.LightYellow
                        Me.lblSqueegeeWipeON.ForeColor = Color.Black
                        mOmron.WriteData("H12.09", "1")
                    Case "Squeegee Wipe OFF"
                        Me.lblSqueegeeWipeON.Text = "Squeegee Wipe ON"
                        Me.lblSqueegeeWipeON.BackColor = Color.Transparent
                        Me.lblSqueegeeWipeON.ForeColor = Color.White
                        mOmron.WriteData("H12.09", "0")
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Writing 1 to H18.05 goes with the caption System Menu Disabled, matching how
    ''' mOmron_DataReceived shows that bit.
    ''' </summary>
    Private Sub lblSystemMenuEnabled_Click(sender As Object, e As EventArgs) Handles lblSystemMenuEnabled.Click
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblSystemMenuEnabled.Text
                    Case "System Menu Enabled"
                        Me.lblSystemMenuEnabled.Text = "System Menu Disabled"
                        Me.lblSystemMenuEnabled.BackColor = Color.LightYellow
                        Me.lblSystemMenuEnabled.ForeColor = Color.Black
                        mOmron.WriteData("H18.05", "1")
                    Case "System Menu Disabled"
                        Me.lblSystemMenuEnabled.Text = "System Menu Enabled"
                        Me.lblSystemMenuEnabled.BackColor = Color.Transparent
                        Me.lblSystemMenuEnabled.ForeColor = Color.White
                        mOmron.WriteData("H18.05", "0")
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only reachable in Flex mode, since ToggleIONButtons hides this label for Flex Walker.
    ''' </summary>
    Private Sub lblIONQuickStartOFF_Click(sender As Object, e As EventArgs) Handles lblIONQuickStartOFF.Click
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblIONQuickStartOFF.Text
                    Case "Flex Quick Start OFF"
                        Me.lblIONQuickStartOFF.Text = "Flex Quick Start ON"
                        Me.lblIONQuickStartOFF.BackColor = Color.LightYellow
                        Me.lblIONQuickStartOFF.ForeColor = Color.Black
                        mOmron.WriteData("H12.03", "1")
                    Case "Flex Quick Start ON"
                        Me.lblIONQuickStartOFF.Text = "Flex Quick Start OFF"
                        Me.lblIONQuickStartOFF.BackColor = Color.Transparent
                        Me.lblIONQuickStartOFF.ForeColor = Color.White
                        mOmron.WriteData("H12.03", "0")
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Navigates to the Moon Walk page without disposing the driver, unlike the Back and Exit
    ''' handlers.
    ''' </summary>
    Private Sub lblMoonWalkSetup_Click(sender As Object, e As EventArgs) Handles lblMoonWalkSetup.Click
        EnablePlusMinusButtons(False)
        If EnableMenu Then
            mMain.LoadPage(mMain.States.MoonWalk, Me)
        End If
    End Sub

    Private Sub lblAutoBurnOFF_Click(sender As Object, e As EventArgs) Handles lblAutoBurnOFF.Click
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblAutoBurnOFF.Text
                    Case "Auto Burn OFF"
                        Me.lblAutoBurnOFF.Text = "Auto Burn ON"
                        Me.lblAutoBurnOFF.BackColor = Color.LightYellow
                        Me.lblAutoBurnOFF.ForeColor = Color.Black
                        mOmron.WriteData("H4.09", "1")
                    Case "Auto Burn ON"
                        Me.lblAutoBurnOFF.Text = "Auto Burn OFF"
                        Me.lblAutoBurnOFF.BackColor = Color.Transparent
                        Me.lblAutoBurnOFF.ForeColor = Color.White
                        mOmron.WriteData("H4.09", "0")
                End Select

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblVacuumDisabledOnTheApproach_Click(sender As Object, e As EventArgs) Handles lblVacuumDisabledOnTheApproach.Click
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblVacuumDisabledOnTheApproach.Text
                    Case "Vacuum Disabled On The Approach"
                        Me.lblVacuumDisabledOnTheApproach.Text = "Vacuum Enabled On The Approach"
                        Me.lblVacuumDisabledOnTheApproach.BackColor = Color.LightYellow
                        Me.lblVacuumDisabledOnTheApproach.ForeColor = Color.Black
                        mOmron.WriteData("H0.05", "1")
                    Case "Vacuum Enabled On The Approach"
                        Me.lblVacuumDisabledOnTheApproach.Text = "Vacuum Disabled On The Approach"
                        Me.lblVacuumDisabledOnTheApproach.BackColor = Color.Transparent
                        Me.lblVacuumDisabledOnTheApproach.ForeColor = Color.White
                        mOmron.WriteData("H0.05", "0")
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblApproachBuzzerON_Click(sender As Object, e As EventArgs) Handles lblApproachBuzzerON.Click
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblApproachBuzzerON.Text
                    Case "Approach Buzzer ON"
                        Me.lblApproachBuzzerON.Text = "Approach Buzzer OFF"
                        Me.lblApproachBuzzerON.BackColor = Color.LightYellow
                        Me.lblApproachBuzzerON.ForeColor = Color.Black
                        mOmron.WriteData("H18.02", "1")
                    Case "Approach Buzzer OFF"
                        Me.lblApproachBuzzerON.Text = "Approach Buzzer ON"
                        Me.lblApproachBuzzerON.BackColor = Color.Transparent
                        Me.lblApproachBuzzerON.ForeColor = Color.White
                        mOmron.WriteData("H18.02", "0")
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Like lblSwitchMachines_Click, asks for confirmation before anything happens; a 1 at H12.08
    ''' is shown as Password Start OFF.
    ''' </summary>
    Private Sub lblPasswordStart_Click(sender As Object, e As EventArgs) Handles lblPasswordStart.Click
        If DoQuestionBalloon("Change this setting?", "OK") = DialogResult.No Then Exit Sub
        EnablePlusMinusButtons(False)
        Try
            If EnableMenu Then ''disable accidental pressing
                Select Case Me.lblPasswordStart.Text
                    Case "Password Start ON"
                        Me.lblPasswordStart.Text = "Password Start OFF"
                        Me.lblPasswordStart.BackColor = Color.LightYellow
                        Me.lblPasswordStart.ForeColor = Color.Black
                        mOmron.WriteData("H12.08", "1")
                    Case "Password Start OFF"
                        Me.lblPasswordStart.Text = "Password Start ON"
                        Me.lblPasswordStart.BackColor = Color.Transparent
                        Me.lblPasswordStart.ForeColor = Color.White
                        mOmron.WriteData("H12.08", "0")
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enlarges the hovered control's font to size 20 through HoverFont. The sender is cast to a
    ''' DevExpress LabelControl, so every control listed in Handles, the plus/minus buttons
    ''' included, must be one or the cast throws.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) _
        Handles btnMinus1.MouseEnter, btnMinus10.MouseEnter,
        btnPlus1.MouseEnter, btnPlus10.MouseEnter,
        lblSwitchMachines.MouseEnter, lblPasswordStart.MouseEnter, lblChangePasswords.MouseEnter,
        lblNumberOfLanes.MouseEnter, lblSqueegeeWipeON.MouseEnter, lblIONQuickStartOFF.MouseEnter,
        lblMoonWalkSetup.MouseEnter, lblAutoBurnOFF.MouseEnter, lblVacuumDisabledOnTheApproach.MouseEnter,
        lblApproachBuzzerON.MouseEnter, lblSystemMenuEnabled.MouseEnter
        Dim btn As DevExpress.XtraEditors.LabelControl
        btn = CType(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = HoverFont(btn.Font.FontFamily, 20)
    End Sub
    ''' <summary>
    ''' Restores size 16, the normal font size, when the pointer leaves.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) _
        Handles btnMinus1.MouseLeave, btnMinus10.MouseLeave,
        btnPlus1.MouseLeave, btnPlus10.MouseLeave,
        lblSwitchMachines.MouseLeave, lblPasswordStart.MouseLeave, lblChangePasswords.MouseLeave,
        lblNumberOfLanes.MouseLeave, lblSqueegeeWipeON.MouseLeave, lblIONQuickStartOFF.MouseLeave,
        lblMoonWalkSetup.MouseLeave, lblAutoBurnOFF.MouseLeave, lblVacuumDisabledOnTheApproach.MouseLeave,
        lblApproachBuzzerON.MouseLeave, lblSystemMenuEnabled.MouseLeave
        Dim btn As DevExpress.XtraEditors.LabelControl
        btn = CType(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = HoverFont(btn.Font.FontFamily, 16)
    End Sub
#End Region

    ''' <summary>
    ''' Hides the lane popup; the plus/minus buttons stay enabled until a toggle label is clicked.
    ''' </summary>
    Private Sub lblReadClose_Click(sender As Object, e As EventArgs) Handles lblReadClose.Click
        PopLanes.HidePopup()
    End Sub

End Class
