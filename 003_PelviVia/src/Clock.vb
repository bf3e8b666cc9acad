' Shows the PC's clock beside a PLC's clock and copies the PC time into the PLC over a serial
' link. Load configures the serial driver. Read requests four words at D12014, and the
' DataReceived handler splits them into fields and raises AfterReadDone, which builds the machine
' date and sets mRead for the timer to display. Write sets 22.09 to "1", packs the current time
' into four digit-pair strings written to D12014, then AfterWriteDone sets 22.09 back to "0" and
' reads the clock again. mRead is the only handoff between the read path and the timer.
Imports OmronDriver131.Common
Imports OmronDriver131.Omron

Public Class Clock

    Dim mCurrentMemory As Integer

    Dim mMachineDate As Date

    ''' <summary>
    ''' Set after each parsed read, then cleared by the next timer tick, so the machine labels
    ''' update once per read.
    ''' </summary>
    Dim mRead As Boolean

    ''' <summary>
    ''' Last values parsed from D12014; the year holds only two digits.
    ''' </summary>
    Dim mYear, mMonth, mDay, mHour, mMinute, mSecond, mDayOfWeek As Integer

    Dim PortNumber As Integer

    Dim msg As String = ""

    Private Event AfterReadDone(ByVal Initial As String)
    Private Event AfterWriteDone(ByVal Initial As String)

#Region "Draggable Form"
    ''' <summary>
    ''' Offset from the form's top-left corner to the cursor, taken on mouse-down, so dragging keeps
    ''' the same grip point.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove

        If drag = True Then
            Top = Cursor.Position.Y - posY
            Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Left
        posY = Cursor.Position.Y - Top
    End Sub
#End Region

#Region "Omron"
    Private Sub InitializeOmron()

        mOmron.BaudRate = 115200

        ' 0 selects 7 data bits, even parity and two stop bits; 1 selects 8 data bits, no parity
        ' and one stop bit; other values leave the driver's settings unchanged.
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


        ' Clock_Load overwrites this with My.Settings.Comm right after this method returns.
        mOmron.PortName = Common.Com
        mOmron.TreatDataAsHex = True
        mOmron.AsyncMode = True
        mOmron.SynchronizingObject = Me

    End Sub
    Private Sub KillOmron()

        ' Disposing before closing releases the serial port.
        If IsNothing(mOmron) = False Then
            mOmron.Dispose()
        End If

        mOmron = Nothing
    End Sub
#End Region

#Region "Form Controls"
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        KillOmron()
        Me.Close()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        lblDate.Text = DateTime.Now.ToLongDateString
        lblTime.Text = DateTime.Now.ToLongTimeString

        If mRead Then
            lblMDate.Text = mMachineDate.ToLongDateString
            lblMTime.Text = mMachineDate.ToLongTimeString
            mRead = False
        End If

    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        ' The reply arrives asynchronously in mOmron_DataReceived.
        mOmron.ReadAny("D12014", 4)

    End Sub
    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click

        '22.09

        mOmron.WriteData("22.09", "1")

        Dim sYear As String = ""
        Dim sMonth As String = ""
        Dim sDay As String = ""
        Dim sHour As String = ""
        Dim sMinute As String = ""
        Dim sSecond As String = ""
        Dim sDayOfWeek As String = ""
        Dim vValue(0 To 3) As String

        Dim oa As OmronPlcAddress
        Dim dtNow As Date = System.DateTime.Now

        ' Keeps the last two digits, so 2024 gives "24".
        sYear = dtNow.Year.ToString.Substring(2, 2)

        ' Pads single digits, so March gives "03"; the same pattern follows for minute, second,
        ' day and hour.
        If dtNow.Month.ToString.Length = 2 Then
            sMonth = dtNow.Month.ToString
        Else
            sMonth = "0" & dtNow.Month.ToString
        End If

        sMinute = dtNow.Minute.ToString


        If dtNow.Minute.ToString.Length = 2 Then
            sMinute = dtNow.Minute.ToString
        Else
            sMinute = "0" & dtNow.Minute.ToString
        End If


        sSecond = dtNow.Second.ToString


        If dtNow.Second.ToString.Length = 2 Then
            sSecond = dtNow.Second.ToString
        Else
            sSecond = "0" & dtNow.Second.ToString
        End If


        If dtNow.Day.ToString.Length = 2 Then
            sDay = dtNow.Day.ToString
        Else
            sDay = "0" & dtNow.Day.ToString
        End If

        sHour = dtNow.Hour.ToString


        If dtNow.Hour.ToString.Length = 2 Then
            sHour = dtNow.Hour.ToString
        Else
            sHour = "0" & dtNow.Hour.ToString
        End If


        ' Maps Sunday to "00" up through Saturday to "06".
        Select Case dtNow.DayOfWeek.ToString
            Case "Sunday"
                sDayOfWeek = "00"

            Case "Monday"
                sDayOfWeek = "01"

            Case "Tuesday"
                sDayOfWeek = "02"

            Case "Wednesday"
                sDayOfWeek = "03"

            Case "Thursday"
                sDayOfWeek = "04"

            Case "Friday"
                sDayOfWeek = "05"

            Case "Saturday"
                sDayOfWeek = "06"
        End Select

        ' Word layout: minute+second, day+hour, year+month, weekday. On Thursday 2024-03-07 at
        ' 14:05:09 this gives "0509", "0714", "2403", "04".
        vValue(0) = (sMinute & sSecond)
        vValue(1) = (sDay & sHour)
        vValue(2) = (sYear & sMonth)
        vValue(3) = (sDayOfWeek)


        oa = New OmronPlcAddress("D12014", vValue.Length)
        Me.mOmron.WriteData(oa, vValue)
        ' Raised as soon as WriteData returns.
        RaiseEvent AfterWriteDone("D12014")
    End Sub

#End Region

    Private Sub Clock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeOmron()

        mOmron.PortName = My.Settings.Comm

        mRead = False
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived

        If e.PlcAddress = "D12014" Then
            ' Each value is split into two two-character halves, so "0509" gives minute 5 and
            ' second 9.
            mMinute = CInt(e.Values(0).Substring(0, 2))
            mSecond = CInt(e.Values(0).Substring(2, 2))

            mDay = CInt(e.Values(1).Substring(0, 2))
            mHour = CInt(e.Values(1).Substring(2, 2))

            mYear = CInt(e.Values(2).Substring(0, 2))
            mMonth = CInt(e.Values(2).Substring(2, 2))

            mDayOfWeek = CInt(e.Values(3))

            ' Each integer is padded to two digits, so minute 5 and second 7 show as "0507".
            txtMinSec.Text = mMinute.ToString("00") & mSecond.ToString("00")
            txtDayHour.Text = mDay.ToString("00") & mHour.ToString("00")
            txtYearMonth.Text = mYear.ToString("00") & mMonth.ToString("00")
            txtDayOfWeek.Text = mDayOfWeek.ToString

        End If


        ' Raised for every reply, whatever address it came from.
        RaiseEvent AfterReadDone("D12014")
    End Sub

    Private Sub SetButtonStates(ByVal C As Control, ByVal Enable As Boolean)
        ' Invoke runs Common.SetButtonState on the form's thread with the control and the flag.
        Invoke(Common.SetButtonState, {C, Enable})
    End Sub

    Private Sub Clock_AfterReadDone(ByVal Initial As String) Handles Me.AfterReadDone

        ' The stored year is two digits, so 24 becomes 2024; fields outside valid date ranges make
        ' this constructor throw.
        mMachineDate = New Date(2000 + mYear, mMonth, mDay, mHour, mMinute, mSecond)

        mRead = True

        SetButtonStates(btnWrite, True)

    End Sub
    Private Sub Clock_AfterWriteDone(ByVal Initial As String) Handles Me.AfterWriteDone
        ' The read that follows shows what the PLC now holds.
        mOmron.WriteData("22.09", "0")
        Common.doBalloon("Clock Set Successful", 3)

        mOmron.ReadAny("D12014", 4)
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As PlcComErrorEventArgs) Handles mOmron.ComError
        Common.doBalloon("No Connection", 3)
    End Sub


    Private Sub ToggleClockBit()

    End Sub

End Class
