' Lets the user view and adjust two voltage calibration values, a battery value and a CRV value,
' on a PLC reached through a serial FINS/Host Link driver. Clicking either panel highlights it,
' shows its input label, enables the four step buttons and starts polling. The plus and minus
' buttons then parse the visible input label, change it by 1 or 10, and write the result to that
' value's register. Polled replies come into SubscriptionDataReceived, which fills the display
' labels and builds two-part voltage readings, while mOmron_DataReceived seeds the input labels.
' The back button drops every subscription and the driver, so the next selection rebuilds both.
Imports System.IO
Imports System.Windows.Forms
Imports OmronDriver131.Common
Imports OmronDriver131.Omron


Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils


Partial Public Class pVoltageCalibration

#Region "Header"
    ''' <summary>
    ''' Undoes StartSubs: each stored subscription ID is released, the driver is disposed and
    ''' cleared, and SubsStarted is reset. A later visit then builds a new driver and subscribes
    ''' again instead of reusing a disposed one. Any exception here, including mOmron being Nothing
    ''' when no panel was ever clicked, is swallowed so the page change still happens.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        Try
            mOmron.Unsubscribe(SubscriptionIDCRVVolts)
            mOmron.Unsubscribe(SubscriptionIDBatVolts)
            mOmron.Unsubscribe(SubscriptionIDBatVoltNumber1)
            mOmron.Unsubscribe(SubscriptionIDBatVoltNumber2)
            mOmron.Unsubscribe(SubscriptionIDCRVVoltNumber1)
            mOmron.Unsubscribe(SubscriptionIDCRVVoltNumber2)
            mOmron.Dispose()
            mOmron = Nothing
            SubsStarted = False
        Catch ex As Exception

        End Try

        ' Sits outside the Try so navigation to the tools page happens even when teardown throws.
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub
    ''' <summary>
    ''' Toggles the main window between maximized and normal; any other state, including minimized,
    ''' goes to maximized.
    ''' </summary>
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Cursor offset from the main window's top-left corner, taken on mouse down, so a drag keeps
    ''' the grab point under the cursor.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' While dragging, the window keeps its saved offset from the cursor. For example, grabbing 40
    ''' px right of the left edge and moving the cursor to screen X 500 sets mMain.Left to 460.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag = True Then
            mMain.Top = System.Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Handles both the page and the header, so pressing anywhere on either starts a window drag.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

#End Region

    ''' <summary>
    ''' Created on demand by IntilizeOmronDriver and disposed in Header_BackRequest. WithEvents
    ''' wires its ComError and DataReceived events to the handlers below.
    ''' </summary>
    Private WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    ''' <summary>
    ''' IDs returned by Subscribe, kept so Header_BackRequest can release each one.
    ''' </summary>
    Private SubscriptionIDCRVVolts As Integer
    Private SubscriptionIDBatVolts As Integer
    Private SubscriptionIDBatVoltNumber1 As Integer
    Private SubscriptionIDBatVoltNumber2 As Integer
    Private SubscriptionIDCRVVoltNumber1 As Integer
    Private SubscriptionIDCRVVoltNumber2 As Integer
    ''' <summary>
    ''' Set after the six Subscribe calls and cleared on teardown, so one driver never receives
    ''' duplicate subscriptions.
    ''' </summary>
    Private SubsStarted As Boolean = False
    ''' <summary>
    ''' Whole and fractional parts of the two displayed voltages. Each part comes from its own
    ''' register, so the other part's last value is kept to rebuild the label. Until the first
    ''' reply, each part shows 1.
    ''' </summary>
    Dim BatVolt1 As String = "1"
    Dim BatVolt2 As String = "1"
    Dim CRVVolt1 As String = "1"
    Dim CRVVolt2 As String = "1"
    Dim CrvVolt As Integer = 0

    Public Sub AlwaysRunMe()

    End Sub

    Private Event LoadCompleted()

    ''' <summary>
    ''' Hides both input labels, so no step target is active until a panel is clicked. It also sets
    ''' the unselected look: transparent backgrounds and white text.
    ''' </summary>
    Private Sub VoltageCalibration_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        HelpText()


        lblBatVoltsInput.Visible = False
        lblCRVVoltsInput.Visible = False

        pnBattery.BackColor = Color.Transparent
        pnCRV.BackColor = Color.Transparent
        lblCRVVoltage.BackColor = Color.Transparent
        lblCrvVoltsNumber.BackColor = Color.Transparent
        lblCRVVoltsText.BackColor = Color.Transparent

        lblBatteryVoltage.BackColor = Color.Transparent
        lblBatVoltNumber.BackColor = Color.Transparent
        lblBatVoltsText.BackColor = Color.Transparent
        lblBatteryVoltage.ForeColor = Color.White
        lblBatVoltNumber.ForeColor = Color.White
        lblBatVoltsText.ForeColor = Color.White
        lblBatVoltsInputDisplay.ForeColor = Color.White
        lblCRVVoltage.ForeColor = Color.White
        lblCrvVoltsNumber.ForeColor = Color.White
        lblCRVVoltsText.ForeColor = Color.White
        lblCRVVoltsInputDisplay.ForeColor = Color.White

    End Sub

    Private Sub VoltageCalibration_LoadCompleted() Handles Me.LoadCompleted

    End Sub


    ''' <summary>
    ''' Sets text colours after a selection. The CRV test runs second, so it sets the final colours:
    ''' CRV orange gives battery text white and CRV text black. Otherwise battery text ends black
    ''' and CRV text white.
    ''' </summary>
    Private Sub IfOrange()

        If pnBattery.BackColor = Color.Orange Then

            lblBatteryVoltage.ForeColor = Color.Black
            lblBatVoltNumber.ForeColor = Color.Black
            lblBatVoltsText.ForeColor = Color.Black
            lblBatVoltsInputDisplay.ForeColor = Color.Black
            lblCRVVoltage.ForeColor = Color.White
            lblCrvVoltsNumber.ForeColor = Color.White
            lblCRVVoltsText.ForeColor = Color.White
            lblCRVVoltsInputDisplay.ForeColor = Color.White

        Else
            lblBatteryVoltage.ForeColor = Color.Black
            lblBatVoltNumber.ForeColor = Color.Black
            lblBatVoltsText.ForeColor = Color.Black
            lblBatVoltsInputDisplay.ForeColor = Color.Black
            lblCRVVoltage.ForeColor = Color.White
            lblCrvVoltsNumber.ForeColor = Color.White
            lblCRVVoltsText.ForeColor = Color.White
            lblCRVVoltsInputDisplay.ForeColor = Color.White
        End If

        If pnCRV.BackColor = Color.Orange Then

            lblBatteryVoltage.ForeColor = Color.White
            lblBatVoltNumber.ForeColor = Color.White
            lblBatVoltsText.ForeColor = Color.White
            lblBatVoltsInputDisplay.ForeColor = Color.White
            lblCRVVoltage.ForeColor = Color.Black
            lblCrvVoltsNumber.ForeColor = Color.Black
            lblCRVVoltsText.ForeColor = Color.Black
            lblCRVVoltsInputDisplay.ForeColor = Color.Black
        Else
            lblBatteryVoltage.ForeColor = Color.Black
            lblBatVoltNumber.ForeColor = Color.Black
            lblBatVoltsText.ForeColor = Color.Black
            lblBatVoltsInputDisplay.ForeColor = Color.Black
            lblCRVVoltage.ForeColor = Color.White
            lblCrvVoltsNumber.ForeColor = Color.White
            lblCRVVoltsText.ForeColor = Color.White
            lblCRVVoltsInputDisplay.ForeColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' This runs on every selection click. The driver is built only on the first call, and the
    ''' six subscriptions are added only once until the page is left.
    ''' </summary>
    Private Sub StartSubs()
        ' Called on every selection so the driver exists before Subscribe and ReadAny use it.
        IntilizeOmronDriver()

        Try
            If Not SubsStarted Then
                ' Each subscription covers one word and passes 250 as its third argument. All six
                ' share SubscriptionDataReceived, which tells them apart by PlcAddress.
                SubscriptionIDCRVVolts = mOmron.Subscribe("D20143", 1, 250, AddressOf SubscriptionDataReceived)
                SubscriptionIDBatVolts = mOmron.Subscribe("D20144", 1, 250, AddressOf SubscriptionDataReceived)
                SubscriptionIDBatVoltNumber1 = mOmron.Subscribe("D22006", 1, 250, AddressOf SubscriptionDataReceived)
                SubscriptionIDBatVoltNumber2 = mOmron.Subscribe("D22008", 1, 250, AddressOf SubscriptionDataReceived)
                SubscriptionIDCRVVoltNumber1 = mOmron.Subscribe("D22016", 1, 250, AddressOf SubscriptionDataReceived)
                SubscriptionIDCRVVoltNumber2 = mOmron.Subscribe("D22018", 1, 250, AddressOf SubscriptionDataReceived)
                SubsStarted = True
            End If

            Dim str1 As String() = New String(0) {}
            Dim str2 As String() = New String(0) {}
            ' One-off reads of the two input registers. mOmron_DataReceived handles replies for
            ' these addresses and copies them into the input labels, so the step buttons start
            ' from the PLC's current value.
            mOmron.ReadAny("D20143", 1)
            mOmron.ReadAny("D20144", 1)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the driver only when mOmron is Nothing, so repeated selections reuse one connection.
    ''' My.Settings.PortStatus sets the framing: 0 gives 7 data bits, even parity and two stop bits,
    ''' 1 gives 8-N-1. Any other value keeps the driver's defaults. The port name comes from
    ''' My.Settings.Comm.
    ''' </summary>
    Private Sub IntilizeOmronDriver()
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom()
            Me.mOmron.BaudRate = 115200
            Select Case My.Settings.PortStatus
                Case 0 ' FINS SELECTED
                    Me.mOmron.DataBits = 7
                    Me.mOmron.Parity = IO.Ports.Parity.Even
                    Me.mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1
                    Me.mOmron.DataBits = 8
                    Me.mOmron.Parity = IO.Ports.Parity.None
                    Me.mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            Me.mOmron.PortName = My.Settings.Comm
            ' These are set before any request is made. SynchronizingObject is the
            ' ISynchronizeInvoke hook for raising callbacks on the form's thread, which lets
            ' handlers update labels directly.
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If

    End Sub
    ''' <summary>
    ''' Fills the three help labels with fixed guidance text; vbCr splits the last message into two
    ''' lines.
    ''' </summary>
    Private Sub HelpText()
        Dim help1 As String
        Dim help2 As String
        Dim help3 As String
        help1 = "Calibration of the voltage displays are done at the factory but should be checked with a dependable meter if they are in error. "
        help2 = "Lead acid batteries should show a full charge of 25.6 volts shortly after being removed " _
            & " from a charge. Lithium Ion batteries will show a charge of 26.6 volts shortly " _
            & " after being removed from a charge."
        help3 = "The CVR voltage should display a voltage between 26.2 and 26.4 volts." & vbCr & "" _
               & "Call Jalmeria for assistance when calibrating."

        lblHelp1.Text = help1
        lblHelp2.Text = help2
        lblHelp3.Text = help3

    End Sub

    ''' <summary>
    ''' Shared callback for the six subscriptions. Input registers are shown as received. Each half
    ''' of a reading is parsed with CInt and joined to the stored other half, so D22006 = 25 and
    ''' D22008 = 6 display "25.6". A reply that is handled without error turns the cnn indicator
    ''' lime; a conversion error skips that step and leaves the colour unchanged.
    ''' </summary>
    Private Sub SubscriptionDataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs)
        Try
            Select Case e.PlcAddress
                Case "D20144"
                    lblBatVoltsInputDisplay.Text = e.Values(0)
                Case "D20143"
                    lblCRVVoltsInputDisplay.Text = e.Values(0)
                Case "D22006"
                    BatVolt1 = CInt(e.Values(0)).ToString
                    lblBatVoltNumber.Text = BatVolt1 + "." + BatVolt2
                Case "D22008"
                    BatVolt2 = CInt(e.Values(0)).ToString
                    lblBatVoltNumber.Text = BatVolt1 + "." + BatVolt2
                Case "D22016"
                    CRVVolt1 = CInt(e.Values(0)).ToString
                    lblCrvVoltsNumber.Text = CRVVolt1 + "." + CRVVolt2
                Case "D22018"
                    CRVVolt2 = CInt(e.Values(0)).ToString
                    lblCrvVoltsNumber.Text = CRVVolt1 + "." + CRVVolt2
            End Select

            cnn.ForeColor = Color.Lime
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A communication error turns cnn red; the next handled subscription reply turns it lime
    ''' again.
    ''' </summary>
    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError

        cnn.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Converts with CDec so the input labels hold plain numbers. The step handlers later parse
    ''' that text as integers.
    ''' </summary>
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D20143"
                lblCRVVoltsInput.Text = CDec(e.Values(0)).ToString
            Case "D20144"
                lblBatVoltsInput.Text = CDec(e.Values(0)).ToString
        End Select
    End Sub


    'Launched Update for Battery Or update
    Private Sub lblBatteryVoltage_Click(sender As Object, e As EventArgs) Handles pnBattery.Click, lblBatVoltsText.Click, lblBatVoltsText.Click, lblBatVoltNumber.Click, lblBatVoltNumber.Click, lblBatteryVoltage.Click, btnCheckBattery.Click, lblBatVoltsInputDisplay.Click

        ' Selects the battery panel. It highlights the panel and clears the CRV highlight, and
        ' shows only lblBatVoltsInput so the step buttons write to D20144. It then enables the
        ' buttons, recolours text and makes sure polling is running.
        pnBattery.BackColor = Color.Orange
        pnCRV.BackColor = Color.Transparent

        lblBatteryVoltage.BackColor = Color.Orange
        lblBatVoltNumber.BackColor = Color.Orange
        lblBatVoltsText.BackColor = Color.Orange

        lblCRVVoltage.BackColor = Color.Transparent
        lblCrvVoltsNumber.BackColor = Color.Transparent
        lblCRVVoltsText.BackColor = Color.Transparent

        lblBatVoltsInput.Visible = True
        lblCRVVoltsInput.Visible = False

        btnMinus10.Enabled = True
        btnMinus1.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
        IfOrange()
        StartSubs()
    End Sub

    'Launched Update for CVR Volts Update
    Private Sub lblCRVVoltage_Click(sender As Object, e As EventArgs) Handles pnCRV.Click, lblCRVVoltage.Click, lblCRVVoltsInputDisplay.Click, lblCrvVoltsNumber.Click, lblCrvVoltsNumber.Click, lblCRVVoltsText.Click, lblCRVVoltsText.Click, btnCheckCRV.Click
        ' Mirror of the battery selection: only lblCRVVoltsInput is shown, so the step buttons
        ' write to D20143.
        pnBattery.BackColor = Color.Transparent
        pnCRV.BackColor = Color.Orange

        lblBatteryVoltage.BackColor = Color.Transparent
        lblBatVoltNumber.BackColor = Color.Transparent
        lblBatVoltsText.BackColor = Color.Transparent

        lblCRVVoltage.BackColor = Color.Orange
        lblCrvVoltsNumber.BackColor = Color.Orange
        lblCRVVoltsText.BackColor = Color.Orange


        lblBatVoltsInput.Visible = False
        lblCRVVoltsInput.Visible = True

        btnMinus10.Enabled = True
        btnMinus1.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
        IfOrange()
        StartSubs()
    End Sub

    'Voltage Decrement
    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        ' Each step handler follows one pattern. It reads the visible input label as an integer,
        ' adds the step, and writes the new number to the label and to the matching register. For
        ' example, a CRV label showing 512 becomes 502 and "502" is written to D20143. Text that
        ' does not convert, or a failed write, is logged with a timestamp.
        Dim iVolts As Integer = 10
        Try

            If lblCRVVoltsInput.Visible = True Then
                iVolts = CType(lblCRVVoltsInput.Text, Integer)
                iVolts = iVolts - 10
                lblCRVVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20143", lblCRVVoltsInput.Text.ToString)
            End If
            ' A separate If rather than Else. After any selection the two labels' visibility is
            ' opposite, so at most one branch runs.
            If lblBatVoltsInput.Visible = True Then
                iVolts = CType(lblBatVoltsInput.Text, Integer)
                iVolts = iVolts - 10
                lblBatVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20144", lblBatVoltsInput.Text.ToString)
            End If


        Catch ex As Exception
            ' The True argument opens the log in append mode in the current directory, so entries
            ' build up across runs.
            Dim logfile As New StreamWriter("BradatixErrorLog.log", True)
            logfile.WriteLine(Format$(Now, "MM/dd/yyyy hh:mm:ss") & " " & ex.Message)
            logfile.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as btnMinus10_Click with a step of -1.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Dim iVolts As Integer = 10
        Try

            If lblCRVVoltsInput.Visible = True Then
                iVolts = CType(lblCRVVoltsInput.Text, Integer)
                iVolts = iVolts - 1
                lblCRVVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20143", lblCRVVoltsInput.Text.ToString)
            End If
            If lblBatVoltsInput.Visible = True Then
                iVolts = CType(lblBatVoltsInput.Text, Integer)
                iVolts = iVolts - 1
                lblBatVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20144", lblBatVoltsInput.Text.ToString)
            End If


        Catch ex As Exception
            Dim logfile As New StreamWriter("BradatixErrorLog.log", True)
            logfile.WriteLine(Format$(Now, "MM/dd/yyyy hh:mm:ss") & " " & ex.Message)
            logfile.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with a step of +1.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Dim iVolts As Integer = 10
        Try
            If lblCRVVoltsInput.Visible = True Then
                iVolts = CType(lblCRVVoltsInput.Text, Integer)
                iVolts = iVolts + 1
                lblCRVVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20143", lblCRVVoltsInput.Text.ToString)
            End If
            If lblBatVoltsInput.Visible = True Then
                iVolts = CType(lblBatVoltsInput.Text, Integer)
                iVolts = iVolts + 1
                lblBatVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20144", lblBatVoltsInput.Text.ToString)
            End If

        Catch ex As Exception
            Dim logfile As New StreamWriter("BradatixErrorLog.log", True)
            logfile.WriteLine(Format$(Now, "MM/dd/yyyy hh:mm:ss") & " " & ex.Message)
            logfile.Close()

        End Try
    End Sub
    'Voltage Increment
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        ' Same pattern with a step of +10.
        Dim iVolts As Integer = 10
        Try

            If lblCRVVoltsInput.Visible = True Then
                iVolts = CType(lblCRVVoltsInput.Text, Integer)
                iVolts = iVolts + 10
                lblCRVVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20143", lblCRVVoltsInput.Text.ToString)
            End If
            If lblBatVoltsInput.Visible = True Then
                iVolts = CType(lblBatVoltsInput.Text, Integer)
                iVolts = iVolts + 10
                lblBatVoltsInput.Text = iVolts.ToString
                mOmron.WriteData("D20144", lblBatVoltsInput.Text.ToString)
            End If

        Catch ex As Exception
            Dim logfile As New StreamWriter("BradatixErrorLog.log", True)
            logfile.WriteLine(Format$(Now, "MM/dd/yyyy hh:mm:ss") & " " & ex.Message)
            logfile.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Every listed control is cast to LabelControl, so the step and check controls must be
    ''' DevExpress labels. Hovering sets the font to size 24 through HoverFont.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnPlus10.MouseEnter, btnPlus1.MouseEnter, btnMinus10.MouseEnter, btnMinus1.MouseEnter, btnCheckCRV.MouseEnter, btnCheckBattery.MouseEnter
        Dim lbl As LabelControl = CType(sender, LabelControl)

        lbl.Font = HoverFont(lbl.Font.FontFamily, 24)
    End Sub
    ''' <summary>
    ''' Restores size 20 when the pointer leaves, undoing the hover enlargement.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnMinus10.MouseLeave, btnMinus1.MouseLeave, btnCheckCRV.MouseLeave, btnCheckBattery.MouseLeave
        Dim lbl As LabelControl = CType(sender, LabelControl)

        lbl.Font = HoverFont(lbl.Font.FontFamily, 20)
    End Sub

End Class
