' Shows and edits eleven passwords held in PLC data memory through a serial FINS Host Link driver,
' and hosts the shared header buttons for window control and dragging. On load the driver is
' created and one read is queued per password address; the answers come back through the
' DataReceived event, which fills the matching value label. Clicking a name label or a value label
' prompts for a new password, writes it to that label's address, then reads it back so the label
' shows what the PLC now holds. Leaving through Back disposes the driver before another page is
' loaded.
Imports OmronDriver131.Omron
Imports OmronDriver131.Common

Public Class pChangePasswords
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Offset between the cursor and the main form's top-left corner, taken at mouse-down so a drag
    ''' keeps the form at the same place under the cursor.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    ''' <summary>
    ''' Declared WithEvents so ComError and DataReceived can be handled below. It is created in
    ''' IntilizeOmronDriver only when it is Nothing, and Back sets it to Nothing again.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom

#Region "Header Buttons"
    ''' <summary>
    ''' The driver is disposed before the page changes. Any error is swallowed so that navigation
    ''' still happens.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest

        Try

            mOmron.Dispose()
            mOmron = Nothing

        Catch ex As Exception

        End Try

        mMain.LoadPage(mMain.States.MachineSetup, Me)

    End Sub
    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest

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
    ''' The header and the control's own surface share these three handlers, so dragging works from
    ''' either one.
    ''' </summary>
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp

        drag = False

    End Sub
    ''' <summary>
    ''' Worked example: with the form's Left at 100 and a mouse-down at X 150, posX is 50. Moving
    ''' the cursor to X 300 sets Left to 250.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove

        If drag Then
            mMain.Top = Control.MousePosition.Y - posY
            mMain.Left = Control.MousePosition.X - posX
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown

        drag = True
        posX = Control.MousePosition.X - mMain.Left
        posY = Control.MousePosition.Y - mMain.Top

    End Sub
#End Region

    ''' <summary>
    ''' The driver must exist before the reads are queued, so IntilizeOmronDriver runs first. If a
    ''' read throws, the remaining reads are skipped and those labels keep their design-time text.
    ''' </summary>
    Private Sub pChangePasswords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HelpText()
        IntilizeOmronDriver()

        Try

            ' Each read asks for one word. Results arrive through mOmron_DataReceived, not as
            ' return values, because the driver runs in async mode.
            mOmron.ReadAny("D16007", 1)
            mOmron.ReadAny("D16001", 1)
            mOmron.ReadAny("D16005", 1)
            mOmron.ReadAny("D16016", 1)
            mOmron.ReadAny("D16009", 1)
            mOmron.ReadAny("D16003", 1)
            mOmron.ReadAny("D16010", 1)

            mOmron.ReadAny("D16012", 1)
            mOmron.ReadAny("D16014", 1)
            mOmron.ReadAny("D16020", 1)
            mOmron.ReadAny("D16022", 1)

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Builds the driver only once per instance, at 115200 baud. A PortStatus of 0 selects 7 data
    ''' bits, even parity and two stop bits. A PortStatus of 1 selects 8 data bits, no parity and
    ''' one stop bit. Any other value leaves the driver's own framing defaults.
    ''' </summary>
    Private Sub IntilizeOmronDriver()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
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
            mOmron.PortName = Com
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' The form is the synchronizing object, so driver events are marshalled to the UI
            ' thread and the handlers can set label text directly.
            mOmron.SynchronizingObject = Me
        End If


    End Sub

    Private Sub HelpText()
        lblHelp.Text = "To change PASSWORDS press on the value" & _
            " and a keypad will appear, type in the value and press enter." & vbCr & vbCr & _
            "Master #1 & 2 are able to gain access in all areas. User #1, 2 and 3 only have access to operate the machine."

    End Sub

    ''' <summary>
    ''' The eleven name labels map to the same addresses that are read on load. Remove(0, 3) drops
    ''' the "lbl" prefix for the prompt, so "lblUser1" gives "Enter User1 Password".
    ''' </summary>
    Private Sub lblItemClick(sender As System.Object, e As System.EventArgs) Handles _
        lblPatternOverride.Click, lblChangePattern.Click, lbl7DayPlanner.Click, lblOilCalibration.Click, lblMachineSetup.Click, _
        lblAdvancedLaneToLane.Click, lblUser1.Click, lblUser2.Click, lblUser3.Click, lblM1.Click, _
        lblM2.Click

        Dim sName As String = CType(sender, DevExpress.XtraEditors.LabelControl).Name

        Select Case sName
            Case "lblPatternOverride" : WriteNewPassword("D16007", sName.Remove(0, 3))
            Case "lblChangePattern" : WriteNewPassword("D16001", sName.Remove(0, 3))
            Case "lbl7DayPlanner" : WriteNewPassword("D16005", sName.Remove(0, 3))
            Case "lblOilCalibration" : WriteNewPassword("D16016", sName.Remove(0, 3))
            Case "lblMachineSetup" : WriteNewPassword("D16009", sName.Remove(0, 3))
            Case "lblAdvancedLaneToLane" : WriteNewPassword("D16003", sName.Remove(0, 3))
            Case "lblUser1" : WriteNewPassword("D16010", sName.Remove(0, 3))
            Case "lblUser2" : WriteNewPassword("D16012", sName.Remove(0, 3))
            Case "lblUser3" : WriteNewPassword("D16014", sName.Remove(0, 3))
            Case "lblM1" : WriteNewPassword("D16020", sName.Remove(0, 3))
            Case "lblM2" : WriteNewPassword("D16022", sName.Remove(0, 3))

        End Select

    End Sub


    ''' <summary>
    ''' Has the same address mapping as lblItemClick, but for the value labels. Stripping the prefix
    ''' keeps the "Value" suffix, so "lblUser1Value" prompts "Enter User1Value Password".
    ''' </summary>
    Private Sub lblItemValueClick(sender As System.Object, e As System.EventArgs) Handles _
     lblPatternOverrideValue.Click, lblChangePatternValue.Click, lbl7DayPlannerValue.Click, lblOilCalibrationValue.Click, lblMachineSetupValue.Click, _
     lblAdvancedLaneToLaneValue.Click, lblUser1Value.Click, lblUser2Value.Click, lblUser3Value.Click, lblM1Value.Click, _
     lblM2Value.Click

        Dim sName As String = CType(sender, DevExpress.XtraEditors.LabelControl).Name

        Select Case sName
            Case "lblPatternOverrideValue" : WriteNewPassword("D16007", sName.Remove(0, 3))
            Case "lblChangePatternValue" : WriteNewPassword("D16001", sName.Remove(0, 3))
            Case "lbl7DayPlannerValue" : WriteNewPassword("D16005", sName.Remove(0, 3))
            Case "lblOilCalibrationValue" : WriteNewPassword("D16016", sName.Remove(0, 3))
            Case "lblMachineSetupValue" : WriteNewPassword("D16009", sName.Remove(0, 3))
            Case "lblAdvancedLaneToLaneValue" : WriteNewPassword("D16003", sName.Remove(0, 3))
            Case "lblUser1Value" : WriteNewPassword("D16010", sName.Remove(0, 3))
            Case "lblUser2Value" : WriteNewPassword("D16012", sName.Remove(0, 3))
            Case "lblUser3Value" : WriteNewPassword("D16014", sName.Remove(0, 3))
            Case "lblM1Value" : WriteNewPassword("D16020", sName.Remove(0, 3))
            Case "lblM2Value" : WriteNewPassword("D16022", sName.Remove(0, 3))


        End Select

    End Sub

    ''' <summary>
    ''' Any communication error only shows a balloon for 3 seconds. It does not retry or clear the
    ''' labels.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Check Connections.", 3)
    End Sub

    ''' <summary>
    ''' Matches the reply by its address string. The first character of the first returned value is
    ''' dropped before display, so a reply of "X123" would show "123". Addresses not listed here are
    ''' ignored.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived

        Select Case e.PlcAddress
            Case "D16007" : lblPatternOverrideValue.Text = e.Values(0).Remove(0, 1)
            Case "D16001" : lblChangePatternValue.Text = e.Values(0).Remove(0, 1)
            Case "D16005" : lbl7DayPlannerValue.Text = e.Values(0).Remove(0, 1)
            Case "D16016" : lblOilCalibrationValue.Text = e.Values(0).Remove(0, 1)
            Case "D16009" : lblMachineSetupValue.Text = e.Values(0).Remove(0, 1)
            Case "D16003" : lblAdvancedLaneToLaneValue.Text = e.Values(0).Remove(0, 1)
            Case "D16010" : lblUser1Value.Text = e.Values(0).Remove(0, 1)
            Case "D16012" : lblUser2Value.Text = e.Values(0).Remove(0, 1)
            Case "D16014" : lblUser3Value.Text = e.Values(0).Remove(0, 1)
            Case "D16020" : lblM1Value.Text = e.Values(0).Remove(0, 1)
            Case "D16022" : lblM2Value.Text = e.Values(0).Remove(0, 1)


        End Select

    End Sub

    ''' <summary>
    ''' An empty entry from DoPassword cancels without writing. Otherwise the value is written and
    ''' the same address is read back, so the label updates through DataReceived only after the PLC
    ''' answers. Exceptions, including a missing driver, are swallowed.
    ''' </summary>
    Private Sub WriteNewPassword(ByVal Address As String, lbl As String)
        Try

            Dim sNewPasssword As String = DoPassword("Enter " & lbl & " Password")

            If sNewPasssword = "" Then
                Exit Sub
            End If

            mOmron.WriteData(Address, sNewPasssword)
            mOmron.ReadAny(Address, 1)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enlarges a name label to 20 while the cursor is over it. MouseLeave restores it to 16.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles lblAdvancedLaneToLane.MouseEnter, lblChangePattern.MouseEnter, lblMachineSetup.MouseEnter, lblM1.MouseEnter, lblM2.MouseEnter, lblOilCalibration.MouseEnter, lblPatternOverride.MouseEnter, lblUser1.MouseEnter, lblUser2.MouseEnter, lblUser3.MouseEnter, lbl7DayPlanner.MouseEnter
        Dim OBC As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        OBC.Font = HoverFont(OBC.Font.FontFamily, 20)

    End Sub
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles lblAdvancedLaneToLane.MouseLeave, lblChangePattern.MouseLeave, lblMachineSetup.MouseLeave, lblM1.MouseLeave, lblM2.MouseLeave, lblOilCalibration.MouseLeave, lblPatternOverride.MouseLeave, lblUser1.MouseLeave, lblUser2.MouseLeave, lblUser3.MouseLeave, lbl7DayPlanner.MouseLeave
        Dim OBC As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        OBC.Font = HoverFont(OBC.Font.FontFamily, 16)

    End Sub

End Class
