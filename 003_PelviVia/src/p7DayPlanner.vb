' Edits and transfers a seven-day conditioning schedule: for each weekday the grid holds six rows
' (AM1 to AM3, PM1 to PM3), each with a program number and a start and end lane. The schedule can
' be read from or written to the lane machine's PLC through a FINSHostLinkCom driver, or saved to
' and opened from per-day XML files. Reads run as an asynchronous chain: each reply reaches
' mOmron_DataReceived, and ProcessReading raises ReadDone to store the values and then
' AfterReadDone to request the next block (lane count, then six program words, then twelve
' start/end words). Writes go the other way: WriteValuesToPLC sends the programs and raises
' AfterWriteDone, which sends the lanes and carries on through arrDays when several days were
' chosen. mDay, LaneCountMatches and PLC_MatchesBradatix are shared state, so a send needs a
' selected day, a passing version check and an earlier successful read that set the lane match.
Imports OmronDriver131.Common
Imports OmronDriver131.Omron
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraEditors

Public Class p7DayPlanner

    ''' <summary>
    ''' Driver for the serial link. Its DataReceived and ComError events are handled below, and
    ''' KillOmron disposes it when the page is left. InitializeOmron creates it and does nothing
    ''' while an instance already exists.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' First D address of the latest pattern-name request, as computed by ReadPatternName.
    ''' </summary>
    Dim mInitalDMToReadWrite As Integer
    ''' <summary>
    ''' Holds the AutoPS table. Data() replaces it with a fresh, empty set at the start of each
    ''' read, and ReadAndPostPrograms then fills it.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Selected weekday, 0 = Monday to 6 = Sunday, set by the day labels. It stays -1 until one is
    ''' tapped, and while it is -1 ReadPlanner, btnSave and btnOpen refuse to act.
    ''' </summary>
    Dim mDay As Integer = -1
    ''' <summary>
    ''' ProcessReading raises ReadDone and then AfterReadDone. ReadDone stores a reply and
    ''' AfterReadDone issues the next request of the read chain.
    ''' </summary>
    Private Event AfterReadDone(ByVal Initial As String)
    Private Event ReadDone(ByVal Initial As String, ByVal Values() As String)
    Dim PatternName As String = ""
    ''' <summary>
    ''' Used with Me.Invoke so that the grid is rebound on the form's UI thread.
    ''' </summary>
    Dim mSetGridDatasource As New delSetGridDatasource(AddressOf SetGridDatasource)
    Dim mSaveGrid As New delSaveGrid(AddressOf SaveGrid)
    ''' <summary>
    ''' Active grid row, refreshed on each selection change and used by the plus and minus buttons.
    ''' </summary>
    Dim r As Integer
    Dim IsValidating As Boolean = False
    ''' <summary>
    ''' Lane count from My.Settings.Lanes. It is the upper bound for end lanes and the value the
    ''' machine's reported lane count must equal.
    ''' </summary>
    Dim LanesSetInBRADATIX As Integer
    ''' <summary>
    ''' Six program numbers, one per row from AM1 to PM3. arrStartEndLanes holds twelve lane values
    ''' as start,end pairs per row. Both arrays are refilled from the grid before every write.
    ''' </summary>
    Dim arrPrograms(5) As Integer
    Dim arrStartEndLanes(11) As Integer
    Private Event AfterWriteDone(ByVal initial As String)
    ''' <summary>
    ''' Day labels in Monday to Sunday order, so a position in this list equals an mDay value for
    ''' ChangeButtonColor.
    ''' </summary>
    Dim btn As New ArrayList
    ''' <summary>
    ''' Days picked in the SelectDays dialog. An empty list means a single-day send of mDay. DayInc
    ''' counts how many of the picked days have been written.
    ''' </summary>
    Dim arrDays As New ArrayList
    Dim DayInc As Integer = 0
    Private Delegate Sub delSaveGrid()
    Private Delegate Sub delSetGridDatasource()
    ''' <summary>
    ''' Set by ReadDone from the lane-count reply. Both send buttons refuse to write while it is
    ''' False.
    ''' </summary>
    Dim LaneCountMatches As Boolean = False
    ''' <summary>
    ''' Set by mOmron_DataReceived from the version reply and read by PLC_Matches_Bradatix.
    ''' </summary>
    Dim PLC_MatchesBradatix As Boolean

    ''' <summary>
    ''' Releases the driver so that the next InitializeOmron builds a new one.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then mOmron.Dispose()
        mOmron = Nothing
    End Sub

#Region "HEADER BUTTON HANDLERS"

    ''' <summary>
    ''' Disposes the driver before returning to the oil patterns page.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.OilPatterns, Me)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
    End Sub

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

#End Region

    ''' <summary>
    ''' Maps 0 to 6 to short day names for the status balloons. Any other value, such as -1, leaves
    ''' day unassigned, so the function returns Nothing.
    ''' </summary>
    Private Function GetDay(ByVal curDay As Integer) As String
        Dim day As String
        Select Case curDay
            Case 0
                day = "Mon"
            Case 1
                day = "Tues"
            Case 2
                day = "Wed"
            Case 3
                day = "Thurs"
            Case 4
                day = "Fri"
            Case 5
                day = "Sat"
            Case 6
                day = "Sun"
        End Select
        Return day
    End Function

    Private Sub p7DayPlanner_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Reading the setting may throw. The balloon and the switch to the settings page then
            ' follow, and the rest of Load still runs with the lane count at 0.
            LanesSetInBRADATIX = My.Settings.Lanes
        Catch ex As Exception
            Common.doBalloon("The number of Lanes has not been set. Enter the number of lanes in Bradatix Settings", 5)
            mMain.LoadPage(mMain.States.BradatixSettings, Me)
        End Try

        HelpText()
        btn.Add(btnMonday)
        btn.Add(btnTuesday)
        btn.Add(btnWednesday)
        btn.Add(btnThursday)
        btn.Add(btnFriday)
        btn.Add(btnSaturday)
        btn.Add(btnSunday)

        ' Program choices run from 1 to 30, and the plus button stops at the last entry.
        For i As Integer = 1 To 30
            cboProgram.Items.Add(i)
        Next

        ' End lanes are offered in even steps. With 12 lanes the list is 2, 4, 6, 8, 10, 12; with
        ' fewer than 2 lanes it stays empty.
        For i As Integer = 2 To LanesSetInBRADATIX Step 2
            cboEnd.Items.Add(i)
        Next

        ' One folder per weekday under PlannerFiles, where btnSave and btnOpen keep Day\Day.xml.
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Monday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Monday")
        End If
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Tuesday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Tuesday")
        End If
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Wednesday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Wednesday")
        End If
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Thursday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Thursday")
        End If
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Friday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Friday")
        End If
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Saturday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Saturday")
        End If
        If Not Directory.Exists(Common.AppPath() & "PlannerFiles\Sunday") Then
            Directory.CreateDirectory(Common.AppPath & "PlannerFiles\Sunday")
        End If

        ' Prepares the driver but sends nothing; the first request goes out on Read or Send.
        InitializeOmron()
    End Sub

    ''' <summary>
    ''' Reads the lane count and appends its even end-lane choices to cboEnd. Any exception is
    ''' swallowed, and the function then returns 0.
    ''' </summary>
    Private Function GetNumberOfLanes() As Integer
        'Returns number of lanes 
        Try
            Dim Lanes As Integer
            Lanes = mOmron.ReadAny("D23304")
            For i As Integer = 2 To Lanes Step 2
                cboEnd.Items.Add(i)
            Next
            Return Lanes
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Compares the lane count read at D23304 with the configured one.
    ''' </summary>
    Private Function DoLanesMatch() As Boolean
        Dim Lanes As Integer = mOmron.ReadAny("D23304") 'Reads lanes at the PLC
        If Lanes <> LanesSetInBRADATIX Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills the text of the help panel that btnHelp shows.
    ''' </summary>
    Private Sub HelpText()
        lblHelp.Text = "This screen allows the supervisor to choose the specific conditioning programs to be used for each day of the week within each time period of the day.  It also allows the flexibility to change conditioning patterns up to a maximum of 3 times per operation across the center." & vbCr & vbCr & " The 'real time' clock in the machine's PC keeps track of the time of day and will run the program selected for that specific time period.  The time periods are not broken down by the hour, but rather are separated into two time categories, AM and PM." & vbCr & vbCr & "To use this screen:" & vbCr & "1. Tap Day to edit." & vbCr & "2. Tap on a row in the grid to edit Program and End  Lane." & vbCr & "3. Tap the light yellow box (Program or End Lane)." & vbCr & "4. Tap the + or - buttons to adjust" & vbCr & "5. Tap on Send or Send To All Lanes when done."
    End Sub

    ''' <summary>
    ''' Builds and configures the driver once. Calling it again while mOmron exists changes nothing.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom

            mOmron.BaudRate = 115200

            ' PortStatus 0 selects 7 data bits, even parity and two stop bits. PortStatus 1
            ' selects 8 data bits, no parity and one stop bit. Any other value keeps the driver's
            ' own defaults.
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

            mOmron.PortName = Common.Com

            mOmron.TreatDataAsHex = True
            ' With AsyncMode on, ReadAny returns before the reply arrives and results come through
            ' mOmron_DataReceived. For that reason reads are chained through events instead of
            ' being called in sequence.
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    ''' <summary>
    ''' Creates a new DataSet with the AutoPS table. Start and End are String columns so that an
    ''' unused lane can hold an empty string (see ReadAndPostStartEndLanes); Program is Int32.
    ''' </summary>
    Private Sub Data()
        Dim t As DataTable
        ds = New DataSet
        t = ds.Tables.Add("AutoPS")
        t.Columns.Add("Time", Type.GetType("System.String"))
        t.Columns.Add("Program", Type.GetType("System.Int32"))
        t.Columns.Add("Start", Type.GetType("System.String"))
        t.Columns.Add("End", Type.GetType("System.String"))
    End Sub

    ''' <summary>
    ''' Each program slot owns a 20-word block starting at D15000, so slot 1 reads D15000 and slot 3
    ''' reads 15000 + 2 * 20 = D15040. The reply arrives through mOmron_DataReceived, and failures
    ''' are swallowed.
    ''' </summary>
    Private Sub ReadPatternName(ByVal slot As Integer)
        Try
            mInitalDMToReadWrite = 15000 + ((slot - 1) * 20)
            mOmron.ReadAny("D" & mInitalDMToReadWrite.ToString, 20)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to AutoPS and sets the four column widths; btnOpen applies the same widths
    ''' after loading a file.
    ''' </summary>
    Private Sub SetGridDatasource()
        grd.DataSource = ds.Tables("AutoPS")
        Dim v As FarPoint.Win.Spread.SheetView

        v = grd.Sheets(0)
        v.Columns(0).Width = 50
        v.Columns(1).Width = 80
        v.Columns(2).Width = 100
        v.Columns(3).Width = 100
    End Sub

    ''' <summary>
    ''' Saves to AppPath followed by the day number, so mDay 2 gives 2.xml, not the PlannerFiles
    ''' path used by btnSave.
    ''' </summary>
    Private Sub SaveGrid()
        grd.Save(Common.AppPath() & mDay & ".xml", False)
    End Sub

    ''' <summary>
    ''' Editing is unlocked only once row 0 has a time label, that is, after a read or an open has
    ''' filled the grid.
    ''' </summary>
    Private Sub grd_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles grd.CellClick
        If grd.Sheets.Item(0).GetText(0, 0) <> "" Then
            lblProgramNumber.Enabled = True
            lblEndLaneNumber.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty cell text counts as 0. Other text is converted implicitly, so non-numeric text throws
    ''' InvalidCastException.
    ''' </summary>
    Private Function ReturnInteger(value As String) As Integer
        If value = "" Then Return 0
        Return value
    End Function

    ''' <summary>
    ''' Keeps the lane ranges of each half-day contiguous. Rows 0 to 2 are AM1 to AM3 and rows 3 to
    ''' 5 are PM1 to PM3; column 2 is Start and column 3 is End. Each row starts one lane after the
    ''' previous row ends, and whichever row reaches the lane count closes the block and clears the
    ''' rows after it.
    ''' </summary>
    Private Sub ValidateSettings()
        IsValidating = True
        ' Runs two passes because the lane values are captured at the top of each pass while the
        ' first pass rewrites starts, so the second pass sees the new starts. Example with 12
        ' lanes: AM1 ends at 8 and AM2 still holds end 6. Pass one sets AM2's start to 9. Pass two
        ' finds end 6 below start 9, so AM2 ends at 12 and AM3 is cleared.
        For i As Integer = 1 To 2
            Dim startLane1 As Integer = ReturnInteger(grd.Sheets(0).GetText(0, 2))
            Dim startLane2 As Integer = ReturnInteger(grd.Sheets(0).GetText(1, 2))
            Dim startLane3 As Integer = ReturnInteger(grd.Sheets(0).GetText(2, 2))
            Dim startLane4 As Integer = ReturnInteger(grd.Sheets(0).GetText(3, 2))
            Dim startLane5 As Integer = ReturnInteger(grd.Sheets(0).GetText(4, 2))
            Dim startLane6 As Integer = ReturnInteger(grd.Sheets(0).GetText(5, 2))

            Dim endLane1 As Integer = ReturnInteger(grd.Sheets(0).GetText(0, 3))
            Dim endLane2 As Integer = ReturnInteger(grd.Sheets(0).GetText(1, 3))
            Dim endLane3 As Integer = ReturnInteger(grd.Sheets(0).GetText(2, 3))
            Dim endLane4 As Integer = ReturnInteger(grd.Sheets(0).GetText(3, 3))
            Dim endLane5 As Integer = ReturnInteger(grd.Sheets(0).GetText(4, 3))
            Dim endLane6 As Integer = ReturnInteger(grd.Sheets(0).GetText(5, 3))

            ' AM2 starts one lane after AM1 ends, so an AM1 end of 4 gives an AM2 start of 5. If
            ' AM1 already reaches the last lane, AM2 and AM3 are emptied.
            If endLane1 <> LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(1, 2, endLane1 + 1)
            ElseIf endLane1 = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(1, 2, "")
                grd.Sheets(0).SetText(1, 3, "")
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")
            End If

            ' AM2 decides AM3. An end below AM2's start is raised to the last lane and AM3 is
            ' cleared. An end at the last lane, or equal to the start, leaves AM3 empty. Otherwise
            ' AM3 covers the rest, so AM2 ending at 8 of 12 lanes gives AM3 lanes 9 to 12.
            If endLane2 < startLane2 Then
                grd.Sheets(0).SetText(1, 3, LanesSetInBRADATIX)
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")
            ElseIf endLane2 = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")
            ElseIf endLane2 > startLane2 And endLane2 <> LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(2, 2, endLane2 + 1)
                grd.Sheets(0).SetText(2, 3, LanesSetInBRADATIX)
            ElseIf endLane2 = startLane2 Then
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")
            End If

            ' The PM rows follow the same rule: PM2 starts one lane after PM1 ends, unless PM1
            ' reaches the last lane.
            If endLane4 <> LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(4, 2, endLane4 + 1)
            ElseIf endLane4 = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(4, 2, "")
                grd.Sheets(0).SetText(4, 3, "")
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            End If

            ' PM2 decides PM3 the same way AM2 decides AM3, except that the equal-start test is
            ' checked before the last-lane test.
            If endLane5 < startLane5 Then
                grd.Sheets(0).SetText(4, 3, LanesSetInBRADATIX)
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            ElseIf endLane5 = startLane5 Then
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            ElseIf endLane5 = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            ElseIf endLane5 > startLane5 And endLane5 <> LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(5, 2, endLane5 + 1)
                grd.Sheets(0).SetText(5, 3, LanesSetInBRADATIX)
            End If
        Next
        IsValidating = False
    End Sub

    ''' <summary>
    ''' Loads the selected row into the edit controls and requests that program's name block from
    ''' the PLC. An empty program cell makes the Integer conversion throw, and the Catch absorbs it.
    ''' </summary>
    Private Sub grd_SelectionChanged(sender As Object, e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grd.SelectionChanged
        Try
            r = grd.Sheets(0).ActiveRowIndex
            lblTime.Text = grd.Sheets(0).GetText(r, 0)
            cboProgram.Text = grd.Sheets(0).GetText(r, 1)
            lblProgramNumber.Text = cboProgram.Text
            cboEnd.Text = grd.Sheets(0).GetText(r, 3)
            lblEndLaneNumber.Text = cboEnd.Text
            If Not IsNothing(mOmron) Then
                ReadPatternName(cboProgram.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the edit panel to its idle state: both value boxes cleared, disabled and light
    ''' yellow, plus and minus disabled, and the grid selection cleared.
    ''' </summary>
    Private Sub DisableEditLabels()
        lblPatternName.Text = ""
        lblTime.Text = ""
        lblProgramNumber.Text = ""
        lblProgramNumber.Enabled = False
        lblProgramNumber.BackColor = Color.LightYellow
        lblEndLaneNumber.Text = ""
        lblEndLaneNumber.Enabled = False
        lblEndLaneNumber.BackColor = Color.LightYellow

        btnMinus1.Enabled = False
        btnPlus1.Enabled = False
        grd.Sheets(0).ClearSelection()
        btnSend.Enabled = True
        grd.Enabled = True
    End Sub

    ''' <summary>
    ''' Rebuilds the six AutoPS rows from the six program words: values(0..2) go to AM1 to AM3 and
    ''' values(3..5) to PM1 to PM3. Start 1 and End 4 are placeholders that ReadAndPostStartEndLanes
    ''' overwrites with the next reply.
    ''' </summary>
    Private Sub ReadAndPostPrograms(ByVal values() As Integer)
        ' Clears every table in the set, so a repeated read does not append a second set of rows.
        ds.Clear()
        ' Exceptions, such as those from a reply with fewer than six values, are swallowed and
        ' leave only the rows added before the failure.
        Try
            For index As Integer = 1 To 3
                Dim dr As DataRow
                dr = ds.Tables("AutoPS").NewRow()
                dr("Time") = "AM" & index
                dr("Program") = values(index - 1).ToString()
                dr("Start") = 1
                dr("End") = 4
                ds.Tables("AutoPS").Rows.Add(dr)
            Next
            For index2 As Integer = 4 To 6
                Dim dr2 As DataRow
                dr2 = ds.Tables("AutoPS").NewRow()
                ' & binds more loosely than -, so index2 = 4 gives "PM" & 1, which is "PM1".
                dr2("Time") = "PM" & index2 - 3
                dr2("Program") = values(index2 - 1).ToString()
                dr2("Start") = 1
                dr2("End") = 4
                ds.Tables("AutoPS").Rows.Add(dr2)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs the six rows created by ReadAndPostPrograms; the read chain requests programs first to
    ''' provide them. values holds start,end pairs: row i takes values(2i) and values(2i+1), so
    ''' values(4) and values(5) become AM3's start and end.
    ''' </summary>
    Private Sub ReadAndPostStartEndLanes(ByVal values() As Integer)
        ds.Tables("AutoPS").Rows(0)(2) = values(0)
        ds.Tables("AutoPS").Rows(0)(3) = values(1)
        ds.Tables("AutoPS").Rows(1)(2) = values(2)
        ds.Tables("AutoPS").Rows(1)(3) = values(3)
        ds.Tables("AutoPS").Rows(2)(2) = values(4)
        ds.Tables("AutoPS").Rows(2)(3) = values(5)
        ds.Tables("AutoPS").Rows(3)(2) = values(6)
        ds.Tables("AutoPS").Rows(3)(3) = values(7)
        ds.Tables("AutoPS").Rows(4)(2) = values(8)
        ds.Tables("AutoPS").Rows(4)(3) = values(9)
        ds.Tables("AutoPS").Rows(5)(2) = values(10)
        ds.Tables("AutoPS").Rows(5)(3) = values(11)


        ' 200 marks an unused row in PLC memory. GetStartEndLaneValues writes the same value for
        ' an empty cell, so here it is shown as blank.
        For i As Integer = 0 To 5
            If CInt(ds.Tables("AutoPS").Rows(i)(2)) = 200 Then
                ds.Tables("AutoPS").Rows(i)(2) = ""
            End If

            If CInt(ds.Tables("AutoPS").Rows(i)(3)) = 200 Then
                ds.Tables("AutoPS").Rows(i)(3) = ""
            End If
        Next
        ' Rebinding runs through Me.Invoke on the form's UI thread.
        Me.Invoke(mSetGridDatasource)
    End Sub

    ''' <summary>
    ''' Highlights the label at position DayIndex in btn and resets the others.
    ''' </summary>
    Private Sub ChangeButtonColor(ByVal DayIndex As Integer)
        Dim i As Integer = 0
        For Each b As LabelControl In btn
            If i = DayIndex Then
                b.BackColor = Color.Lime
                b.ForeColor = Color.Black
            Else
                b.BackColor = Color.Transparent
                b.ForeColor = Color.White
            End If
            i += 1
        Next
    End Sub

    Private Function CheckCnn() As Boolean
        Try
            Return True
        Catch ex As Exception
            lblConnectionStatus.Text = "Disconnected Mode"
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Requests three words at D16100; the first branch of mOmron_DataReceived handles the reply.
    ''' </summary>
    Private Sub ReadThoughtware()
        mOmron.ReadAny("D16100", 3)
    End Sub

    ''' <summary>
    ''' AsyncMode is on, so ReadThoughtware returns before the controller answers. Messages are
    ''' processed for 350 ms, so that mOmron_DataReceived can set PLC_MatchesBradatix from the reply.
    ''' </summary>
    Private Function PLC_Matches_Bradatix() As Boolean
        'to check and compare the PLC version of the lane machine to the PLC version set in BRADATIX prior to reading and writing
        PLC_MatchesBradatix = False
        ReadThoughtware()
        Dim sw As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew() 'Give the PLC time to reply
        Do While sw.ElapsedMilliseconds < 350
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        ' If the reply arrives later than 350 ms, or not at all, the flag is still False and the
        ' check fails.
        If PLC_MatchesBradatix Then
            Return True
        End If
        Return False
    End Function

#Region "Read"

    ''' <summary>
    ''' Runs the version check first, then starts the read chain.
    ''' </summary>
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        If Not PLC_Matches_Bradatix() Then
            Common.doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
            Exit Sub
        End If
        ReadPlanner()
    End Sub

    ''' <summary>
    ''' Needs a selected day and a confirmed prompt, where any answer other than No proceeds. Data()
    ''' provides a fresh table, and the lane-count request then starts the chain that
    ''' SevenDayPlanner_AfterReadDone continues.
    ''' </summary>
    Private Sub ReadPlanner()
        If mDay = -1 Then Exit Sub
        If Common.DoQuestionBalloon("Read " & Me.Header.Title, "OK") <> DialogResult.No Then
            Data()
            mOmron.ReadAny("D23304")
            pnHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each reply triggers the next request for the selected day: lane count, then the six program
    ''' words, then the twelve start/end words, then a success balloon. Program blocks start at
    ''' D24251 and step 6 per day, and lane blocks start at D24061 and step 12, so Wednesday (2)
    ''' reads D24263 and D24085.
    ''' </summary>
    Private Sub SevenDayPlanner_AfterReadDone(Initial As String) Handles Me.AfterReadDone 'This will get the next value 
        Dim SendCommand As String
        Select Case mDay
            ' With no day selected, only the lane-count reply is handled here, and a mismatch is
            ' reported.
            Case -1
                Select Case Initial
                    Case "D23304" 'Lanes address
                        If Not LaneCountMatches Then
                            Common.doBalloon("Lane set in Bradatix and Lanes set in Lane Machine do not Match, or Bradatix is not connected to Lane machine.", 5)
                            Exit Sub
                        End If
                End Select
            Case 0
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24251"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24251"
                        SendCommand = "D24061"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24061"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
            Case 1
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24257"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24257"
                        SendCommand = "D24073"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24073"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
            Case 2
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24263"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24263"
                        SendCommand = "D24085"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24085"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
            Case 3
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24269"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24269"
                        SendCommand = "D24097"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24097"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
            Case 4
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24275"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24275"
                        SendCommand = "D24109"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24109"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
            Case 5
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24281"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24281"
                        SendCommand = "D24121"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24121"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
            Case 6
                Select Case Initial
                    Case "D23304"
                        SendCommand = "D24287"
                        mOmron.ReadAny(SendCommand, 6)
                        Exit Sub
                    Case "D24287"
                        SendCommand = "D24133"
                        mOmron.ReadAny(SendCommand, 12)
                        Exit Sub
                    Case "D24133"
                        Common.doBalloon("Read Successful", 4)
                        Exit Sub
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Converts the reply strings to integers and routes them by address. The lane-count reply sets
    ''' LaneCountMatches, the program block fills the table rows, and the lane block fills Start and
    ''' End and rebinds the grid.
    ''' </summary>
    Private Sub p7DayPlanner_ReadDone(Initial As String, Values() As String) Handles Me.ReadDone
        ' x has one element per received string. The implicit String-to-Integer conversion throws
        ' on non-numeric text.
        Dim x(Values.Count - 1) As Integer
        For index As Integer = 0 To x.Length - 1
            x(index) = Values(index)
        Next
        Select Case mDay
            Case -1
                Select Case Initial
                    Case "D23304"
                        ' The reported lane count must equal the configured one; a match also
                        ' clears the status label.
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                End Select
            Case 0
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24251"
                        ReadAndPostPrograms(x)
                    Case "D24061"
                        ReadAndPostStartEndLanes(x)
                End Select
            Case 1
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24257"
                        ReadAndPostPrograms(x)
                    Case "D24073"
                        ReadAndPostStartEndLanes(x)
                End Select
            Case 2
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24263"
                        ReadAndPostPrograms(x)
                    Case "D24085"
                        ReadAndPostStartEndLanes(x)
                End Select
            Case 3
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24269"
                        ReadAndPostPrograms(x)
                    Case "D24097"
                        ReadAndPostStartEndLanes(x)
                End Select
            Case 4
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24275"
                        ReadAndPostPrograms(x)
                    Case "D24109"
                        ReadAndPostStartEndLanes(x)
                End Select
            Case 5
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24281"
                        ReadAndPostPrograms(x)
                    Case "D24121"
                        ReadAndPostStartEndLanes(x)
                End Select
            Case 6
                Select Case Initial
                    Case "D23304"
                        If LanesSetInBRADATIX <> x(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                        End If
                    Case "D24287"
                        ReadAndPostPrograms(x)
                    Case "D24133"
                        ReadAndPostStartEndLanes(x)
                End Select
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Enables or disables the day labels, the grid and Send together.
    ''' </summary>
    Private Sub ControleEnabled(ByVal enabled As Boolean)
        btnMonday.Enabled = enabled
        btnTuesday.Enabled = enabled
        btnWednesday.Enabled = enabled
        btnThursday.Enabled = enabled
        btnFriday.Enabled = enabled
        btnSaturday.Enabled = enabled
        btnSunday.Enabled = enabled
        grd.Enabled = enabled
        btnSend.Enabled = enabled
    End Sub

#Region " DataReceived Processing "

    ''' <summary>
    ''' A communication error from the driver changes the status label.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        lblConnectionStatus.Text = "Disconnected Mode"
    End Sub

    ''' <summary>
    ''' Version replies (D16100) are compared here and go no further: the three words are turned
    ''' into text with HexToString, joined, and compared with the machine version for
    ''' My.Settings.MT. All other replies are copied into a String array and passed to
    ''' ProcessReading.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
        If e.PlcAddress = "D16100" Then
            PLC_MatchesBradatix = String.Compare(HexToString(e.Values(0)) & HexToString(e.Values(1)) & HexToString(e.Values(2)), MachineFunctions.EnumToMachineVersion(My.Settings.MT)) = 0
            Exit Sub
        End If
        Dim values(e.Values.Count) As String
        For index As Integer = 0 To e.Values.Count - 1
            values(index) = e.Values(index)
        Next
        ProcessReading(e.PlcAddress, values)
    End Sub

    ''' <summary>
    ''' AfterReadDone sends the next request, so ReadDone runs first to store the current values. A
    ''' 50 ms pause on the calling thread separates the two.
    ''' </summary>
    Private Sub ProcessReading(ByVal Initial As String, ByVal Values() As String)
        RaiseEvent ReadDone(Initial, Values)
        Thread.Sleep(50)
        RaiseEvent AfterReadDone(Initial)
    End Sub

#End Region

#Region "Send"

    ''' <summary>
    ''' Single-day send of mDay. arrDays is cleared so that AfterWriteDone reports one day instead
    ''' of continuing a list. LaneCountMatches is set only by a read, so a read must have succeeded
    ''' first.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If Not PLC_Matches_Bradatix() Then
            Common.doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
            Exit Sub
        End If

        If Common.DoQuestionBalloon("Send  SEVEN DAY PLANNER?", "OK") <> DialogResult.No Then
            arrDays.Clear()
            If LaneCountMatches = False Then
                Common.doBalloon("Lane set in Bradatix and Lanes set in Lane Machine do not Match, or Bradatix is not connected to Lane machine.", 5)
                Exit Sub
            End If
            ' Errors rethrown by WriteValuesToPLC end up here and mark the link as disconnected.
            Try
                WriteValuesToPLC(mDay)
            Catch ex As Exception
                lblConnectionStatus.Text = "Disconnected Mode"
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The default of 1 is overwritten by each row's program cell. Text that cannot convert to
    ''' Integer throws, and the exception travels up through WriteValuesToPLC.
    ''' </summary>
    Private Sub GetProgramsFromGrid()
        For i As Integer = 0 To 5 ' Sets all program values for default to 1
            arrPrograms(i) = 1
        Next

        For i As Integer = 0 To 5
            arrPrograms(i) = grd.Sheets(0).GetText(i, 1)
        Next
    End Sub

    ''' <summary>
    ''' Interleaves the grid into start,end pairs: row k's start goes to index 2k and its end to
    ''' 2k+1. For example, AM2 from 5 to 8 gives arrStartEndLanes(2) = 5 and (3) = 8. Empty cells
    ''' become 200, the unused marker that ReadAndPostStartEndLanes turns back into blanks.
    ''' </summary>
    Private Sub GetStartEndLaneValues()
        Dim rowCount As Integer = 0
        For i As Integer = 0 To 11 Step 2
            If grd.Sheets(0).GetText(rowCount, 2) = "" Then
                arrStartEndLanes(i) = 200
            Else
                arrStartEndLanes(i) = grd.Sheets(0).GetText(rowCount, 2)
            End If
            rowCount = rowCount + 1
        Next

        rowCount = 0
        ' i runs 1, 3, 5, 7, 9, 11, one index for each of the six end lanes.
        For i As Integer = 1 To 12 Step 2
            If grd.Sheets(0).GetText(rowCount, 3) = "" Then
                arrStartEndLanes(i) = 200
            Else
                arrStartEndLanes(i) = grd.Sheets(0).GetText(rowCount, 3)
            End If
            rowCount = rowCount + 1
        Next
    End Sub

    ''' <summary>
    ''' Sends the current grid to every day picked in SelectDays. The picked list replaces arrDays
    ''' and DayInc restarts at 0. Writing the first day starts a sequence that AfterWriteDone
    ''' continues, and an empty selection sends nothing.
    ''' </summary>
    Private Sub btnSendAllDays_Click(sender As Object, e As EventArgs) Handles btnSendAllDays.Click
        If Not PLC_Matches_Bradatix() Then
            Common.doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
            Exit Sub
        End If
        If LaneCountMatches = False Then
            Common.doBalloon("Lane set in Bradatix and Lanes set in Lane Machine do not Match, or Bradatix is not connected to Lane machine.", 5)
            Exit Sub
        End If
        Dim frmSelectDays As New SelectDays
        frmSelectDays.ShowDialog()
        If frmSelectDays.arrDays.Count = 0 Then
            Exit Sub
        Else
            arrDays.Clear()
            arrDays = frmSelectDays.arrDays
            DayInc = 0
            ' Rebuilds the driver if it was disposed.
            InitializeOmron()
            Try
                WriteValuesToPLC(arrDays(0))
            Catch ex As Exception
                lblConnectionStatus.Text = "Disconnected Mode"
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes one day. It validates the grid, collects programs and lanes, writes the six programs
    ''' to that day's block, then raises AfterWriteDone. That handler runs synchronously and writes
    ''' the lanes and any further days before this call returns. A day outside 0 to 6, such as -1,
    ''' matches no case and writes nothing. Exceptions are rethrown to the caller.
    ''' </summary>
    Private Sub WriteValuesToPLC(ByVal DayToSend As Integer)
        ValidateSettings()
        GetProgramsFromGrid() 'get programs from grid
        GetStartEndLaneValues() 'get start and end lane values for all AM and PM rows
        Try


            Dim stringArrProgs(arrPrograms.Length - 1) As String
            For i As Integer = 0 To stringArrProgs.Length - 1
                stringArrProgs(i) = arrPrograms(i).ToString()
            Next 'converts Integer array for Programs to String array for Programs since PLC is Assci format.

            ' The day's program block is D24251 plus 6 per day, so Friday (4) is D24275.
            Select Case DayToSend
                Case 0
                    Dim WriteAdr As New OmronPlcAddress("D24251", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24251")
                Case 1
                    Dim WriteAdr As New OmronPlcAddress("D24257", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24257")
                Case 2
                    Dim WriteAdr As New OmronPlcAddress("D24263", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24263")
                Case 3
                    Dim WriteAdr As New OmronPlcAddress("D24269", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24269")
                Case 4
                    Dim WriteAdr As New OmronPlcAddress("D24275", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24275")
                Case 5
                    Dim WriteAdr As New OmronPlcAddress("D24281", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24281")
                Case 6
                    Dim WriteAdr As New OmronPlcAddress("D24287", stringArrProgs.Length)
                    mOmron.WriteData(WriteAdr, stringArrProgs)
                    RaiseEvent AfterWriteDone("D24287")
            End Select

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes the twelve start/end values to the lane block that pairs with the program block just
    ''' written: D24061 plus 12 per day, so D24275 pairs with D24109. It then finishes a single-day
    ''' send or moves on to the next selected day.
    ''' </summary>
    Private Sub p7DayPlanner_AfterWriteDone(initial As String) Handles Me.AfterWriteDone
        Try
            Dim stringArrStartEnd(arrStartEndLanes.Length - 1) As String
            For i As Integer = 0 To stringArrStartEnd.Length - 1
                stringArrStartEnd(i) = arrStartEndLanes(i).ToString()
            Next

            Select Case initial
                Case "D24251" 'First write address for start and end lanes
                    Dim WriteAdr2 As New OmronPlcAddress("D24061", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
                Case "D24257"
                    Dim WriteAdr2 As New OmronPlcAddress("D24073", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
                Case "D24263"
                    Dim WriteAdr2 As New OmronPlcAddress("D24085", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
                Case "D24269"
                    Dim WriteAdr2 As New OmronPlcAddress("D24097", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
                Case "D24275"
                    Dim WriteAdr2 As New OmronPlcAddress("D24109", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
                Case "D24281"
                    Dim WriteAdr2 As New OmronPlcAddress("D24121", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
                Case "D24287"
                    Dim WriteAdr2 As New OmronPlcAddress("D24133", stringArrStartEnd.Length)
                    mOmron.WriteData(WriteAdr2, stringArrStartEnd)
            End Select

            If arrDays.Count = 0 Then 'No Days selected from the Select Days selection box otherwise triggered to Load other days in array  collection
                lblConnectionStatus.Text = "" 'Clear connection status
                Common.doBalloon(GetDay(mDay) & " Updated", 4)
            Else
                DayInc += 1 'increment array of days
                If DayInc = arrDays.Count Then 'The number of days that need to be written
                    lblConnectionStatus.Text = "" 'Clear connection status
                    ' The balloon lists the written days in the order they were selected.
                    Select Case DayInc
                        Case 1
                            Common.doBalloon(GetDay(arrDays(0)) & " Updated", 4)
                        Case 2
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & " Updated", 4)
                        Case 3
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & "," & GetDay(arrDays(2)) & " Updated", 4)
                        Case 4
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & "," & GetDay(arrDays(2)) & "," & GetDay(arrDays(3)) & " Updated", 4)
                        Case 5
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & "," & GetDay(arrDays(2)) & "," & GetDay(arrDays(3)) & "," & GetDay(arrDays(4)) & " Updated", 4)
                        Case 6
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & "," & GetDay(arrDays(2)) & "," & GetDay(arrDays(3)) & "," & GetDay(arrDays(4)) & "," & GetDay(arrDays(5)) & " Updated", 4)
                        Case 7
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & "," & GetDay(arrDays(2)) & "," & GetDay(arrDays(3)) & "," & GetDay(arrDays(4)) & "," & GetDay(arrDays(5)) & "," & GetDay(arrDays(6)) & " Updated", 4)
                        Case 8
                            Common.doBalloon(GetDay(arrDays(0)) & "," & GetDay(arrDays(1)) & GetDay(arrDays(2)) & "," & GetDay(arrDays(3)) & "," & GetDay(arrDays(4)) & "," & GetDay(arrDays(5)) & "," & GetDay(arrDays(6)) & "," & GetDay(arrDays(7)) & " Updated", 6)
                    End Select
                Else
                    ' Recurses: WriteValuesToPLC raises AfterWriteDone again. With arrDays {0, 4}
                    ' the order is Monday programs, Monday lanes, DayInc 1, Friday programs,
                    ' Friday lanes, then DayInc 2 equals the count and the balloon shows "Mon,Fri
                    ' Updated". Every selected day receives the same grid values.
                    WriteValuesToPLC(arrDays(DayInc))
                End If
            End If

        Catch ex As Exception
            lblConnectionStatus.Text = "Disconnected Mode"
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Lime marks which value the plus and minus buttons change; those handlers test BackColor to
    ''' decide.
    ''' </summary>
    Private Sub lblProgramNumber_Click(sender As Object, e As EventArgs) Handles lblProgramNumber.Click
        lblProgramNumber.BackColor = Color.Lime
        lblEndLaneNumber.BackColor = Color.LightYellow
        btnPlus1.Enabled = True
        btnMinus1.Enabled = True
    End Sub

    Private Sub lblEndLaneNumber_Click(sender As Object, e As EventArgs) Handles lblEndLaneNumber.Click
        lblProgramNumber.BackColor = Color.LightYellow
        lblEndLaneNumber.BackColor = Color.Lime
        btnPlus1.Enabled = True
        btnMinus1.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets mDay, highlights the label, and names the day in the title that ReadPlanner shows in
    ''' its confirmation prompt. The other day labels do the same for their own index.
    ''' </summary>
    Private Sub btnMonday_Click(sender As Object, e As EventArgs) Handles btnMonday.Click
        mDay = 0
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER MONDAY"
        btnOpen.Text = "Open Monday"
        btnSave.Text = "Save Monday"
    End Sub

    Private Sub btnTuesday_Click(sender As Object, e As EventArgs) Handles btnTuesday.Click
        mDay = 1
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER TUESDAY"
        btnOpen.Text = "Open Tuesday"
        btnSave.Text = "Save Tuesday"
    End Sub

    Private Sub btnWednesday_Click(sender As Object, e As EventArgs) Handles btnWednesday.Click
        mDay = 2
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER WEDNESDAY"
        btnOpen.Text = "Open Wednesday"
        btnSave.Text = "Save Wednesday"

    End Sub

    Private Sub btnThursday_Click(sender As Object, e As EventArgs) Handles btnThursday.Click
        mDay = 3
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER THURSDAY"
        btnOpen.Text = "Open Thursday"
        btnSave.Text = "Save Thursday"

    End Sub

    Private Sub btnFriday_Click(sender As Object, e As EventArgs) Handles btnFriday.Click
        mDay = 4
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER FRIDAY"
        btnOpen.Text = "Open Friday"
        btnSave.Text = "Save Friday"

    End Sub

    Private Sub btnSaturday_Click(sender As Object, e As EventArgs) Handles btnSaturday.Click
        mDay = 5
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER SATURDAY"
        btnOpen.Text = "Open Saturday"
        btnSave.Text = "Save Saturday"

    End Sub

    Private Sub btnSunday_Click(sender As Object, e As EventArgs) Handles btnSunday.Click
        mDay = 6
        ChangeButtonColor(mDay)
        Me.Header.Title = "SEVEN DAY PLANNER SUNDAY"
        btnOpen.Text = "Open Sunday"
        btnSave.Text = "Save Sunday"
    End Sub

    ''' <summary>
    ''' Steps the lime-marked value down by one entry and writes it back to row r of the grid.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        If grd.Sheets.Item(0).GetText(r, 3) = "" Then Exit Sub 'if start lane group has not been filled, exit.
        If lblProgramNumber.BackColor = Color.Lime Then 'If 1 box is selected(by color) decrement the program
            ' Stops at the first list entry, program 1.
            If cboProgram.SelectedIndex <= 0 Then
                Exit Sub
            End If
            Dim ProgVal As Integer = cboProgram.Text
            ProgVal = ProgVal - 1
            cboProgram.Text = ProgVal.ToString
            lblProgramNumber.Text = ProgVal.ToString
            Try
                grd.Sheets(0).SetText(r, 1, cboProgram.Text)
                ' Renews the pattern-name request for the new program number.
                Dim DM As Integer = CInt(grd.Sheets.Item(0).GetText(r, 1))
                If Not IsNothing(mOmron) Then
                    ReadPatternName(DM)
                End If
            Catch ex As Exception

            End Try
        End If

        If lblEndLaneNumber.BackColor = Color.Lime Then 'If other box is selected (by color) decrement the end lane
            If cboEnd.SelectedIndex = 0 Then
                Exit Sub
            End If

            ' Moves one entry down cboEnd, which is one even lane: with 12 lanes, index 3 (8)
            ' becomes index 2 (6). The new end then goes through ValidateSettings so that the
            ' starts of the following rows follow it.
            Dim LaneVal As Integer = cboEnd.SelectedIndex
            LaneVal = LaneVal - 1
            cboEnd.SelectedIndex = LaneVal
            lblEndLaneNumber.Text = cboEnd.Text
            Try
                grd.Sheets.Item(0).SetText(r, 3, cboEnd.Text)
                ValidateSettings()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like btnMinus1_Click but steps up; the program stops at 30 and the end lane at the
    ''' last even lane in cboEnd.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click

        If grd.Sheets.Item(0).GetText(r, 3) = "" Then Exit Sub 'if start lane group has not been filled, exit.
        If lblProgramNumber.BackColor = Color.Lime Then 'If 1 box is selected(by color) increment the program
            If cboProgram.SelectedIndex = cboProgram.Items.Count - 1 Then
                Exit Sub
            End If
            Dim ProgVal As Integer = Val(cboProgram.Text) 'a row without a program (0) shows none, so it goes to 1
            ProgVal = ProgVal + 1
            cboProgram.Text = ProgVal.ToString
            lblProgramNumber.Text = ProgVal.ToString
            Try
                grd.Sheets(0).SetText(r, 1, cboProgram.Text)
                Dim DM As Integer = CInt(grd.Sheets.Item(0).GetText(r, 1))
                If Not IsNothing(mOmron) Then
                    ReadPatternName(DM)
                End If
            Catch ex As Exception

            End Try
        End If
        If lblEndLaneNumber.BackColor = Color.Lime Then 'if other box is selected( by color) increment end lane
            If cboEnd.SelectedIndex = cboEnd.Items.Count - 1 Then
                Exit Sub
            End If
            Dim LaneVal As Integer = cboEnd.SelectedIndex
            LaneVal = LaneVal + 1
            cboEnd.SelectedIndex = LaneVal
            lblEndLaneNumber.Text = cboEnd.Text
            Try
                grd.Sheets.Item(0).SetText(r, 3, cboEnd.Text)
                ValidateSettings()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        pnHelp.Visible = True
    End Sub

    Private Sub btnCloseHelp_Click(sender As Object, e As EventArgs) Handles btnCloseHelp.Click
        pnHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the grid to PlannerFiles\Day\Day.xml for the selected day, in the folders Load
    ''' created; errors are reported in a balloon.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Select Case mDay
                Case -1
                    Common.doBalloon("No Day Displayed To Save", 4)
                    Exit Sub
                Case 0
                    grd.Save(Common.AppPath() & "PlannerFiles\Monday\" & "Monday" & ".xml", False)
                Case 1
                    grd.Save(Common.AppPath() & "PlannerFiles\Tuesday\" & "Tuesday" & ".xml", False)
                Case 2
                    grd.Save(Common.AppPath() & "PlannerFiles\Wednesday\" & "Wednesday" & ".xml", False)
                Case 3
                    grd.Save(Common.AppPath() & "PlannerFiles\Thursday\" & "Thursday" & ".xml", False)
                Case 4
                    grd.Save(Common.AppPath() & "PlannerFiles\Friday\" & "Friday" & ".xml", False)
                Case 5
                    grd.Save(Common.AppPath() & "PlannerFiles\Saturday\" & "Saturday" & ".xml", False)
                Case 6
                    grd.Save(Common.AppPath() & "PlannerFiles\Sunday\" & "Sunday" & ".xml", False)
            End Select
        Catch ex As Exception
            Common.doBalloon("Could Not Save " & GetDay(mDay) & ": " & ex.Message, 5)

        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected day's file into the grid. A file that cannot be opened ends the handler
    ''' with no message. After a successful open the column widths are applied again.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Select Case mDay
                Case -1
                    Common.doBalloon("Select a Day To Open", 4)
                    Exit Sub
                Case 0
                    grd.Open(Common.AppPath() & "PlannerFiles\Monday\" & "Monday" & ".xml")
                Case 1
                    grd.Open(Common.AppPath() & "PlannerFiles\Tuesday\" & "Tuesday" & ".xml")
                Case 2
                    grd.Open(Common.AppPath() & "PlannerFiles\Wednesday\" & "Wednesday" & ".xml")
                Case 3
                    grd.Open(Common.AppPath() & "PlannerFiles\Thursday\" & "Thursday" & ".xml")
                Case 4
                    grd.Open(Common.AppPath() & "PlannerFiles\Friday\" & "Friday" & ".xml")
                Case 5
                    grd.Open(Common.AppPath() & "PlannerFiles\Saturday\" & "Saturday" & ".xml")
                Case 6
                    grd.Open(Common.AppPath() & "PlannerFiles\Sunday\" & "Sunday" & ".xml")
            End Select
        Catch ex As Exception
            Exit Sub
        End Try

        Dim v As FarPoint.Win.Spread.SheetView
        v = grd.Sheets(0)
        v.Columns(0).Width = 50
        v.Columns(1).Width = 80
        v.Columns(2).Width = 100
        v.Columns(3).Width = 100
    End Sub

    ''' <summary>
    ''' Enlarges the hovered label's font: Open and Save to 16, the rest to 24. Every listed control
    ''' is cast to LabelControl.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnOpen.MouseEnter, btnSave.MouseEnter, btnPlus1.MouseEnter, btnMinus1.MouseEnter, btnRead.MouseEnter, btnSend.MouseEnter, btnSendAllDays.MouseEnter, btnHelp.MouseEnter, btnMonday.MouseEnter, btnTuesday.MouseEnter, btnWednesday.MouseEnter, btnThursday.MouseEnter, btnFriday.MouseEnter, btnSaturday.MouseEnter, btnSunday.MouseEnter
        Dim btn As LabelControl = sender
        Select Case btn.Name
            Case "btnOpen", "btnSave"
                btn.Font = HoverFont(btn.Font.FontFamily, 16)
            Case Else
                btn.Font = HoverFont(btn.Font.FontFamily, 24)
        End Select
    End Sub

    ''' <summary>
    ''' Restores the normal font sizes, 14 for Open and Save and 20 for the rest.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnOpen.MouseLeave, btnSave.MouseLeave, btnPlus1.MouseLeave, btnMinus1.MouseLeave, btnRead.MouseLeave, btnSend.MouseLeave, btnSendAllDays.MouseLeave, btnHelp.MouseLeave, btnMonday.MouseLeave, btnTuesday.MouseLeave, btnWednesday.MouseLeave, btnThursday.MouseLeave, btnFriday.MouseLeave, btnSaturday.MouseLeave, btnSunday.MouseLeave
        Dim btn As LabelControl = sender
        Select Case btn.Name
            Case "btnOpen", "btnSave"
                btn.Font = HoverFont(btn.Font.FontFamily, 14)
            Case Else
                btn.Font = HoverFont(btn.Font.FontFamily, 20)
        End Select
    End Sub

End Class
