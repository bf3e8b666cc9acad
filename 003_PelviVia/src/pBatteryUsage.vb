' Shows and resets a battery charge count and records a battery change date, exchanging values
' with an Omron PLC through a FINS Host Link serial driver. Loading the page sets the help text
' and builds the driver. Reads are requested by register address, and the replies arrive in the
' DataReceived handler, which fills the labels. The last-charge date comes from three separate
' register replies, and the month and day are held in fields until the year arrives. Leaving the
' page disposes of the driver first, and the mouse handlers let the page drag the main window.
Imports OmronDriver131.Omron
Imports OmronDriver131.Common
Public Class pBatteryUsage
    ''' <summary>
    ''' Created by InitializeOmron and cleared by KillOmron; the button and reply handlers call it
    ''' directly once Load has built it.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' cMonth and cDay keep earlier register replies between DataReceived events so the date label
    ''' can be built when D20208 arrives.
    ''' </summary>
    Dim cDay, cMonth, cYear, SelectedDay, SelectedMonth, SelectedYear As String
    Dim ConfirmDate As Boolean = False
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean


    ''' <summary>
    ''' Setting the field to Nothing lets InitializeOmron build a new driver next time, since it
    ''' only creates one when the field is empty.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The driver is disposed of before the next page loads.
        KillOmron()
        mMain.LoadPage(mMain.States.HistoryMonitor, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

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

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        ' Moving keeps that offset: with posX 200 and the cursor at X 550, Left becomes 350.
        If drag Then
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' posX and posY store the cursor's offset from the main form's corner; for example, cursor X
    ''' 500 with Left 300 gives posX 200.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub

    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and two stop bits; 1 selects 8 bits,
            ' no parity and one stop bit; any other value leaves the driver's own framing
            ' unchanged.
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits = 7
                    mOmron.Parity = System.IO.Ports.Parity.Even
                    mOmron.StopBits = System.IO.Ports.StopBits.Two
                Case 1
                    mOmron.DataBits = 8
                    mOmron.Parity = System.IO.Ports.Parity.None
                    mOmron.StopBits = System.IO.Ports.StopBits.One
            End Select
            mOmron.PortName = Com
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = False
            mOmron.SynchronizingObject = Me

        End If
    End Sub
    Private Sub pBatteryUsage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpText()

        InitializeOmron()
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "Each time the machine is powered up after charging, the machine will detect the full charge and count it. If the machine has not gone below 25 volts when put on charge the charge will not be counted. " & vbCr & vbCr & "Always change date when replacing batteries. To reset the number of charges press where it says [Press Here to Reset]."
    End Sub

    ''' <summary>
    ''' Each call asks for one word at a register; DataReceived matches the replies by address, so
    ''' each label updates as its reply arrives.
    ''' </summary>
    Private Sub btnRead_LabelClicked() Handles btnRead.LabelClicked
        mOmron.ReadAny("D20200", 1)
        mOmron.ReadAny("D20206", 1)
        mOmron.ReadAny("D20207", 1)
        mOmron.ReadAny("D20208", 1)
    End Sub

    Private Sub ReadClock()
        Try
            mOmron.AsyncMode = False
            Dim aClock() As String = mOmron.ReadClock
            mOmron.AsyncMode = True

            ' The clock year has "20" put in front, so "24" becomes 2024; any failure in reading
            ' or converting is swallowed and lblPLCDate keeps its old text.
            Dim year As Integer = CInt("20" & aClock(0))
            Dim month As Integer = CInt(aClock(1))
            Dim day As Integer = CInt(aClock(2))
            Dim hours As Integer = CInt(aClock(3))
            Dim minutes As String = aClock(4)
            Dim seconds As String = aClock(5)
            Dim tDay As Integer = CInt(aClock(6))
            If hours > 12 Then hours = hours - 12
            lblPLCDate.Text = month & "/" & day & "/" & year
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Check Connections.", 3)
    End Sub
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D20200"
                lblChargeCount.Text = CInt(e.Values(0)).ToString
            Case "D20206"
                cMonth = CInt(e.Values(0)).ToString
            Case "D20207"
                cDay = CInt(e.Values(0)).ToString
            ' The year is used without CInt, unlike month and day, and the label joins the last
            ' stored month and day with backslashes; a missing earlier reply leaves that part
            ' blank.
            Case "D20208"
                cYear = e.Values(0)
                lblLastChargeDate.Text = cMonth & "\" & cDay & "\" & cYear


        End Select
    End Sub

    Private Sub lblPressHere_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPressHere.Click
        ' Any answer other than No goes ahead.
        If DoQuestionBalloon("Reset number of charges?", "OK") <> Windows.Forms.DialogResult.No Then
            ' Writing 1 and then 0 pulses bit 16.11, and the re-read of D20200 then shows the
            ' resulting count.
            mOmron.WriteData("16.11", "1")
            mOmron.WriteData("16.11", "0")
            mOmron.ReadAny("D20200", 1)
        End If
    End Sub
    Private Sub btnSetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDate.Click
        PopDate.ParentControl = btnSetDate
        PopDate.ShowPopup(Point.Empty)
    End Sub


    Private Sub btnClosePop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosePop.Click
        PopDate.HidePopup()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        PopDate.HidePopup()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If DoQuestionBalloon("Set Battery Date To " & BatDate.Value & " ?", "OK") <> Windows.Forms.DialogResult.No Then
            ' The day, month and year go in as plain numbers, for example "5", "3" and "2024".
            SetBatteryChangeDate(BatDate.Value.Day.ToString, BatDate.Value.Month.ToString, BatDate.Value.Year.ToString)
            PopDate.HidePopup()
        End If
    End Sub

    Private Sub SetBatteryChangeDate(ByVal D As String, ByVal M As String, ByVal Y As String)
        Try
            ' These are the same registers that DataReceived turns into the date, so the re-reads
            ' below refresh lblLastChargeDate; any exception is swallowed without notice.
            mOmron.WriteData("D20206", M)
            mOmron.WriteData("D20207", D)
            mOmron.WriteData("D20208", Y)
            mOmron.ReadAny("D20206", 1)
            mOmron.ReadAny("D20207", 1)
            mOmron.ReadAny("D20208", 1)
        Catch ex As Exception

        End Try

    End Sub


    Private Sub btnRead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Load

    End Sub
End Class
