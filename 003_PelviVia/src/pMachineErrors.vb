' Shows a machine's error counters in a grid bound to an XML table, reads each counter from an
' Omron PLC over a serial FINS host link, and can export the results to an Excel workbook. On load
' the driver is configured and the machine type is taken from settings. That type decides which
' grid rows are visible, which help routine answers a row click, and which rows go into the
' report. A read is a chain: the Read button sends the first request, each DataReceived reply
' stores a value and raises the private ReadDone event, and its handler sends the next request
' until all 21 rows are done. DMIndex, DMValue and GridValue hold the state of that chain, and
' grid column 3 gets the values only at the end.
Imports Syncfusion.XlsIO

Public Class pMachineErrors
#Region "Variables and Properties"

    ''' <summary>
    ''' Offset of the cursor from the main window's top-left corner, taken at mouse down so the
    ''' window keeps the same grip point while it is dragged.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    ''' <summary>
    ''' True from a mouse down until a mouse up on the header or the form; only while it is set does
    ''' a mouse move reposition the main window.
    ''' </summary>
    Private drag As Boolean = False

    ''' <summary>
    ''' PLC driver used by every read. InitializeOmron creates it only when it is Nothing, and
    ''' KillOmron disposes and clears it so the next load builds a fresh one. WithEvents lets its
    ''' DataReceived and ComError events reach the handlers below.
    ''' </summary>
    Private WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom

    Private Event LoadCompleted()
    ''' <summary>
    ''' Read results, one per grid row 0 to 20. GridValue.Length - 1 (20) is the last index used by
    ''' every read loop, so the bound grid must have at least 21 rows.
    ''' </summary>
    Private GridValue(20) As String
    ''' <summary>
    ''' PLC data memory address for each grid row, copied from the grid's hidden column 1 when a
    ''' read starts; each request is sent as "D" followed by this text.
    ''' </summary>
    Private DMValue(20) As String
    ''' <summary>
    ''' Position in the read chain: the row whose reply is expected next.
    ''' </summary>
    Private DMIndex As Integer = 0
    ''' <summary>
    ''' Raised by DataReceived after each stored reply and handled by MachineErrorsK_ReadDone, which
    ''' advances the chain or finishes it.
    ''' </summary>
    Private Event ReadDone()
    ''' <summary>
    ''' Machine type from settings; it picks row visibility, the help routine for clicks and the
    ''' rows written to the report.
    ''' </summary>
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    Private WalkerList(18) As String
    Private IONList(14) As String

#End Region
#Region "Form Move"

    ''' <summary>
    ''' Requires mOmron to be set, which the Load handler ensures. Clearing the field lets
    ''' InitializeOmron create a new driver if this page is loaded again.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' Only the back route disposes the driver; the exit and report routes do not call
        ' KillOmron.
        KillOmron()
        mMain.LoadPage(mMain.States.HistoryMonitor, Me)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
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

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            ' Subtracting the stored offset keeps the grip point under the cursor: with posX 100
            ' and posY 50, moving the cursor to (600, 320) puts the window at Left 500, Top 270.
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        ' The cursor is reset to the default arrow on every move over the header or the form,
        ' whether dragging or not.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        ' Screen-space offset: with the cursor at (500, 300) and the main window at Left 400, Top
        ' 250, posX becomes 100 and posY becomes 50.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

#End Region

    Private Sub pMachineErrors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The driver is set up first; ReadMachineType then sets mMachine and only afterwards calls
        ' LoadGridSettings, which branches on it.
        InitializeOmron()
        ReadMachineType()
    End Sub
    ''' <summary>
    ''' Builds MachineErrors.xlsx in the application folder from the SettingsTemplate.xlsx template.
    ''' A title and the current date go in row 2, then each reported grid row's name (grid column 0)
    ''' and value (grid column 3) go into sheet columns 1 and 4 from row 5 down. Only rows visible
    ''' for the current machine type are written, so the sheet mirrors the grid.
    ''' </summary>
    Private Sub DoReport()
        Dim x As ExcelEngine = New ExcelEngine()
        Try
        Dim app As IApplication = x.Excel
        app.DefaultVersion = ExcelVersion.Excel2007

        ' Open the template workbook
        Dim workbook As IWorkbook
        Dim mFile As String = AppPath() & "SettingsTemplate.xlsx"
        workbook = app.Workbooks.Open(mFile)

        ' Get the report worksheet from the workbook instance
        Dim sheet As IWorksheet = workbook.Worksheets("Report")
        ' Short date text in the current culture's format.
        Dim d As String = Date.Now.ToShortDateString
        sheet.SetValue(2, 5, "Machine Errors")
        sheet.SetValue(2, 9, d)

        sheet.Columns(6).ColumnWidth = 5
        sheet.Columns(7).ColumnWidth = 5
        sheet.Columns(8).ColumnWidth = 5
        sheet.Columns(9).ColumnWidth = 10


        ' Next sheet row to write; each pass of the outer loop resets it to 5, so both passes
        ' write the same cells.
        Dim mR As Integer = 5
        ' A machine type other than Walker or FLEX writes only the header cells.
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                For j = 1 To 2
                    mR = 5
                    For i = 0 To 20
                        ' Row 17 is the one LoadGridSettings hides for a Walker, so it is left
                        ' out; rows 0 to 16 and 18 to 20 fill sheet rows 5 to 24.
                        If i = 17 Then Continue For
                        Dim val As String = grd.ActiveSheet.GetText(i, 0)
                        sheet.SetValue(mR, 1, val)
                        Dim val1 As String = grd.ActiveSheet.GetText(i, 3)
                        sheet.SetValue(mR, 4, val1)
                        mR += 1
                    Next
                Next
            Case MachineFunctions.Machine.FLEX
                For j = 1 To 2
                    mR = 5
                    For i = 0 To 20
                        ' Rows 4, 9, 13, 14, 18 and 19 are skipped, matching the rows hidden for
                        ' FLEX in LoadGridSettings. The other 15 rows fall through both Case Else
                        ' branches and fill sheet rows 5 to 19.
                        Select Case i
                            Case 0 To 9
                                Select Case i
                                    Case 4, 9 : Continue For
                                    Case Else
                                End Select
                            Case 13 To 19
                                Select Case i
                                    Case 13, 14, 18, 19 : Continue For
                                    Case Else
                                End Select
                        End Select

                        Dim val As String = grd.ActiveSheet.GetText(i, 0)
                        sheet.SetValue(mR, 1, val)
                        Dim val1 As String = grd.ActiveSheet.GetText(i, 3)
                        sheet.SetValue(mR, 4, val1)
                        mR += 1
                    Next
                Next
        End Select

        ' An existing report is deleted first so SaveAs writes a new file in its place.
        If IO.File.Exists(AppPath() & "MachineErrors.xlsx") Then
            IO.File.Delete(AppPath() & "MachineErrors.xlsx")
        End If
        workbook.SaveAs(AppPath() & "MachineErrors.xlsx")

        'Close the workbook
        workbook.Close()
        Finally
        ' Runs even when opening or filling the workbook throws; clearing ThrowNotSavedOnDestroy
        ' keeps the engine's disposal from raising an error over a workbook left unsaved.
        x.ThrowNotSavedOnDestroy = False

        'Dispose the engine
        x.Dispose()
        End Try

    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        ' DoReport is passed to ReportMade rather than called here; the page switch happens only
        ' when ReportMade returns True.
        If Not ReportMade(AddressOf DoReport) Then Exit Sub
        ' FromWhere is set before LoadPage, so it already holds this page's tag when the report
        ' page loads.
        FromWhere = "MachineErrors"
        mMain.LoadPage(mMain.States.Settings_Report, Me)
    End Sub

    ''' <summary>
    ''' Builds and configures the driver once; if mOmron already exists, its settings are left as
    ''' they are.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus picks the serial frame: 0 gives 7 data bits, even parity and 2 stop bits;
            ' 1 gives 8 data bits, no parity and 1 stop bit; any other value sets none of the
            ' three.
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
            mOmron.AsyncMode = False
            ' Reads are synchronous, and the form is the driver's synchronizing object; the
            ' DataReceived and ComError handlers update controls on this form.
            mOmron.SynchronizingObject = Me
        End If
    End Sub
    ''' <summary>
    ''' Probes the link by reading D12000. A normal return gives True and any exception gives False;
    ''' the value read is not used.
    ''' </summary>
    Private Function CheckCnn() As Boolean
        Try
            mOmron.ReadAny("D12000")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Sub AlwaysRunMe()

    End Sub
    ''' <summary>
    ''' Binds the grid to the first table of dsMachineErrorsTC.xml and sets row visibility by
    ''' machine type. Column 0 shows the error name, columns 1 and 2 are hidden (column 1 holds the
    ''' address text read in btnRead_Click), and column 3 shows the read value.
    ''' </summary>
    Private Sub LoadGridSettings()
        Dim ds As DataSet
        ' Earlier read results are cleared each time the grid is rebound.
        For i As Integer = 0 To 20
            GridValue(i) = ""
        Next

        ds = New DataSet
        ' The file is read from the application folder on every setup, and the XML must yield at
        ' least one table for Tables(0).
        ds.ReadXml(AppPath() & "dsMachineErrorsTC.xml")
        grd.Sheets(0).DataSource = ds.Tables(0)
        grd.Sheets(0).Columns(0).Width = 200
        grd.Sheets(0).Columns(1).Visible = False
        grd.Sheets(0).Columns(2).Visible = False
        grd.Sheets(0).Columns(3).Width = 50

        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                ' Walker hides row 17 and forces rows 4, 9, 13, 14, 18 and 19 visible; the FLEX
                ' branch below does the opposite. All other rows keep whatever visibility the
                ' bound grid already has.
                grd.Sheets(0).Rows(17).Visible = False
                For i As Integer = 0 To 20
                    Select Case i
                        Case 0 To 9
                            Select Case i
                                Case 4, 9 : grd.Sheets(0).Rows(i).Visible = True
                                Case Else
                            End Select
                        Case 13 To 19
                            Select Case i
                                Case 13, 14, 18, 19 : grd.Sheets(0).Rows(i).Visible = True
                                Case Else
                            End Select
                    End Select
                Next
                ' Both machine types start with ErrorHelp(0) text, although FLEX row clicks are
                ' answered by IONHelp.
                ErrorHelp(0)
            Case MachineFunctions.Machine.FLEX
                grd.Sheets(0).Rows(17).Visible = True
                For i As Integer = 0 To 20
                    Select Case i
                        Case 0 To 9
                            Select Case i
                                Case 4, 9 : grd.Sheets(0).Rows(i).Visible = False
                                Case Else
                            End Select
                        Case 13 To 19
                            Select Case i
                                Case 13, 14, 18, 19 : grd.Sheets(0).Rows(i).Visible = False
                                Case Else
                            End Select
                    End Select
                Next
                ErrorHelp(0)
        End Select
    End Sub

    ''' <summary>
    ''' Fired by the driver on a communication fault; re-enabling Read lets the user restart the
    ''' chain from row 0.
    ''' </summary>
    Private Sub mOmron_ComError(ByVal sender As System.Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Check Connections", 4)
        btnRead.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts the read chain. Only the first read is sent here; each later read is sent from
    ''' ReadDone. The button stays disabled until the chain finishes, a read throws, or ComError re-enables it.
    ''' </summary>
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' Keeping the button disabled stops a second chain from resetting DMIndex while replies
        ' are still arriving.
        btnRead.Enabled = False
        'trigger the loop thru grid

        DMIndex = 0
        ' All 21 rows are read, including rows hidden for the current machine type, so each row
        ' needs an address in column 1.
        For i As Integer = 0 To GridValue.Length - 1
            DMValue(i) = grd.Sheets(0).GetText(i, 1)
        Next

        ' If this read throws, no reply follows and nothing restarts the chain, so the user is
        ' told and the button is re-enabled. A failed link has already done both in ComError.
        Try
            mOmron.ReadAny("D" & DMValue(0))

        Catch ex As Exception
            If Not btnRead.Enabled Then doBalloon("Read Failed Check Connections", 4)
            btnRead.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Each call counts one finished reply: after the reply for row 0, DMIndex becomes 1, and after
    ''' the reply for row 20 it becomes 21, which ends the chain. So 21 requests are sent in all.
    ''' </summary>
    Private Sub MachineErrorsK_ReadDone() Handles Me.ReadDone
        DMIndex += 1
        If DMIndex > GridValue.Length - 1 Then
            doBalloon("Read Successful", 5)
            ' Only a complete chain writes the values into the grid; an interrupted chain leaves
            ' column 3 as it was.
            SetGridValuesAfterRead()
            btnRead.Enabled = True
            ' The Report button is shown here after a full read, because DoReport copies the
            ' values in column 3.
            btnReport.Visible = True
            Exit Sub
        End If
        Try
            mOmron.ReadAny("D" & DMValue(DMIndex))
        Catch ex As Exception
            If Not btnRead.Enabled Then doBalloon("Read Failed Check Connections", 4)
            btnRead.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes every stored result into grid column 3, the column DoReport copies as the value.
    ''' </summary>
    Private Sub SetGridValuesAfterRead()
        For i As Integer = 0 To GridValue.Length - 1
            grd.Sheets(0).SetText(i, 3, GridValue(i))
        Next
    End Sub
    ''' <summary>
    ''' The title and grid layout follow the machine type derived from My.Settings.MT; a type that
    ''' is neither Walker nor FLEX leaves the title unchanged and LoadGridSettings changes no rows.
    ''' </summary>
    Private Sub ReadMachineType()
        mMachine = MachineFunctions.GetMachine(My.Settings.MT)
        mModel = My.Settings.MT
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                Header.Title = "FLEX Walker Machine Errors"
            Case MachineFunctions.Machine.FLEX
                Header.Title = "FLEX Machine Errors"
        End Select
        LoadGridSettings()
    End Sub

    ''' <summary>
    ''' Matches the reply's address to the expected row. The first Case catches the reply to the
    ''' opening request; while DMIndex is 0 both Cases match, and the first one wins. For example,
    ''' with DMIndex 3 and DMValue(3) = "105", a reply for D105 fills GridValue(3). A reply whose
    ''' address matches neither Case raises no ReadDone, so no further request is sent.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        'data is in.
        'hex format
        '00 00 00
        Select Case e.PlcAddress
            Case "D" & DMValue(0)
                ' Only the first element of e.Values is used; CInt converts it, and the number is
                ' stored as text in GridValue.
                GridValue(0) = CInt(e.Values(0))
                RaiseEvent ReadDone()
            Case "D" & DMValue(DMIndex)
                GridValue(DMIndex) = CInt(e.Values(0))
                RaiseEvent ReadDone()
        End Select

    End Sub

    ''' <summary>
    ''' Fills WalkerList indexes 0 to 18, the array's whole range, with fixed error names; a second
    ''' call rewrites the same text.
    ''' </summary>
    Private Sub DoWalkerList()

        WalkerList(0) = "Forward Travel"
        WalkerList(1) = "Reverse Travel"
        WalkerList(2) = "10 Pin Approach Error"
        WalkerList(3) = "7 Pin Approach Error"
        WalkerList(4) = "Bumper Error"
        WalkerList(5) = "Squeegee Down Error"
        WalkerList(6) = "Squeegee Up Error"
        WalkerList(7) = "Brush Down Error"
        WalkerList(8) = "Brush Up Error"
        WalkerList(9) = "Duster Not reset"
        WalkerList(10) = "Duster Windup Error"
        WalkerList(11) = "Duster Unwind Error"
        WalkerList(12) = "Oil Empty Error"
        WalkerList(13) = "Cleaner Empty Error"
        WalkerList(14) = "Oil Head Error"
        WalkerList(15) = "OLS Late Error"
        WalkerList(16) = "OLS On Error"
        WalkerList(17) = "Reverse Travel Error"
        WalkerList(18) = "Forward Travel Error"

    End Sub

    ''' <summary>
    ''' Sets lblHelp to troubleshooting text for a grid row; it is used for Walker row clicks and
    ''' for the initial text of both types. Rows 5-6, 10-11, 13-14 and 15-16 share text, and an
    ''' index with no Case clears the label.
    ''' </summary>
    Private Sub ErrorHelp(index As Integer)
        'show the user some help on each error
        Dim s As String = ""
        Select Case index
            Case 0
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine failed to seat onto lane. Check whisker adjustment." & vbCr &
                    "2. Gutters or gutter bumper high centered machine." & vbCr &
                    "3. Check Drive Board status lights then look at chart for error code." & vbCr & vbCr &
                    "Turning Machine OFF Resets Bypass" & vbCr & vbCr &
                    "Travel errors are created when input 7 fails to receive pulses from the LDS sensor. " & vbCr & vbCr &
                    "Another cause is when the motor is slow in getting up to speed which could be an acceleration adjustment on the drive board." & vbCr & vbCr &
                    "If the motor works then look for problems related to the LDS or drive speed. " & vbCr & vbCr &
                    "If the motor does not work then look for problems with the drive board and/or the motors."


            Case 1
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine traveled off the pindeck." & vbCr &
                    "2. Gutters or gutter bumper high centered machine." & vbCr &
                    "3. Check Drive Board status lights then look at chart for error code." & vbCr &
                    "4. Fail Safe switch stuck on or tripped too soon, check switch and adjustment." & vbCr & vbCr &
                    "Travel errors are created when input 7 fails to receive pulses from the LDS sensor. " & vbCr & vbCr &
                    "Another cause is when the motor is slow in getting up to speed which could be an acceleration adjustment on the drive board." & vbCr & vbCr &
                    "If the motor works then look for problems related to the LDS or drive speed. " & vbCr & vbCr &
                    "If the motor does not work then look for problems with the drive board and/or the motors."

            Case 2
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Motor not running." & vbCr &
                    "2. Sensor target loose on shaft." & vbCr &
                    "3. Problem with moving heads in oil or cleaning compartment." & vbCr & vbCr &
                    "This error is generated when input 1 does not receive a pulse in .5 seconds of motor start." & vbCr & vbCr &
                    "If the motor does not run check the motor control status lights for an error. Turn machine off and on to reset controller error." & vbCr & vbCr &
                    "If the motor runs then check input 1, it may be necessary to remove power to head drive to be able to manually move the oil head. Remove  cover to inspect head drive sensor. "

            Case 3
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Must be out of Duster Cloth." & vbCr &
                    "2.  Duster up switch input 10 is stuck on." & vbCr &
                    "3.  Motor not working check fuse. " & vbCr & vbCr &
                    "This error is generated when input 10 fails to go off when unwinding cloth." & vbCr & vbCr &
                    "Out of cloth is the most common reason for this error but it is possible for the switch to stick or get damaged." & vbCr & vbCr &
                    "Have seen so much cloth unwound that it wound back up on the fresh roll and made it look like it was put on backward causing this error. "
            Case 4
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Machine was started too far from foul line." & vbCr &
                    "2.  OLS switch is not working." & vbCr &
                    "3.  Machine moving very slow to foul line. " & vbCr & vbCr &
                    "This error is generated when the On Lane Switch input 0 does not turn on in the set amount of time. " & vbCr & vbCr &
                    "The OLS switch is on the 10 pin side of the LDS shaft. The switch must operate to properly start the machine operating on the lane." & vbCr & vbCr &
                    "In most cases this error happens because the machine is too far from foul line or is traveling slow. If slow check drive motor controls. "
            Case 5 To 6
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  You are out of  Oil or Cleaner" & vbCr &
                    "2.  Float switch is stuck or failed." & vbCr &
                    "3.  Problem with wire" & vbCr & vbCr &
                    "Float errors are generated when input 102 oil or 103 cleaner goes off." & vbCr & "Crap in the tanks can cause the floats to fail so it is  best to use a clean funnel." & vbCr & vbCr &
                    "It is possible to bypass a bad float by using a jumper supplied with the machine. The jumper is located in the oil and cleaner tank compartment. Don() 't cut a wire when cutting wire tie."
            Case 7
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Ran to the back for a reset while changing cloth and forgot to reset it." & vbCr &
                    "2.  New Employee" & vbCr &
                    "3.  Put half a roll on and set Present Unwind Time too high." & vbCr & vbCr &
                    "RESETTING THE CLOTH BEFORE EMPTY IS NOT GOOD! CAN CAUSE STRIPPING PROBLEMS!" & vbCr & " FAILING TO RESET WILL USE AN EXTREME AMOUNT OF CLOTH!!"
            Case 8
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Duster up switches not working." & vbCr &
                    "2.  Duster cloth came loose from core when it ran empty." & vbCr &
                    "3. Windup motor not working, check fuse. " & vbCr & vbCr &
                    "This error is generated when the duster fails to windup the cloth and turn on input 10." & vbCr & vbCr &
                    "It is possible to have a broken PVC pipe. Inspect PVC and motor drive hubs." & vbCr & vbCr &
                    "There could be problems with the motor so an inspection of the fuse, relay and wiring will be needed. "
            Case 9
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.   LDS Wheel was rotated around to switch from the last cleaning or inspection. Rotate wheel away from switch." & vbCr &
                    "2.  OLS switch is not working." & vbCr & vbCr &
                    "This error is generated when the On Lane Switch input 0 is on before starting the machine. If the switch sticks the error will also occur while the machine is running but the error will happen on the approach. " & vbCr & vbCr &
                    "Normally this error happens after a cleaning or just someone playing with the LDS shaft. Random errors means you should inspect the switch."
            Case 10 To 11
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. If motor is not running, check fuse, motor connections and relay." & vbCr &
                    "2. If motor is running check switches. " & vbCr &
                    "3. Look below to see position of switches or if one is stuck, only one should be on at a time. " & vbCr & vbCr &
                    "This error is generated when inputs 4 brush up or 5 brush down do not turn on within 3.5 seconds of motor start." & vbCr & vbCr &
                    "If one switch sticks on the opposite error will be displayed. The error screens show both switches to indicate this." & vbCr & vbCr &
                    "If the motor does not run check fuse, relays and wiring for damage. " & vbCr & vbCr &
                    "If the motor runs check switch adjustments and connections."
            ' Row 12 opens the StepperError dialog modally instead of showing text; s stays empty,
            ' so the label is cleared once the dialog closes.
            Case 12
                'show the stepper motor error display here
                Dim mStepper As New StepperError
                mStepper.ShowDialog()
            Case 13 To 14
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine drive motors starting too slowly." & vbCr &
                    "2. Input 106 not working, push machine  to check sensor." & vbCr &
                    "3. Motor failed to start." & vbCr & vbCr &
                    "Turning Machine OFF Resets Bypass" & vbCr & vbCr &
                    "This error is generated when one of the approach inputs 105 & 106 fail to receive pulses when the motors run.  " & vbCr & vbCr &
                    "Check for damage in the area of the sensor. Push the machine to see if the sensor works, a button in the error screen will flash." & vbCr & vbCr &
                    "If the 7 pin motor is not working and the 10 pin is check CR1, CR2 and CR4 for any problems. " & vbCr & vbCr &
                    "If both motors are not running then check the drive board and relays CR12 and CR13 for problems."
            Case 15 To 16
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. If motor is not running, check fuse, motor connections and relay." & vbCr &
                    "2. If motor is running check switches. " & vbCr &
                    "3. Look below to see position of switches or if one is stuck, only one should be on at a time. " & vbCr & vbCr &
                    "This error is generated when inputs 101 squeegee up or 100 squeegee down do not turn on within 3.5 seconds of motor start." & vbCr & vbCr &
                    "If one switch sticks on the opposite error will be displayed. The error screens show both switches to indicate this." & vbCr & vbCr &
                    "If the motor does not run in output test check fuse, relays and wiring for damage. " & vbCr & vbCr &
                    "If the motor runs check switch adjustments and connections."

            Case 17
                s = " COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Tank missing." & vbCr &
                    "2. Switch failed." & vbCr &
                    "3. Problem with wire."
            Case 18
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Check Whisker switch adjustment." & vbCr &
                    "2. Could be bent up from a few impacts. " & vbCr &
                    "Either whisker will cause this error so both will need to be checked for faults." & vbCr & vbCr &
                    "Whisker errors are generated when the whisker is already pulled away from switch when the machine is started. " & vbCr & vbCr &
                    "A bent up whisker can cause this or a poorly adjusted switch. Input 109 is for the 7 pin and input 110 is for the 10 pin.  " & vbCr &
                    "Your whiskers will do a good job if kept in good shape and adjustment."
            Case 19
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine programmed for wrong lane and found the foul light in the way." & vbCr &
                    "2. Gutter Bumper sticking up, been there seen that." & vbCr &
                    "3. Possible Bumper switch problem from being crashed  a few times, check input 111."
            Case 20
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Fuse has blown." & vbCr &
                    "2. Sensor is damaged." & vbCr &
                    "3. Problem with Drive Board."

                ' Row 20 sets text and also opens BufferError modally; the label shows the text
                ' only after that dialog closes.
                Dim mBuffer As New BufferError
                mBuffer.ShowDialog()

        End Select
        lblHelp.Text = s

    End Sub
    ''' <summary>
    ''' FLEX row help, with its own row-to-text mapping: the same texts as ErrorHelp appear under
    ''' other row numbers. Rows above 14, including rows 15, 16, 17 and 20, which LoadGridSettings
    ''' does not hide for FLEX, match no Case and clear the label.
    ''' </summary>
    Private Sub IONHelp(index As Integer)
        'show the user some help on each error
        Dim s As String = ""
        Select Case index
            Case 0
                'improper seat
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine programmed for wrong lane and found the foul light in the way." & vbCr &
                    "2. Gutter Bumper sticking up, been there seen that." & vbCr &
                    "3. Possible Bumper switch problem from being crashed  a few times, check input 111."
            Case 1 To 2 ' squeegee up or down
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. If motor is not running, check fuse, motor connections and relay." & vbCr &
                    "2. If motor is running check switches. " & vbCr &
                    "3. Look below to see position of switches or if one is stuck, only one should be on at a time. " & vbCr & vbCr &
                    "This error is generated when inputs 101 squeegee up or 100 squeegee down do not turn on within 3.5 seconds of motor start." & vbCr & vbCr &
                    "If one switch sticks on the opposite error will be displayed. The error screens show both switches to indicate this." & vbCr & vbCr &
                    "If the motor does not run in output test check fuse, relays and wiring for damage. " & vbCr & vbCr &
                    "If the motor runs check switch adjustments and connections."
            Case 3 To 4
                'brush up or down
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. If motor is not running, check fuse, motor connections and relay." & vbCr &
                    "2. If motor is running check switches. " & vbCr &
                    "3. Look below to see position of switches or if one is stuck, only one should be on at a time. " & vbCr & vbCr &
                    "This error is generated when inputs 4 brush up or 5 brush down do not turn on within 3.5 seconds of motor start." & vbCr & vbCr &
                    "If one switch sticks on the opposite error will be displayed. The error screens show both switches to indicate this." & vbCr & vbCr &
                    "If the motor does not run check fuse, relays and wiring for damage. " & vbCr & vbCr &
                    "If the motor runs check switch adjustments and connections."
            Case 5
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Ran to the back for a reset while changing cloth and forgot to reset it." & vbCr &
                    "2.  New Employee" & vbCr &
                    "3.  Put half a roll on and set Present Unwind Time too high." & vbCr & vbCr &
                    "RESETTING THE CLOTH BEFORE EMPTY IS NOT GOOD! CAN CAUSE STRIPPING PROBLEMS!" & vbCr & " FAILING TO RESET WILL USE AN EXTREME AMOUNT OF CLOTH!!"
            Case 6
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Duster up switches not working." & vbCr &
                    "2.  Duster cloth came loose from core when it ran empty." & vbCr &
                    "3. Windup motor not working, check fuse. " & vbCr & vbCr &
                    "This error is generated when the duster fails to windup the cloth and turn on input 10." & vbCr & vbCr &
                    "It is possible to have a broken PVC pipe. Inspect PVC and motor drive hubs." & vbCr & vbCr &
                    "There could be problems with the motor so an inspection of the fuse, relay and wiring will be needed. "
            Case 7
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Must be out of Duster Cloth." & vbCr &
                    "2.  Duster up switch input 10 is stuck on." & vbCr &
                    "3.  Motor not working check fuse. " & vbCr & vbCr &
                    "This error is generated when input 10 fails to go off when unwinding cloth." & vbCr & vbCr &
                    "Out of cloth is the most common reason for this error but it is possible for the switch to stick or get damaged." & vbCr & vbCr &
                    "Have seen so much cloth unwound that it wound back up on the fresh roll and made it look like it was put on backward causing this error. "
            Case 8 To 9
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  You are out of  Oil or Cleaner" & vbCr &
                    "2.  Float switch is stuck or failed." & vbCr &
                    "3.  Problem with wire" & vbCr & vbCr &
                    "Float errors are generated when input 102 oil or 103 cleaner goes off." & vbCr & "Crap in the tanks can cause the floats to fail so it is  best to use a clean funnel." & vbCr & vbCr &
                    "It is possible to bypass a bad float by using a jumper supplied with the machine. The jumper is located in the oil and cleaner tank compartment. Don() 't cut a wire when cutting wire tie."
            Case 10
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Motor not running." & vbCr &
                    "2. Sensor target loose on shaft." & vbCr &
                    "3. Problem with moving heads in oil or cleaning compartment." & vbCr & vbCr &
                    "This error is generated when input 1 does not receive a pulse in .5 seconds of motor start." & vbCr & vbCr &
                    "If the motor does not run check the motor control status lights for an error. Turn machine off and on to reset controller error." & vbCr & vbCr &
                    "If the motor runs then check input 1, it may be necessary to remove power to head drive to be able to manually move the oil head. Remove  cover to inspect head drive sensor. "
            Case 11
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.  Machine was started too far from foul line." & vbCr &
                    "2.  OLS switch is not working." & vbCr &
                    "3.  Machine moving very slow to foul line. " & vbCr & vbCr &
                    "This error is generated when the On Lane Switch input 0 does not turn on in the set amount of time. " & vbCr & vbCr &
                    "The OLS switch is on the 10 pin side of the LDS shaft. The switch must operate to properly start the machine operating on the lane." & vbCr & vbCr &
                    "In most cases this error happens because the machine is too far from foul line or is traveling slow. If slow check drive motor controls. "
            Case 12
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1.   LDS Wheel was rotated around to switch from the last cleaning or inspection. Rotate wheel away from switch." & vbCr &
                    "2.  OLS switch is not working." & vbCr & vbCr &
                    "This error is generated when the On Lane Switch input 0 is on before starting the machine. If the switch sticks the error will also occur while the machine is running but the error will happen on the approach. " & vbCr & vbCr &
                    "Normally this error happens after a cleaning or just someone playing with the LDS shaft. Random errors means you should inspect the switch."
            Case 13
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine traveled off the pindeck." & vbCr &
                    "2. Gutters or gutter bumper high centered machine." & vbCr &
                    "3. Check Drive Board status lights then look at chart for error code." & vbCr &
                    "4. Fail Safe switch stuck on or tripped too soon, check switch and adjustment." & vbCr & vbCr &
                    "Travel errors are created when input 7 fails to receive pulses from the LDS sensor. " & vbCr & vbCr &
                    "Another cause is when the motor is slow in getting up to speed which could be an acceleration adjustment on the drive board." & vbCr & vbCr &
                    "If the motor works then look for problems related to the LDS or drive speed. " & vbCr & vbCr &
                    "If the motor does not work then look for problems with the drive board and/or the motors."
            Case 14
                s = "COMMON POSSIBLE CAUSES" & vbCr &
                    "1. Machine failed to seat onto lane. Check whisker adjustment." & vbCr &
                    "2. Gutters or gutter bumper high centered machine." & vbCr &
                    "3. Check Drive Board status lights then look at chart for error code." & vbCr & vbCr &
                    "Turning Machine OFF Resets Bypass" & vbCr & vbCr &
                    "Travel errors are created when input 7 fails to receive pulses from the LDS sensor. " & vbCr & vbCr &
                    "Another cause is when the motor is slow in getting up to speed which could be an acceleration adjustment on the drive board." & vbCr & vbCr &
                    "If the motor works then look for problems related to the LDS or drive speed. " & vbCr & vbCr &
                    "If the motor does not work then look for problems with the drive board and/or the motors."

        End Select
        lblHelp.Text = s

    End Sub

    Private Sub btnRead_MouseEnter(sender As Object, e As EventArgs) Handles btnRead.MouseEnter, btnReport.MouseEnter
        ' Both buttons share these handlers, and sender is assigned to a LabelControl, so only
        ' controls of that type can be wired here. Hover enlarges the font to 20.
        Dim mLabel As DevExpress.XtraEditors.LabelControl = sender
        mLabel.Font = HoverFont(mLabel.Font.FontFamily, 20)
    End Sub

    Private Sub btnRead_MouseLeave(sender As Object, e As EventArgs) Handles btnRead.MouseLeave, btnReport.MouseLeave
        Dim mLabel As DevExpress.XtraEditors.LabelControl = sender
        ' Leaving returns the font to size 16 in the same family.
        mLabel.Font = HoverFont(mLabel.Font.FontFamily, 16)
    End Sub

    ''' <summary>
    ''' The clicked row index picks the help text, and the machine type picks the routine; other
    ''' types leave the label unchanged.
    ''' </summary>
    Private Sub grd_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles grd.CellClick
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                ErrorHelp(e.Row)
            Case MachineFunctions.Machine.FLEX
                IONHelp(e.Row)
        End Select
    End Sub
End Class
