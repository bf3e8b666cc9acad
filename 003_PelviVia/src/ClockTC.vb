Public Class ClockTC
    Private WithEvents mPLC As PLCTC
    Private PortStatus As Integer = My.Settings.PortStatus
    Private mCurrentMemory As Integer
    Private mMachineDate As DateTime
    Private mRead As Boolean
    Private mYear As Integer
    Private mMonth As Integer
    Private mDay As Integer
    Private mHour As Integer
    Private mMinute As Integer
    Private mSecond As Integer
    Private mDOW As Integer
    Private PortName As String
    Private msg As String = ""
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean
    Private DateError As Boolean = False
#Region "FORM CONTROL segment"
    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False

    End Sub
    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - posY
            Me.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' The cursor's offset from the form corner is kept, so the form does not jump under the
        ' pointer while dragging.
        posX = Windows.Forms.Cursor.Position.X - Me.Left
        posY = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub Clock_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            PortName = My.Settings.Comm
            mRead = False
            Me.Opacity = 100
            ' Only one PLCTC is made per form, and CloseClock releases it.
            If IsNothing(mPLC) Then
                mPLC = New PLCTC(PortName, PortStatus)
            End If
        Catch ex As Exception
            doBalloon(ex.Message.ToString & " Possible Incorrect Com Port setting or bad cable", 5)
        End Try

    End Sub
    Private Sub CloseClock()
        Try
            mPLC.ClosePort()
            mPLC = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Clock_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        CloseClock()
        System.Threading.Thread.Sleep(250)
    End Sub
#End Region
#Region "PLC Event Handlers"
    Private Sub SetButtonStates(ByVal C As System.Windows.Forms.Control, ByVal Enable As Boolean)
        ' This runs on the form's UI thread, because only that thread may change a control.
        Me.Invoke(SetButtonState, C, Enable)
    End Sub

    Private Sub mPLC_AfterWriteDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterWriteDone
        doBalloon("Clock Set Successful", 3)
        ' Mode 0 is the read that btnRead uses. Reading back right after the write shows the value
        ' the controller now holds.
        mPLC.ReadWriteClock(0, "")
    End Sub

    Private Sub mPLC_AfterReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterReadDone
        If Not DateError Then
            ' The controller keeps a two-digit year, so 24 becomes 2024. This is skipped when
            ' ReadDone could not form a valid date, which leaves the last good mMachineDate and
            ' the write button as they were.
            mMachineDate = New DateTime(2000 + mYear, mMonth, mDay, mHour, mMinute, mSecond)
            mRead = True
            ' btnWrite starts disabled, so the clock can only be set after one good read.
            SetButtonStates(btnWrite, True)
        End If
        SetButtonStates(btnRead, True)
    End Sub

    Private Sub mPLC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String) Handles mPLC.ReadDone
        Dim stringClock As String = message
        ' The clock digits start at character 36, and the slice of mLen - 39 characters leaves off
        ' the last four characters. They then read as two-digit fields YYMMDDhhmmss, for example
        ' "240305143007".
        Dim mLen As Integer = Len(stringClock) ' Length of return string
        Dim mClock As String = "" ' clock data 

        ' Grab out Date and Time from return String
        mClock = Mid(stringClock, 36, mLen - 39)
        ' Split out into Year, Month, Day, Hour, Minute, Second
        mYear = CInt(mClock.Substring(0, 2))
        mMonth = CInt(mClock.Substring(2, 2))
        mDay = CInt(mClock.Substring(4, 2))
        mHour = CInt(mClock.Substring(6, 2))
        mMinute = CInt(mClock.Substring(8, 2))
        mSecond = CInt(mClock.Substring(10, 2))
        ' Populate Text Boxes with the data
        Me.Invoke(Sub() txtMinSec.Text = mMinute.ToString("00") & mSecond.ToString("00"))
        ' Each number is padded to two digits, so day 3 and hour 14 show as "0314".
        Me.Invoke(Sub() txtDayHour.Text = mDay.ToString("00") & mHour.ToString("00"))
        Me.Invoke(Sub() txtYearMonth.Text = mYear.ToString("00") & mMonth.ToString("00"))

        ' Day of The Week Text Box is tough. Need to calculate that in code.
        Dim Day As String = ""
        Try
            ' An impossible date such as month 13 makes the DateTime constructor throw. DateError
            ' then stops AfterReadDone from building mMachineDate.
            Day = GetDayOfWeekNumber(New DateTime(2000 + mYear, mMonth, mDay))
        Catch ex As Exception
            doBalloon(ex.Message.ToString, 5)
            DateError = True
            Exit Sub
        End Try
        Try
            Me.Invoke(Sub() txtDayOfWeek.Text = Day)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        End Try
        ' This is reached only after the date parsed, so the next AfterReadDone may build the
        ' date.
        DateError = False
    End Sub
    Private Function GetDayOfWeekNumber(ByVal dateVal As Date) As Integer
        Dim dayNumber As Integer
        ' Any abbreviation not listed leaves dayNumber at 0, the Sunday code.
        Dim mDay As String = dateVal.ToString("ddd", System.Globalization.CultureInfo.InvariantCulture)
        Select Case mDay
            Case "Sun"
                dayNumber = 0
            Case "Mon"
                dayNumber = 1
            Case "Tue"
                dayNumber = 2
            Case "Wed"
                dayNumber = 3
            Case "Thu"
                dayNumber = 4
            Case "Fri"
                dayNumber = 5
            Case "Sat"
                dayNumber = 6
        End Select
        Return dayNumber
    End Function
    Private Sub mPLC_ReadError(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.ReadError
        doBalloon("Read Timed Out", 3)
        SetButtonStates(btnRead, True)
    End Sub

    Private Sub mPLC_WriteError(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.WriteError
        doBalloon("Write Timed Out", 3)
    End Sub
#End Region
    Private Sub Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        lblDate.Text = Date.Now.ToLongDateString
        lblTime.Text = Date.Now.ToLongTimeString
        ' Clearing the flag makes the machine labels update once per read. They show that snapshot
        ' and do not tick like the local clock.
        If mRead Then
            lblMDate.Text = mMachineDate.ToLongDateString
            lblMTime.Text = mMachineDate.ToLongTimeString
            mRead = False
        End If
    End Sub

    Private Sub btnRead_Click(sender As System.Object, e As System.EventArgs) Handles btnRead.Click
        ' btnRead is turned back on when the read finishes, times out or fails to start.
        btnRead.Enabled = False
        Try
            mPLC.ReadWriteClock(0, "")
        Catch ex As Exception
            btnRead.Enabled = True
            doBalloon("Possible Invalid Date in PLC, or Lost Connection.", 5)
        End Try
    End Sub

    Private Sub btnWrite_Click(sender As System.Object, e As System.EventArgs) Handles btnWrite.Click
        Dim mClock As String = ""
        Dim mMonth As String = ""
        Dim mDay As String = ""
        Dim mHour As String = ""
        Dim mMinute As String = ""
        Dim mSecond As String = ""
        Dim mDOW As String = ""
        ' The text sent is YYMMDDhhmmssWW, 14 digits. For example, Tuesday 5 March 2024 14:30:07
        ' becomes "24030514300702". Each field must be exactly two characters.
        Dim mNow As Date = Date.Now
        mClock = mNow.Year.ToString.Substring(2, 2)
        ' Take care of cases where mMonth has a leading 0 to make it 2 characters. Otherwise, the data is unusable at the controller level
        If mNow.Month.ToString.Length = 2 Then
            mMonth = mNow.Month.ToString
        Else
            mMonth = "0" & mNow.Month.ToString
        End If
        mClock = mClock & mMonth
        ' Take care of cases where mDay has a leading 0 to make it 2 characters. Otherwise, the data is unusable at the controller level
        If mNow.Day.ToString.Length = 2 Then
            mDay = mNow.Day.ToString
        Else
            mDay = "0" & mNow.Day.ToString
        End If
        mClock = mClock & mDay
        mHour = mNow.Hour.ToString
        ' Take care of cases where mHour has a leading 0 to make it 2 characters. Otherwise, the data is unusable at the controller level
        If mNow.Hour.ToString.Length = 2 Then
            mHour = mNow.Hour.ToString
        Else
            mHour = "0" & mNow.Hour.ToString
        End If
        mClock = mClock & mHour
        ' Take care of cases where mMinute has a leading 0 to make it 2 characters. Otherwise, the data is unusable at the controller level
        mMinute = mNow.Minute.ToString
        If mNow.Minute.ToString.Length = 2 Then
            mMinute = mNow.Minute.ToString
        Else
            mMinute = "0" & mNow.Minute.ToString
        End If
        mClock = mClock & mMinute
        ' Take care of cases where mSecond has a leading 0 to make it 2 characters. Otherwise, the data is unusable at the controller level
        mSecond = mNow.Second.ToString
        If mNow.Second.ToString.Length = 2 Then
            mSecond = mNow.Second.ToString
        Else
            mSecond = "0" & mNow.Second.ToString
        End If
        mClock = mClock & mSecond
        ' Take care of Day Of Week cases. Otherwise, the data is unusable at the controller level
        Select Case mNow.DayOfWeek.ToString
            Case "Sunday"
                mDOW = "00"
            Case "Monday"
                mDOW = "01"
            Case "Tuesday"
                mDOW = "02"
            Case "Wednesday"
                mDOW = "03"
            Case "Thursday"
                mDOW = "04"
            Case "Friday"
                mDOW = "05"
            Case "Saturday"
                mDOW = "06"
        End Select
        mClock = mClock & mDOW
        ' Write to PLC
        mPLC.ReadWriteClock(1, mClock)

    End Sub


    Private Sub CloseBox_Click(sender As System.Object, e As System.EventArgs) Handles CloseBox.Click
        Me.Close()
    End Sub

End Class
