' Edits one weekday of a seven-day schedule for a lane machine controller and moves it between a
' Spread grid and the controller. Each day has six rows, AM1 to AM3 and PM1 to PM3. Each row holds
' a program number picked from 1 to 30 and a start and end lane. All controller traffic goes
' through a PLCTC object and runs as chains driven by its completion events. A read first fetches
' the lane-count word at DM 23304, then the day's six program words, then its twelve lane words. A
' write sends the program words, and once that write completes it sends the lane words. The chosen
' day is kept in mDay, and LaneCountMatches gates every send and read continuation. Grids can also
' be saved to and opened from one XML file per weekday, and choosing a row reads that program's
' pattern name for display.
Imports System.IO
Imports System.Threading
Imports FarPoint.Win.Spread
Imports DevExpress.XtraEditors
Public Class p7DayPlanner2

    ''' <summary>
    ''' Leaves for the oil patterns page. ClosePort is inside a Try because mPLC is still Nothing
    ''' when no Read or Send has opened the port on this page, so the NullReferenceException is
    ''' swallowed and navigation still happens. Clearing the field means the next visit creates a
    ''' new PLCTC.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As System.EventArgs) Handles Header.BackRequest
        Try
            mPLC.ClosePort()
            mPLC = Nothing
        Catch ex As System.Exception
        End Try

        Thread.Sleep(250)
        mMain.LoadPage(mMain.States.OilPatterns, Me)
    End Sub
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        'If the user selects to close then we close
        CloseBradatix()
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

    ''' <summary>
    ''' Raised from the Load handler, so all first-time setup happens in
    ''' p7DayPlanner2_LoadCompleted.
    ''' </summary>
    Private Event LoadCompleted()
    ''' <summary>
    ''' Declared WithEvents so the ReadDone, AfterReadDone, AfterWriteDone and ReadError handlers
    ''' below are attached to it. It stays Nothing until btnRead_Click or btnSend_Click creates it,
    ''' and Header_BackRequest clears it again.
    ''' </summary>
    Dim WithEvents mPLC As PLCTC
    ''' <summary>
    ''' Port name and status are read from settings when the page is built and passed unchanged to
    ''' each new PLCTC.
    ''' </summary>
    Private PortName As String = My.Settings.Comm
    Private PortStatus As Integer = My.Settings.PortStatus
    ''' <summary>
    ''' Start address of the most recent pattern-name read. ReadDone recognizes the pattern reply
    ''' only by comparing the returned address with this value.
    ''' </summary>
    Dim mInitalDMToReadWrite As Integer
    ''' <summary>
    ''' Rebuilt by Data before each planner read; it holds the single AutoPS table the grid is bound
    ''' to.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Weekday being edited, from 0 for Monday to 6 for Sunday, set by the day buttons. -1 means no
    ''' day is chosen, in which case ReadPlanner does nothing and Save and Open only show a message.
    ''' </summary>
    Dim mDay As Integer = -1
    ''' <summary>
    ''' True while the reads in flight are pattern-name lookups, so AfterReadDone holds back the
    ''' Read Successful balloon. Read and Send set it back to False.
    ''' </summary>
    Dim JustReadingPattern As Boolean = False
    Dim PatternName As String = ""
    ''' <summary>
    ''' Delegate instances so grid work can be passed to Invoke.
    ''' </summary>
    Private mSetGridDatasource As New delSetGridDatasource(AddressOf SetGridDatasource)
    Private mSaveGrid As New delSaveGrid(AddressOf SaveGrid)
    ''' <summary>
    ''' Grid row last activated in grd_SelectionChanged; the plus and minus buttons edit this row.
    ''' </summary>
    Dim r As Integer

    Dim IsValidating As Boolean = False
    ''' <summary>
    ''' Lane count from settings. It bounds the end-lane list and ValidateSettings, and it must
    ''' equal the word read from DM 23304 before a read continues or a send runs.
    ''' </summary>
    Dim LanesSetInBRADATIX As Integer
    ''' <summary>
    ''' Six program numbers in grid row order, AM1 to PM3, filled by GetProgramsFromGrid and written
    ''' as one block.
    ''' </summary>
    Private arrPrograms(5) As Integer
    ''' <summary>
    ''' Twelve lane values, interleaved per row: the start goes to index 2*row and the end to
    ''' 2*row+1. A blank cell becomes 200.
    ''' </summary>
    Private arrStartEndLanes(11) As Integer

    Private Event AfterWriteDone(initial As String)
    ''' <summary>
    ''' Day buttons in Monday-to-Sunday order, so a position in this list equals the mDay value that
    ''' ChangeButtonColor receives.
    ''' </summary>
    Dim btn As New ArrayList
    ''' <summary>
    ''' Days chosen for Send To All Days. An empty list marks a single-day send, and AfterWriteDone
    ''' checks that to pick its completion message.
    ''' </summary>
    Dim arrDays As New ArrayList
    ''' <summary>
    ''' Position in arrDays of the day currently being written during Send To All Days.
    ''' </summary>
    Dim DayInc As Integer = 0
   
    ''' <summary>
    ''' Set only in ReadDone when the 23304 reply arrives. Both send buttons refuse to write while
    ''' it is False.
    ''' </summary>
    Dim LaneCountMatches As Boolean = False
    Dim PLC_MatchesBradatix As Boolean

    Private Delegate Sub delSaveGrid()
    Private Delegate Sub delSetGridDatasource()
    ''' <summary>
    ''' Matches the signature of mPLC.Write, so AfterWriteDone can start the lane write through a
    ''' delegate.
    ''' </summary>
    Private Delegate Sub delegateWriteDMBlock(type As PLCTC.MemoryType, Initial As String, Length As Integer, Values() As Integer)


    ''' <summary>
    ''' Maps a day index from 0 to 6 to the short name used in the Updated balloons. Any other value
    ''' leaves the result as Nothing, so the message is then just " Updated".
    ''' </summary>
    Private Function GetDay(curDay As Integer) As String
        Select Case curDay
            Case Is = 0
                GetDay = "Mon"
            Case Is = 1
                GetDay = "Tues"
            Case Is = 2
                GetDay = "Wed"
            Case Is = 3
                GetDay = "Thurs"
            Case Is = 4
                GetDay = "Fri"
            Case Is = 5
                GetDay = "Sat"
            Case Is = 6
                GetDay = "Sun"
        End Select

    End Function

    ''' <summary>
    ''' Runs once per load. If the lane setting cannot be read, the settings page is requested but
    ''' the rest of setup still runs here.
    ''' </summary>
    Private Sub p7DayPlanner2_LoadCompleted() Handles Me.LoadCompleted

        Try
            LanesSetInBRADATIX = My.Settings.Lanes
        Catch ex As Exception
            doBalloon("The number of Lanes has not been set. Enter the number of lanes in Bradatix Settings", 5)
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

        ' Program choices are 1 to 30; the first and last items are where the minus and plus
        ' buttons stop.
        For i = 1 To 30
            cboProgram.Items.Add(i)
        Next

        ' Only even end lanes are offered, from 2 up to the lane count. With 12 lanes the list is
        ' 2, 4, 6, 8, 10, 12; with 11 lanes it stops at 10.
        For j = 2 To LanesSetInBRADATIX Step 2
            cboEnd.Items.Add(j)
        Next


        ' Each weekday gets its own folder under PlannerFiles, matching the paths used by
        ' btnSave_Click and btnOpen_Click, so saving does not depend on the folder already
        ' existing.
        If Not Directory.Exists(AppPath() & "PlannerFiles\Monday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Monday")
        End If

        If Not Directory.Exists(AppPath() & "PlannerFiles\Tuesday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Tuesday")
        End If

        If Not Directory.Exists(AppPath() & "PlannerFiles\Wednesday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Wednesday")
        End If

        If Not Directory.Exists(AppPath() & "PlannerFiles\Thursday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Thursday")
        End If

        If Not Directory.Exists(AppPath() & "PlannerFiles\Friday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Friday")
        End If

        If Not Directory.Exists(AppPath() & "PlannerFiles\Saturday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Saturday")
        End If

        If Not Directory.Exists(AppPath() & "PlannerFiles\Sunday") Then
            Directory.CreateDirectory(AppPath() & "PlannerFiles\Sunday")
        End If

    End Sub

    Private Sub p7DayPlanner_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        RaiseEvent LoadCompleted()
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "This screen allows the supervisor to choose the specific conditioning programs to be used for each day of the week within each time period of the day.  It also allows the flexibility to change conditioning patterns up to a maximum of 3 times per operation across the center." & vbCr & vbCr & " The 'real time' clock in the machine's PC keeps track of the time of day and will run the program selected for that specific time period.  The time periods are not broken down by the hour, but rather are separated into two time categories, AM and PM." & vbCr & vbCr & "To use this screen:" & vbCr & "1. Tap Day to edit." & vbCr & "2. Tap on a row in the grid to edit Program and End  Lane." & vbCr & "3. Tap the light yellow box (Program or End Lane)." & vbCr & "4. Tap the + or - buttons to adjust" & vbCr & "5. Tap on Send or Send To All Lanes when done."
    End Sub
    ''' <summary>
    ''' Creates a fresh DataSet with the AutoPS table. Start and End are String columns so
    ''' ReadAndPostStartEndLanes can store a blank in place of 200. Program is Integer, so the text
    ''' that ReadAndPostPrograms assigns is converted on the way in.
    ''' </summary>
    Private Sub Data()
        ds = New DataSet()
        Dim dt As DataTable
        dt = ds.Tables.Add("AutoPS")
        dt.Columns.Add("Time", GetType(String))
        dt.Columns.Add("Program", GetType(Integer))
        dt.Columns.Add("Start", GetType(String))
        dt.Columns.Add("End", GetType(String))
    End Sub
    ''' <summary>
    ''' Requests the 20-word block for a program slot, starting at 15000 + (slot - 1) * 20, so slot
    ''' 3 gives 15040. Any error, including having no PLCTC yet, is ignored.
    ''' </summary>
    Private Sub ReadPatternName(slot As Integer)
        Try
            mInitalDMToReadWrite = 15000 + (slot - 1) * 20
            mPLC.Read(PLCTC.MemoryType.DM, mInitalDMToReadWrite.ToString, 20)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the AutoPS table and sets fixed column widths. ReadAndPostStartEndLanes
    ''' reaches it through Invoke.
    ''' </summary>
    Private Sub SetGridDatasource()
        grd.DataSource = ds.Tables("AutoPS")
        Dim sheet As SheetView = grd.Sheets(0)
        sheet.Columns(0).Width = 50.0F
        sheet.Columns(1).Width = 80.0F
        sheet.Columns(2).Width = 100.0F
        sheet.Columns(3).Width = 100.0F
    End Sub

    ''' <summary>
    ''' Saves the grid in the application path under the day index, for example 2.xml for Wednesday.
    ''' </summary>
    Private Sub SaveGrid()
        grd.Save(AppPath() & mDay & ".xml", False)
    End Sub

    ''' <summary>
    ''' Marks the reads that follow a row click as pattern lookups. The edit labels are enabled only
    ''' once the grid holds data, which is tested through the first Time cell.
    ''' </summary>
    Private Sub grd_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles grd.CellClick

        JustReadingPattern = True
        If grd.Sheets(0).GetText(0, 0) <> "" Then
            lblProgramNumber.Enabled = True
            lblEndLaneNumber.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A blank cell counts as 0. Any other text is converted to Integer implicitly, so non-numeric
    ''' text throws.
    ''' </summary>
    Private Function ReturnInteger(value As String) As Integer
        'check if value is blank
        If value = "" Then
            Return 0
        Else
            Return value
        End If
    End Function
    ''' <summary>
    ''' Chains the start/end lanes so each AM and PM half covers lanes 1 to LanesSetInBRADATIX in up to
    ''' three rows. Rows 0 to 2 are AM1 to AM3 and rows 3 to 5 are PM1 to PM3. Blank cells count as
    ''' 0.
    ''' </summary>
    Private Sub ValidateSettings()
        IsValidating = True
        ' Two passes are needed because the first pass may write a new start into row 1 or row 4,
        ' and only the second pass reads it back. Example with 12 lanes, AM1 ending at 4 and AM2
        ' blank: pass one sets AM2's start to 5 and, seeing end 0 equal to start 0, blanks AM3.
        ' Pass two sees AM2's end 0 below its start 5, so it sets the end to 12 and blanks AM3,
        ' giving 1-4 and 5-12.
        For p = 1 To 2
            Dim s_M As Integer = ReturnInteger(grd.Sheets(0).GetText(0, 2))
            Dim s_Tues As Integer = ReturnInteger(grd.Sheets(0).GetText(1, 2))
            Dim s_Wed As Integer = ReturnInteger(grd.Sheets(0).GetText(2, 2))
            Dim s_Thurs As Integer = ReturnInteger(grd.Sheets(0).GetText(3, 2))
            Dim s_Fri As Integer = ReturnInteger(grd.Sheets(0).GetText(4, 2))
            Dim s_Sat As Integer = ReturnInteger(grd.Sheets(0).GetText(5, 2))

            Dim e_M As Integer = ReturnInteger(grd.Sheets(0).GetText(0, 3))
            Dim e_Tues As Integer = ReturnInteger(grd.Sheets(0).GetText(1, 3))
            Dim e_Wed As Integer = ReturnInteger(grd.Sheets(0).GetText(2, 3))
            Dim e_Thurs As Integer = ReturnInteger(grd.Sheets(0).GetText(3, 3))
            Dim e_Fri As Integer = ReturnInteger(grd.Sheets(0).GetText(4, 3))
            Dim e_Sat As Integer = ReturnInteger(grd.Sheets(0).GetText(5, 3))


            ' Row 0 is AM1. Unless it ends on the last lane, row 1 starts on the next lane. If it
            ' does end there, rows 1 and 2 are emptied because AM1 already covers every lane.
            If e_M <> LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(1, 2, e_M + 1)
            ElseIf e_M = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(1, 2, "")
                grd.Sheets(0).SetText(1, 3, "")
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")

            End If

            'if the end lane is less than the start change end lane to maxNoLanes
            If e_Tues < s_Tues Then
                grd.Sheets(0).SetText(1, 3, LanesSetInBRADATIX)
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")
            ElseIf e_Tues = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")
            ElseIf (e_Tues > s_Tues And e_Tues <> LanesSetInBRADATIX) Then
                grd.Sheets(0).SetText(2, 2, e_Tues + 1)
                grd.Sheets(0).SetText(2, 3, LanesSetInBRADATIX)
            ElseIf e_Tues = s_Tues Then
                grd.Sheets(0).SetText(2, 2, "")
                grd.Sheets(0).SetText(2, 3, "")

            End If

            ' The PM rows follow the same rules: row 3's end sets row 4's start, and row 4's end
            ' decides row 5.
            If e_Thurs <> LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(4, 2, e_Thurs + 1)
            ElseIf e_Thurs = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(4, 2, "")
                grd.Sheets(0).SetText(4, 3, "")
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            End If

            ' For row 4 the equal-start test comes before the last-lane test. Both empty row 5, so
            ' an end that meets both conditions gives the same result either way.
            If e_Fri < s_Fri Then
                grd.Sheets(0).SetText(4, 3, LanesSetInBRADATIX)
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            ElseIf e_Fri = s_Fri Then
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            ElseIf e_Fri = LanesSetInBRADATIX Then
                grd.Sheets(0).SetText(5, 2, "")
                grd.Sheets(0).SetText(5, 3, "")
            ElseIf (e_Fri > s_Fri And e_Fri <> LanesSetInBRADATIX) Then
                grd.Sheets(0).SetText(5, 2, e_Fri + 1)
                grd.Sheets(0).SetText(5, 3, LanesSetInBRADATIX)
            End If
        Next
        IsValidating = False
    End Sub

    ''' <summary>
    ''' Copies the activated row into the time label, combo boxes and edit labels, then reads that
    ''' program's pattern name. A blank Program cell makes the integer conversion for
    ''' ReadPatternName throw, and the Try swallows it.
    ''' </summary>
    Private Sub grd_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles grd.SelectionChanged
        Try


            r = grd.Sheets(0).ActiveRowIndex
            lblTime.Text = grd.Sheets(0).GetText(r, 0)
            cboProgram.Text = grd.Sheets(0).GetText(r, 1)
            lblProgramNumber.Text = cboProgram.Text
            cboEnd.Text = grd.Sheets(0).GetText(r, 3)
            lblEndLaneNumber.Text = cboEnd.Text

            ReadPatternName(cboProgram.Text)

        Catch ex As Exception

        End Try
      
    End Sub

    ''' <summary>
    ''' Returns the edit area to its idle state: labels empty, disabled and yellow, plus and minus
    ''' off, and no grid selection.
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
    ''' Rebuilds the six rows from the six program words: values(0) to values(2) go to AM1 to AM3
    ''' and values(3) to values(5) go to PM1 to PM3. Start and End are set to 1 and 4 here, and
    ''' ReadAndPostStartEndLanes overwrites them when the lane block arrives next in the read chain.
    ''' An error such as a short array stops the filling silently.
    ''' </summary>
    Private Sub ReadAndPostPrograms(values() As Integer)
        ds.Clear() 'clear all previous data before updating

        Try
            For i = 1 To 3
                Dim dr = ds.Tables("AutoPS").NewRow()
                dr("Time") = "AM" & i
                dr("Program") = values(i - 1).ToString
                dr("Start") = 1
                dr("End") = 4
                ds.Tables("AutoPS").Rows.Add(dr)
            Next

            For i = 4 To 6
                Dim dr = ds.Tables("AutoPS").NewRow()
                dr("Time") = "PM" & i - 3
                dr("Program") = values(i - 1).ToString
                dr("Start") = 1
                dr("End") = 4
                ds.Tables("AutoPS").Rows.Add(dr)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the twelve lane words into rows 0 to 5 as start/end pairs, values(2*row) and
    ''' values(2*row+1). This is the same layout that GetStartEndLaneValues builds for writing.
    ''' </summary>
    Private Sub ReadAndPostStartEndLanes(values() As Integer)
        ds.Tables("AutoPS").Rows(0).Item(2) = values(0)
        ds.Tables("AutoPS").Rows(0).Item(3) = values(1)

        ds.Tables("AutoPS").Rows(1).Item(2) = values(2)
        ds.Tables("AutoPS").Rows(1).Item(3) = values(3)

        ds.Tables("AutoPS").Rows(2).Item(2) = values(4)
        ds.Tables("AutoPS").Rows(2).Item(3) = values(5)

        ds.Tables("AutoPS").Rows(3).Item(2) = values(6)
        ds.Tables("AutoPS").Rows(3).Item(3) = values(7)

        ds.Tables("AutoPS").Rows(4).Item(2) = values(8)
        ds.Tables("AutoPS").Rows(4).Item(3) = values(9)

        ds.Tables("AutoPS").Rows(5).Item(2) = values(10)
        ds.Tables("AutoPS").Rows(5).Item(3) = values(11)

        ' 200 is what GetStartEndLaneValues writes for a blank cell, so it is turned back into a
        ' blank here.
        For i = 0 To 5
            If CInt(ds.Tables("AutoPS").Rows(i).Item(2)) = 200 Then

                ds.Tables("AutoPS").Rows(i).Item(2) = ""
            End If

            If CInt(ds.Tables("AutoPS").Rows(i).Item(3)) = 200 Then

                ds.Tables("AutoPS").Rows(i).Item(3) = ""
            End If
        Next


        ' This method is reached from the ReadDone handler, so the grid binding runs through
        ' Invoke on the thread that owns the form.
        Invoke(mSetGridDatasource)

    End Sub

    ''' <summary>
    ''' Shows the day at DayIndex in lime with black text and resets every other day button. The
    ''' index follows the order of the btn list.
    ''' </summary>
    Private Sub ChangeButtonColor(DayIndex As Integer)
        Dim Index As Integer = 0
        For Each b As DevExpress.XtraEditors.LabelControl In btn
            If Index = DayIndex Then
                b.BackColor = Color.Lime
                b.ForeColor = Color.Black
            Else
                b.BackColor = Color.Transparent
                b.ForeColor = Color.White
            End If
            Index = Index + 1
        Next
    End Sub

    Private Sub ReadThoughtware()
        mPLC.Read(PLCTC.MemoryType.DM, "16100", 3)
    End Sub
    ''' <summary>
    ''' Requests three words at DM 16100, waits 350 ms on the calling thread, then returns the
    ''' PLC_MatchesBradatix field as it stands at that moment.
    ''' </summary>
    Private Function PLC_Matches_Bradatix() As Boolean
        ReadThoughtware()

        Thread.Sleep(350)

        If PLC_MatchesBradatix = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Creates the PLCTC on first use; if that fails it shows Check Connections and stops. Clearing
    ''' JustReadingPattern lets the chain end with Read Successful.
    ''' </summary>
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        If IsNothing(mPLC) = True Then
            Try
                mPLC = New PLCTC(PortName, PortStatus)
            Catch ex As Exception
                doBalloon("Check Connections", 5)
                Exit Sub
            End Try
        End If
        JustReadingPattern = False
        ReadPlanner()
    End Sub

    ''' <summary>
    ''' After confirmation, rebuilds the DataSet and starts the read chain. The remaining steps run
    ''' in mPLC_ReadDone and mPLC_AfterReadDone. Nothing happens until a day has been chosen.
    ''' </summary>
    Private Sub ReadPlanner()
        If mDay <> -1 Then
            If DoQuestionBalloon("Read " & Header.Title, "OK") = DialogResult.No Then
                Exit Sub
            End If
            Data()
            ' The first word of this reply is compared with the lane setting in ReadDone before
            ' the day's blocks are requested.
            mPLC.Read(PLCTC.MemoryType.DM, "23304", 1)
            pnHelp.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the day buttons, the grid and Send on or off together.
    ''' </summary>
    Private Sub ControleEnabled(enabled As Boolean)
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
    ''' <summary>
    ''' Sends the displayed grid to the day in mDay. The steps run in this order: the empty-grid
    ''' check, port creation, confirmation, clearing arrDays, then the lane-count gate. Clearing
    ''' arrDays makes AfterWriteDone treat this as a single-day send.
    ''' </summary>
    Private Sub btnSend_Click(sender As System.Object, e As System.EventArgs) Handles btnSend.Click

        If grd.ActiveSheet.GetText(0, 0) = "" Then
            doBalloon("No Data To Send", 5)
            Exit Sub
        End If

        If IsNothing(mPLC) = True Then
            Try
                mPLC = New PLCTC(PortName, PortStatus)
            Catch ex As Exception
                doBalloon("Check Connections", 5)
                Exit Sub
            End Try
        End If
        JustReadingPattern = False
        If DoQuestionBalloon("Send  SEVEN DAY PLANNER?", "OK") = DialogResult.No Then
            Exit Sub
        End If

        arrDays.Clear()

        ' LaneCountMatches turns True only when ReadDone accepts the 23304 reply, so a Read on
        ' this page must come before a Send.
        If Not LaneCountMatches Then
            doBalloon("Lane set in Bradatix and Lanes set in Lane Machine do not Match, or Bradatix is not connected to Lane machine.", 5)
            Exit Sub
        End If

        Try
            WriteValuesToPLC(mDay)
        Catch ex As Exception
            ' Any exception from validation, grid conversion or the program write is reported here
            ' as Disconnected Mode.
            lblConnectionStatus.Text = "Disconnected Mode"
        End Try


    End Sub

    ''' <summary>
    ''' Copies the six Program cells into arrPrograms. The text is converted to Integer implicitly,
    ''' so a blank or non-numeric cell throws. That exception passes through WriteValuesToPLC to the
    ''' Try in the send handler that called it.
    ''' </summary>
    Private Sub GetProgramsFromGrid()

        For i = 0 To 5
            arrPrograms(i) = 1
        Next


        For i = 0 To 5
            arrPrograms(i) = grd.Sheets(0).GetText(i, 1)
        Next

    End Sub

    ''' <summary>
    ''' Packs each row's start and end into arrStartEndLanes, with row c at indexes 2c and 2c+1 and
    ''' blanks written as 200. With AM1 1-4, AM2 5-12 and the rest blank, the array is 1, 4, 5, 12
    ''' followed by eight 200s.
    ''' </summary>
    Private Sub GetStartEndLaneValues()
        Dim c As Integer = 0

        For i = 0 To 11 Step 2
            If grd.Sheets(0).GetText(c, 2) = "" Then
                arrStartEndLanes(i) = 200

            Else
                arrStartEndLanes(i) = grd.Sheets(0).GetText(c, 2)
            End If

            c = c + 1
        Next

        c = 0
        ' Steps 1, 3, 5, 7, 9, 11 hold the end lanes of rows 0 to 5.
        For i = 1 To 12 Step 2
            If grd.Sheets(0).GetText(c, 3) = "" Then
                arrStartEndLanes(i) = 200
            Else
                arrStartEndLanes(i) = grd.Sheets(0).GetText(c, 3)
            End If

            c = c + 1
        Next

    End Sub

    ''' <summary>
    ''' Writes the grid to every day chosen in SelectDays, one day at a time. Only the first day is
    ''' started here; AfterWriteDone advances DayInc and starts each following day. Each day is
    ''' written from the grid as it stands when its turn comes. Closing the dialog with no day
    ''' chosen does nothing.
    ''' </summary>
    Private Sub btnSendAllDays_Click(sender As Object, e As EventArgs) Handles btnSendAllDays.Click
        Dim sDays As New SelectDays
        sDays.ShowDialog()

        If sDays.arrDays.Count = 0 Then
            Exit Sub
        End If

        ' The lane count matches only after a Read on this page, and that Read opened the port.
        If Not LaneCountMatches Then
            doBalloon("Lane set in Bradatix and Lanes set in Lane Machine do not Match, or Bradatix is not connected to Lane machine.", 5)
            Exit Sub
        End If

        arrDays.Clear()
        arrDays = sDays.arrDays
        ' Restarts the count so AfterWriteDone counts completions from the first chosen day.
        DayInc = 0

        Try
            WriteValuesToPLC(arrDays.Item(0))
        Catch ex As Exception
            lblConnectionStatus.Text = "Disconnected Mode"
        End Try

    End Sub

    ''' <summary>
    ''' First normalizes the lane chain with ValidateSettings, then fills both arrays from the grid.
    ''' It writes the six program words to the day's block, which starts at 24251 + 6 * day, so
    ''' Wednesday (day 2) gives 24263. The lane words are sent by AfterWriteDone once this write
    ''' completes, so arrStartEndLanes must not change in between. A day outside 0 to 6 writes
    ''' nothing, and errors are rethrown to the caller.
    ''' </summary>
    Private Sub WriteValuesToPLC(DayToSend As Integer)
        ValidateSettings()
        GetProgramsFromGrid()
        GetStartEndLaneValues()

        Try
            Select Case DayToSend
                Case Is = 0 'mon
                    mPLC.Write(PLCTC.MemoryType.DM, "24251", 6, arrPrograms)
                Case Is = 1 'tues
                    mPLC.Write(PLCTC.MemoryType.DM, "24257", 6, arrPrograms)
                Case Is = 2 'wed
                    mPLC.Write(PLCTC.MemoryType.DM, "24263", 6, arrPrograms)
                Case Is = 3 'thurs
                    mPLC.Write(PLCTC.MemoryType.DM, "24269", 6, arrPrograms)
                Case Is = 4 'fri
                    mPLC.Write(PLCTC.MemoryType.DM, "24275", 6, arrPrograms)
                Case Is = 5 'sat
                    mPLC.Write(PLCTC.MemoryType.DM, "24281", 6, arrPrograms)
                Case Is = 6 'sun
                    mPLC.Write(PLCTC.MemoryType.DM, "24287", 6, arrPrograms)
            End Select
        Catch ex As Exception
            Throw

        End Try
        
    End Sub
    ''' <summary>
    ''' The lime back colour marks which value the plus and minus buttons change. These two handlers
    ''' give it to one label and set the other back to yellow.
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
    ''' Selects the day being edited and updates the title and the Open and Save captions. The grid
    ''' is not reloaded until Read or Open is used.
    ''' </summary>
    Private Sub btnMonday_Click(sender As Object, e As EventArgs) Handles btnMonday.Click
        mDay = 0
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER MONDAY"
        btnOpen.Text = "Open Monday"
        btnSave.Text = "Save Monday"
    End Sub
    Private Sub btnTuesday_Click(sender As Object, e As EventArgs) Handles btnTuesday.Click
        mDay = 1
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER TUESDAY"
        btnOpen.Text = "Open Tuesday"
        btnSave.Text = "Save Tuesday"
    End Sub
    Private Sub btnWednesday_Click(sender As Object, e As EventArgs) Handles btnWednesday.Click
        mDay = 2
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER WEDNESDAY"
        btnOpen.Text = "Open Wednesday"
        btnSave.Text = "Save Wednesday"
    End Sub
    Private Sub btnThursday_Click(sender As Object, e As EventArgs) Handles btnThursday.Click
        mDay = 3
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER THURSDAY"
        btnOpen.Text = "Open Thursday"
        btnSave.Text = "Save Thursday"
    End Sub
    Private Sub btnFriday_Click(sender As Object, e As EventArgs) Handles btnFriday.Click
        mDay = 4
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER FRIDAY"
        btnOpen.Text = "Open Friday"
        btnSave.Text = "Save Friday"
    End Sub
    Private Sub btnSaturday_Click(sender As Object, e As EventArgs) Handles btnSaturday.Click
        mDay = 5
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER SATURDAY"
        btnOpen.Text = "Open Saturday"
        btnSave.Text = "Save Saturday"
    End Sub
    Private Sub btnSunday_Click(sender As Object, e As EventArgs) Handles btnSunday.Click
        mDay = 6
        ChangeButtonColor(mDay)
        Header.Title = "SEVEN DAY PLANNER SUNDAY"
        btnOpen.Text = "Open Sunday"
        btnSave.Text = "Save Sunday"
    End Sub

    ''' <summary>
    ''' Lowers either the program or the end lane of row r by one step, depending on which label is
    ''' lime. Rows whose End cell is blank are left alone.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        If grd.Sheets(0).GetText(r, 3) = "" Then

            Exit Sub
        End If

        If lblProgramNumber.BackColor = Color.Lime Then
            ' Index 0 holds program 1, so the program never goes below 1.
            If cboProgram.SelectedIndex <= 0 Then
                Exit Sub
            End If

            Dim Program As Integer = cboProgram.Text

            Program = Program - 1

            cboProgram.Text = Program.ToString
            lblProgramNumber.Text = Program.ToString
            Try
                grd.Sheets(0).SetText(r, 1, cboProgram.Text)
                Dim ProgramNo As Integer
                ProgramNo = grd.Sheets(0).GetText(r, 1)
                JustReadingPattern = True
                ' The pattern name for the new program is looked up without a Read Successful
                ' balloon.
                ReadPatternName(ProgramNo)
            Catch ex As Exception

            End Try
        End If

        If lblEndLaneNumber.BackColor = Color.Lime Then
            If cboEnd.SelectedIndex = 0 Then
                Exit Sub
            End If

            ' The end lane moves through the even-number list by index, so with 12 lanes 8 becomes
            ' 6.
            Dim EndLane As Integer = cboEnd.SelectedIndex
            If EndLane = 0 Then
                Exit Sub
            End If
            EndLane = EndLane - 1

            cboEnd.SelectedIndex = EndLane
            lblEndLaneNumber.Text = cboEnd.Text
            Try
                grd.Sheets(0).SetText(r, 3, cboEnd.Text)

                ' Rows after r are recomputed from the new end lane.
                ValidateSettings()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Raises either the program or the end lane of row r by one step, depending on which label is
    ''' lime. It stops at the last list item: program 30, or the largest even lane up to the lane
    ''' count. Rows whose End cell is blank are left alone.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        If grd.Sheets(0).GetText(r, 3) = "" Then

            Exit Sub
        End If

        If lblProgramNumber.BackColor = Color.Lime Then
            If cboProgram.SelectedIndex = cboProgram.Items.Count - 1 Then
                Exit Sub
            End If

            Dim Program As Integer = Val(cboProgram.Text) ' a row without a program (0) shows none, so it goes to 1

            Program = Program + 1

            cboProgram.Text = Program.ToString
            lblProgramNumber.Text = Program.ToString
            Try
                grd.Sheets(0).SetText(r, 1, cboProgram.Text)
                Dim ProgramNo As Integer
                ProgramNo = grd.Sheets(0).GetText(r, 1)
                JustReadingPattern = True
                ReadPatternName(ProgramNo)
            Catch ex As Exception

            End Try
        End If


        If lblEndLaneNumber.BackColor = Color.Lime Then
            If cboEnd.SelectedIndex = cboEnd.Items.Count - 1 Then
                Exit Sub
            End If

            ' With 12 lanes, an end of 6 (index 2) becomes 8 (index 3). ValidateSettings then
            ' moves the start of the next row.
            Dim EndLane As Integer = cboEnd.SelectedIndex

            EndLane = EndLane + 1

            cboEnd.SelectedIndex = EndLane
            lblEndLaneNumber.Text = cboEnd.Text
            Try
                grd.Sheets(0).SetText(r, 3, cboEnd.Text)

                ValidateSettings()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        pnHelp.Visible = True
    End Sub

    Private Sub btnCloseHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnCloseHelp.Click
        pnHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the grid to PlannerFiles\&lt;Day&gt;\&lt;Day&gt;.xml under the application path, in
    ''' the folders created at load. Any failure shows Save Failed.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try


            Select Case mDay
                Case Is = -1
                    doBalloon("No Day Displayed To Save", 4)
                    Exit Sub
                Case Is = 0 'mon
                    grd.Save(AppPath() & "PlannerFiles\Monday\Monday.xml", False)
                Case Is = 1 'tues
                    grd.Save(AppPath() & "PlannerFiles\Tuesday\Tuesday.xml", False)
                Case Is = 2 'wed
                    grd.Save(AppPath() & "PlannerFiles\Wednesday\Wednesday.xml", False)
                Case Is = 3 'thurs
                    grd.Save(AppPath() & "PlannerFiles\Thursday\Thursday.xml", False)
                Case Is = 4 'fri
                    grd.Save(AppPath() & "PlannerFiles\Friday\Friday.xml", False)
                Case Is = 5 'sat
                    grd.Save(AppPath() & "PlannerFiles\Saturday\Saturday.xml", False)
                Case Is = 6 'sun
                    grd.Save(AppPath() & "PlannerFiles\Sunday\Sunday.xml", False)
            End Select
        Catch ex As Exception
            doBalloon("Save Failed", 4)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the chosen day's XML file into the grid. If loading throws, for example because that
    ''' day was never saved, it returns without a message. Otherwise it reapplies the column widths
    ''' that SetGridDatasource uses.
    ''' </summary>
    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click

        Try

            Select Case mDay
                Case Is = -1
                    doBalloon("Select a Day To Open", 4)
                    Exit Sub
                Case Is = 0 'mon
                    grd.Open(AppPath() & "PlannerFiles\Monday\Monday.xml")
                Case Is = 1 'tues
                    grd.Open(AppPath() & "PlannerFiles\Tuesday\Tuesday.xml")
                Case Is = 2 'wed
                    grd.Open(AppPath() & "PlannerFiles\Wednesday\Wednesday.xml")
                Case Is = 3 'thurs
                    grd.Open(AppPath() & "PlannerFiles\Thursday\Thursday.xml")
                Case Is = 4 'fri
                    grd.Open(AppPath() & "PlannerFiles\Friday\Friday.xml")
                Case Is = 5 'sat
                    grd.Open(AppPath() & "PlannerFiles\Saturday\Saturday.xml")
                Case Is = 6 'sun
                    grd.Open(AppPath() & "PlannerFiles\Sunday\Sunday.xml")
            End Select

        Catch ex As Exception

            Exit Sub
        End Try
        With grd.Sheets(0)

            .Columns(0).Width = 50.0F
            .Columns(1).Width = 80.0F
            .Columns(2).Width = 100.0F
            .Columns(3).Width = 100.0F
        End With
    End Sub

    ''' <summary>
    ''' Enlarges the font of the control under the mouse: Open and Save go to 16, every other listed
    ''' control to 24. DirectCast requires each sender to be a LabelControl.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnPlus1.MouseEnter, btnMinus1.MouseEnter,
                                                                            btnRead.MouseEnter, btnSend.MouseEnter,
                                                                            btnHelp.MouseEnter, btnOpen.MouseEnter,
                                                                            btnMonday.MouseEnter, btnTuesday.MouseEnter,
                                                                            btnWednesday.MouseEnter, btnThursday.MouseEnter,
                                                                            btnFriday.MouseEnter, btnSaturday.MouseEnter,
                                                                            btnSunday.MouseEnter, btnSave.MouseEnter,
                                                                            btnSendAllDays.MouseEnter

        Dim lable As LabelControl = DirectCast(sender, LabelControl)

        Select Case lable.Name
            Case Is = "btnOpen", "btnSave"
                lable.Font = HoverFont(lable.Font.FontFamily, 16)
            Case Else
                lable.Font = HoverFont(lable.Font.FontFamily, 24)
        End Select
    End Sub
    ''' <summary>
    ''' Restores the normal sizes, 14 for Open and Save and 20 for the rest.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus1.MouseLeave, btnMinus1.MouseLeave,
                                                                             btnRead.MouseLeave, btnSend.MouseLeave,
                                                                             btnHelp.MouseLeave, btnOpen.MouseLeave,
                                                                             btnMonday.MouseLeave, btnTuesday.MouseLeave,
                                                                             btnWednesday.MouseLeave, btnThursday.MouseLeave,
                                                                             btnFriday.MouseLeave, btnSaturday.MouseLeave,
                                                                             btnSunday.MouseLeave, btnSave.MouseLeave,
                                                                             btnSendAllDays.MouseLeave

        Dim lable As LabelControl = DirectCast(sender, LabelControl)

        Select Case lable.Name
            Case Is = "btnOpen", "btnSave"
                lable.Font = HoverFont(lable.Font.FontFamily, 14)
            Case Else
                lable.Font = HoverFont(lable.Font.FontFamily, 20)
        End Select
    End Sub

    ''' <summary>
    ''' Continues a write chain each time PLCTC finishes a write. A finished program block (24251,
    ''' 24257 and so on, 6 apart, one per day) starts the matching twelve-word lane write (24061,
    ''' 24073 and so on, 12 apart). That second completion matches no case and falls through to the
    ''' reporting code. For Monday: 24251 completes, 24061 is written, 24061 completes, then Mon
    ''' Updated for a single send.
    ''' </summary>
    Private Sub mPLC_AfterWriteDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterWriteDone
        Dim writeDM = New delegateWriteDMBlock(AddressOf mPLC.Write)

        ' The returned address goes through HexToInteger before it is matched against the decimal
        ' address strings used in the Write calls.
        Initial = HexToInteger(Initial)

        Try
            Select Case Initial
                Case Is = "24251"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24061", 12, arrStartEndLanes)
                    Exit Sub
                Case Is = "24257"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24073", 12, arrStartEndLanes)
                    Exit Sub
                Case Is = "24263"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24085", 12, arrStartEndLanes)
                    Exit Sub
                Case Is = "24269"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24097", 12, arrStartEndLanes)
                    Exit Sub
                Case Is = "24275"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24109", 12, arrStartEndLanes)
                    Exit Sub
                Case Is = "24281"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24121", 12, arrStartEndLanes)
                    Exit Sub
                Case Is = "24287"

                    writeDM.Invoke(PLCTC.MemoryType.DM, "24133", 12, arrStartEndLanes)
                    Exit Sub


            End Select

            ' For a single send the message names the day in mDay.
            If arrDays.Count = 0 Then
                lblConnectionStatus.Text = ""
                doBalloon(GetDay(mDay) & " Updated", 4)

            Else
                ' For Send To All Days, each completed lane write advances DayInc. When it reaches the
                ' number of chosen days, a summary lists them. Otherwise the next chosen day is
                ' written, so days go out one at a time.
                DayInc += 1

                If DayInc = arrDays.Count Then
                    lblConnectionStatus.Text = ""
                    ' The summary names the chosen days in arrDays order, with one case for each
                    ' count.
                    Select Case DayInc
                        Case Is = 1
                            doBalloon(GetDay(arrDays.Item(0)) & " Updated", 4)
                        Case Is = 2
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & " Updated", 4)
                        Case Is = 3
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & "," & GetDay(arrDays.Item(2)) & " Updated", 4)
                        Case Is = 4
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & "," & GetDay(arrDays.Item(2)) & "," & GetDay(arrDays.Item(3)) & " Updated", 4)
                        Case Is = 5
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & "," & GetDay(arrDays.Item(2)) & "," & GetDay(arrDays.Item(3)) & "," & GetDay(arrDays.Item(4)) & " Updated", 4)
                        Case Is = 6
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & "," & GetDay(arrDays.Item(2)) & "," & GetDay(arrDays.Item(3)) & "," & GetDay(arrDays.Item(4)) & "," & GetDay(arrDays.Item(5)) & " Updated", 4)
                        Case Is = 7
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & "," & GetDay(arrDays.Item(2)) & "," & GetDay(arrDays.Item(3)) & "," & GetDay(arrDays.Item(4)) & "," & GetDay(arrDays.Item(5)) & "," & GetDay(arrDays.Item(6)) & " Updated", 4)
                        Case Is = 8
                            doBalloon(GetDay(arrDays.Item(0)) & "," & GetDay(arrDays.Item(1)) & GetDay(arrDays.Item(2)) & "," & GetDay(arrDays.Item(3)) & "," & GetDay(arrDays.Item(4)) & "," & GetDay(arrDays.Item(5)) & "," & GetDay(arrDays.Item(6)) & "," & GetDay(arrDays.Item(7)) & " Updated", 6)
                    End Select
                Else
                    ' Starts the next chosen day. Its own program and lane completions come back
                    ' into this handler.
                    WriteValuesToPLC(arrDays.Item(DayInc))

                End If


            End If
        Catch ex As Exception
            lblConnectionStatus.Text = "Disconnected Mode"
        End Try
        
    End Sub

    ''' <summary>
    ''' Moves the read chain for the chosen day forward after each completed read. 23304 leads to
    ''' the six program words at 24251 + 6 * day, and those lead to the twelve lane words at 24061 +
    ''' 12 * day. Any other address, including a lane block or a pattern-name block, ends the chain.
    ''' The gate uses LaneCountMatches, which ReadDone sets from the 23304 reply; while it is False
    ''' every completion only shows the mismatch message.
    ''' </summary>
    Private Sub mPLC_AfterReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterReadDone
        Initial = HexToInteger(Initial)

        If LaneCountMatches = False Then
            doBalloon("The Lane count in [Center Information] and what is in the Lane Machine must match", 3)
            Exit Sub
        End If

        Select Case mDay
            Case Is = 0 'mon
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24251", 6)
                        Exit Sub
                    Case Is = "24251"
                        mPLC.Read(PLCTC.MemoryType.DM, "24061", 12)
                        Exit Sub
                    Case Else
                        ' The Read Successful balloon is held back when the read was a pattern
                        ' lookup.
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
            Case Is = 1 'tues
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24257", 6)
                        Exit Sub
                    Case Is = "24257"
                        mPLC.Read(PLCTC.MemoryType.DM, "24073", 12)
                        Exit Sub
                    Case Else
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
            Case Is = 2 'wed
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24263", 6)
                        Exit Sub
                    Case Is = "24263"
                        mPLC.Read(PLCTC.MemoryType.DM, "24085", 12)
                        Exit Sub
                    Case Else
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
            Case Is = 3 'thurs
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24269", 6)
                        Exit Sub
                    Case Is = "24269"
                        mPLC.Read(PLCTC.MemoryType.DM, "24097", 12)
                        Exit Sub
                    Case Else
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
            Case Is = 4 'fri
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24275", 6)
                        Exit Sub
                    Case Is = "24275"
                        mPLC.Read(PLCTC.MemoryType.DM, "24109", 12)
                        Exit Sub
                    Case Else
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
            Case Is = 5 'sat
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24281", 6)
                        Exit Sub
                    Case Is = "24281"
                        mPLC.Read(PLCTC.MemoryType.DM, "24121", 12)
                        Exit Sub
                    Case Else
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
            Case Is = 6 'sun
                Select Case Initial
                    Case Is = "23304"
                        mPLC.Read(PLCTC.MemoryType.DM, "24287", 6)
                        Exit Sub
                    Case Is = "24287"
                        mPLC.Read(PLCTC.MemoryType.DM, "24133", 12)

                    Case Else
                        If Not JustReadingPattern Then

                            doBalloon("Read Successful", 4)
                        End If
                        Exit Sub
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Stores the data each read returns. A reply at mInitalDMToReadWrite is a pattern name of 20
    ''' words, two characters each, joined into text for lblPattern. The Select then routes by day
    ''' and address. The 23304 reply sets LaneCountMatches, the program block fills the table rows,
    ''' and the lane block fills start and end and binds the grid.
    ''' </summary>
    Private Sub mPLC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String) Handles mPLC.ReadDone
        Initial = HexToInteger(Initial)
        Dim s As String
        If Initial = mInitalDMToReadWrite.ToString Then
            s = ""
            ' Walks back from the last word, turning trailing zero words into two spaces, and
            ' stops at the first positive word, so zeros before it stay as returned.
            For i = 19 To 0 Step -1
                If values(i) > 0 Then
                    Exit For
                End If
                If values(i) = 0 Then
                    stringValue(i) = "  "
                End If
            Next
            For i = 0 To 19
                'strings are either left over from old pattern or .. in OS1 files are the unused spaces.. in E files.. the unused spaces are 00.. so this method wont work for E files

                If stringValue(i).Contains("""") Then
                    stringValue(i) = "  "
                End If

                s &= stringValue(i)
            Next
            Dim leng As Integer = s.Length
            ' Dots become spaces and the text is padded to at least 40 characters, the width of 20
            ' two-character words.
            s = s.Replace(".", " ")
            Do While s.Length < 40
                s = s.Insert(s.Length, " ")
            Loop


            ' The label is set through Me.Invoke on the thread that owns it.
            Me.Invoke(Sub()
                          lblPattern.Text = s
                      End Sub)
        End If

        Select Case mDay
            Case Is = 0 'mon
                Select Case Initial
                    Case Is = "23304"

                        ' Lane-count reply: values(0) must equal LanesSetInBRADATIX. On a mismatch
                        ' the handler returns with LaneCountMatches False, and AfterReadDone then
                        ' stops the chain with a message.
                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""

                        End If

                    Case Is = "24251"

                        ReadAndPostPrograms(values)
                    Case Is = "24061"

                        ReadAndPostStartEndLanes(values)
                End Select
            Case Is = 1 'tues
                Select Case Initial
                    Case Is = "23304"

                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""

                        End If

                    Case Is = "24257"

                        ReadAndPostPrograms(values)
                    Case Is = "24073"

                        ReadAndPostStartEndLanes(values)
                End Select
            Case Is = 2 'wed
                Select Case Initial
                    Case Is = "23304"

                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""

                        End If

                    Case Is = "24263"

                        ReadAndPostPrograms(values)
                    Case Is = "24085"

                        ReadAndPostStartEndLanes(values)
                End Select
            Case Is = 3 'thurs
                Select Case Initial
                    Case Is = "23304"

                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""

                        End If

                    Case Is = "24269"

                        ReadAndPostPrograms(values)
                    Case Is = "24097"

                        ReadAndPostStartEndLanes(values)
                End Select
            Case Is = 4 'fri
                Select Case Initial
                    Case Is = "23304"

                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""

                        End If

                    Case Is = "24275"

                        ReadAndPostPrograms(values)
                    Case Is = "24109"

                        ReadAndPostStartEndLanes(values)
                End Select
            Case Is = 5 'sat
                Select Case Initial
                    Case Is = "23304"

                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""

                        End If

                    Case Is = "24281"

                        ReadAndPostPrograms(values)
                    Case Is = "24121"

                        ReadAndPostStartEndLanes(values)
                End Select
            Case Is = 6 'sun
                Select Case Initial
                    Case Is = "23304"

                        If LanesSetInBRADATIX <> values(0) Then
                            LaneCountMatches = False
                            Exit Sub
                        Else
                            LaneCountMatches = True
                            lblConnectionStatus.Text = ""
                           
                        End If

                    Case Is = "24287"

                        ReadAndPostPrograms(values)
                    Case Is = "24133"

                        ReadAndPostStartEndLanes(values)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Any failed read, whether a planner block or a pattern lookup, only shows No Connection.
    ''' </summary>
    Private Sub mPLC_ReadError(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.ReadError
        doBalloon("No Connection", 5)
    End Sub

End Class
