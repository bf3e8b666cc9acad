' Shows a machine's mile and hour counters and cleaning-mode values, read from an Omron PLC over a
' serial FINS host link, and can export them to an Excel report. Clicking Read starts a chain of
' reads: each DataReceived puts the returned word into a label, then raises AfterReadDone with its
' address, and that handler asks for the next address until the last one shows a success balloon.
' The driver is created in Load and disposed on Back. The report copies the current label texts
' into a template workbook, so it reflects the most recent read.
Imports System.IO.Ports
Imports OmronDriver131.Common
Imports MachineFunctions
Imports DevExpress.Spreadsheet
Imports Syncfusion
Imports Syncfusion.XlsIO

Public Class pLanesMilesHours
    Inherits DevExpress.XtraEditors.XtraUserControl


    ''' <summary>
    ''' Created once by InitializeOmron. KillOmron disposes it and sets it to Nothing, so the
    ''' IsNothing check in InitializeOmron would build a fresh driver if it ran again.
    ''' </summary>
    Private WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    ''' <summary>
    ''' Raised only from mOmron_DataReceived and handled by this same class. A read that ends in
    ''' ComError never raises it, so the read chain stops at the failed address.
    ''' </summary>
    Private Event AfterReadDone(ByVal Initial As String)

    ''' <summary>
    ''' When True, the read chain stops after D16042, D16056, D16062, D16063 or D16068, and the flag
    ''' is cleared. Only the first of these stops to arrive consumes it.
    ''' </summary>
    Dim LabelWasClicked As Boolean = False

    ''' <summary>
    ''' Dispose comes before clearing the reference, so the serial link is released before the page
    ''' is left.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' The driver is torn down before navigation, so a later visit starts from a new instance.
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

    ''' <summary>
    ''' Offset from the form's top-left corner to the cursor, captured on mouse down. It keeps the
    ''' grabbed point under the pointer while dragging.
    ''' </summary>
    Dim posX, posY As Integer
    Dim drag As Boolean

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False

    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            ' Example: a press at cursor (500,300) with the form at Left 400, Top 250 stores
            ' offsets 100 and 50. Moving to (600,320) then places the form at Left 500, Top 270.
            mMain.Top = System.Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub


    Public Sub AlwaysRunMe()
    End Sub

    Dim mMachine As Machine
    Dim mModel As MachineAndModel

    Private Sub pLanesMilesHours_Load(sender As Object, e As EventArgs) Handles Me.Load

        HelpText()

        InitializeOmron()
        ' The machine type and the model both come from the same MT setting. Only FLEX and PRO
        ' change the 7-pin row; any other type leaves the designer's visibility unchanged.
        mMachine = GetMachine(CInt(My.Settings.MT))
        mModel = CType(CInt(My.Settings.MT), MachineAndModel)
        Select Case mMachine
            Case Machine.FLEX
                btn7PinDriveMotorHours.Visible = False
                lbl7PinDriveMotorHours.Visible = False
            Case Machine.PRO
                btn7PinDriveMotorHours.Visible = True
                lbl7PinDriveMotorHours.Visible = True
        End Select
    End Sub

    Private Sub btnReport_LabelClicked() Handles btnReport.LabelClicked
        ' The page moves to the report page only when ReportMade returns True for the DoReport
        ' delegate.
        If Not ReportMade(AddressOf DoReport) Then Exit Sub
        ' Set before LoadPage so the value is already in place when the next page loads.
        FromWhere = "LanesMilesHours"
        mMain.LoadPage(mMain.States.Settings_Report, Me)


    End Sub

    ''' <summary>
    ''' Fills the "Report" sheet of SettingsTemplate.xlsx and saves it beside the application as
    ''' LanesMilesHours.xlsx. Column 4 holds counter values, column 7 mode names and column 10 mode
    ''' values, in rows 5 through 14. Whatever the labels show at call time is written, including
    ''' text left over from a previous read.
    ''' </summary>
    Private Sub DoReport()
        Dim Excel As New Syncfusion.XlsIO.ExcelEngine
        Dim ExcelApplication As Syncfusion.XlsIO.IApplication = Excel.Excel
        ExcelApplication.DefaultVersion = Syncfusion.XlsIO.ExcelVersion.Excel2007
        Dim Workbook As Syncfusion.XlsIO.IWorkbook = Nothing
        Dim Filename As String = AppPath() & "SettingsTemplate.xlsx"
        Try
        Workbook = ExcelApplication.Workbooks.Open(Filename)
        Dim SheetView As Syncfusion.XlsIO.IWorksheet = Workbook.Worksheets("Report")
        Dim Datey As String = Date.Now.ToShortDateString
        SheetView.SetValue(2, 5, "Lanes Miles Hours")
        SheetView.SetValue(2, 9, Datey)
        SheetView.SetValue(5, 1, "Miles Traveled")
        SheetView.SetValue(6, 1, "Buffer Brush Hours")
        SheetView.SetValue(7, 1, "Main Drive Motor Hours")
        Select Case mMachine
            Case Machine.PRO
                ' The row caption is written only for PRO, while the value cell in row 8, column 4
                ' is filled for every machine from the label text.
                SheetView.SetValue(8, 1, "7 Pin Drive Motor Hours")
        End Select
        SheetView.SetValue(9, 1, "Miles On Cushion Roller")
        SheetView.SetValue(10, 1, "Miles On Squeegee")
        SheetView.SetValue(11, 1, "Cleaner Pump Hours")
        SheetView.SetValue(12, 1, "Water Pump Hours")


        Dim column As Integer = 4

        SheetView.SetValue(5, column, lblMilesTraveled.Text)
        SheetView.SetValue(6, column, lblBufferBrushHours.Text)
        SheetView.SetValue(7, column, lblMainDriveMotorHours.Text)
        SheetView.SetValue(8, column, lbl7PinDriveMotorHours.Text)
        SheetView.SetValue(9, column, lblMilesOnCushionRoller.Text)
        SheetView.SetValue(10, column, lblMilesOnSqueegee.Text)
        SheetView.SetValue(11, column, lblCleanerPumpHours.Text)
        SheetView.SetValue(12, column, lblWaterPumpHours.Text)
        SheetView.SetValue(5, 7, "Clean and Oil")
        SheetView.SetValue(6, 7, "Oil Only")
        SheetView.SetValue(7, 7, "Clean Only")
        SheetView.SetValue(8, 7, "Dust Only")
        SheetView.SetValue(9, 7, "A Forward B Reverse")
        SheetView.SetValue(10, 7, "B Forward A Reverse")
        SheetView.SetValue(11, 7, "Oil Tank A")
        SheetView.SetValue(12, 7, "Oil Tank B")
        SheetView.SetValue(13, 7, "Both Tanks")
        SheetView.SetValue(14, 7, "Alternate Tanks")
        SheetView.SetValue(5, 10, lblCleanAndOilValue.Text)
        SheetView.SetValue(6, 10, lblOilOnlyValue.Text)
        SheetView.SetValue(7, 10, lblCleanOnlyValue.Text)
        SheetView.SetValue(8, 10, lblDustOnlyValue.Text)
        SheetView.SetValue(9, 10, lblAForwardBReverseValue.Text)
        SheetView.SetValue(10, 10, lblBForwardAReverseValue.Text)
        SheetView.SetValue(11, 10, lblOnlyTankAValue.Text)
        SheetView.SetValue(12, 10, lblOnlyTankBValue.Text)
        SheetView.SetValue(13, 10, lblBothTanksValue.Text)
        SheetView.SetValue(14, 10, lblAlternateTanksValue.Text)

        ' Any earlier export is deleted first, so SaveAs always writes a fresh file under the
        ' fixed name.
        If IO.File.Exists(AppPath() & "LanesMilesHours" & ".xlsx") Then
            IO.File.Delete(AppPath() & "LanesMilesHours" & ".xlsx")
        End If
        Workbook.SaveAs(AppPath() & "LanesMilesHours" & ".xlsx")
        Finally
        If Workbook IsNot Nothing Then Workbook.Close()

        ' Stops disposal from raising an error over a workbook that was never saved, for example
        ' when an exception skipped SaveAs.
        Excel.ThrowNotSavedOnDestroy = False
        Excel.Dispose()
        End Try

    End Sub

    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom()
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and 2 stop bits, and 1 selects 8 data
            ' bits, no parity and 1 stop bit. Any other value keeps the driver's own framing.
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits() = 7
                    mOmron.Parity() = Parity.Even
                    mOmron.StopBits() = StopBits.Two
                Case 1
                    mOmron.DataBits() = 8
                    mOmron.Parity() = Parity.None
                    mOmron.StopBits() = StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' Ties the driver's events to this control. Their handlers set label text directly and
            ' start the next read.
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "To reset the Hours or Miles press on the function and the button next to the Touch Screen. The functions that can reset are:" & vbCr _
            & vbCr & "MILES ON SQUEEGEE" _
            & vbCr & "BUFFER BRUSH HOURS" _
            & vbCr & "MAIN DRIVE MOTOR HOURS" _
            & vbCr & "CLEANER PUMP HOURS" _
            & vbCr & "WATER PUMP HOURS"
    End Sub

    Private Sub btnRead_LabelClicked() Handles btnRead.LabelClicked
        ' Only the first address is requested here; every later read is issued from
        ' pLanesMilesHours_AfterReadDone.
        mOmron.ReadAny("D16031", 1)
    End Sub

    ''' <summary>
    ''' Each case requests the next address after the one just received. Which label gets each value
    ''' is decided by address in mOmron_DataReceived, not by the comments here.
    ''' </summary>
    Private Sub pLanesMilesHours_AfterReadDone(ByVal Initial As String) Handles Me.AfterReadDone

        Select Case Initial
            Case "D16031"
                mOmron.ReadAny("D16036", 1) 'Miles on Cushion Roller
            Case "D16036"
                mOmron.ReadAny("D16042", 1) 'Miles Traveled

            Case "D16042"
                If LabelWasClicked Then
                    LabelWasClicked = False
                    Exit Select
                End If
                mOmron.ReadAny("D16044", 1) 'Miles on Squeegee

            Case "D16044"
                mOmron.ReadAny("D16046", 1) 'Clean and Oil Value

            Case "D16046"
                mOmron.ReadAny("D16048", 1) 'Clean Only Value
            Case "D16048"
                mOmron.ReadAny("D16050", 1) 'Oil Only Value
            Case "D16050"
                mOmron.ReadAny("D16056", 1) 'Dust Only Value

            Case "D16056"
                If LabelWasClicked Then
                    LabelWasClicked = False
                    Exit Select
                End If
                mOmron.ReadAny("D16059", 1) 'Buffer Brush Hours

            Case "D16059"
                ' D16059 has no case in mOmron_DataReceived, so no label changes for it, but
                ' AfterReadDone is still raised and the chain moves on.
                mOmron.ReadAny("D16062", 1)
            Case "D16062"
                If LabelWasClicked Then
                    LabelWasClicked = False
                    Exit Select
                End If
                mOmron.ReadAny("D16063", 1)
            Case "D16063"
                If LabelWasClicked Then
                    LabelWasClicked = False
                    Exit Select
                End If
                mOmron.ReadAny("D16068", 1)

            Case "D16068"
                If LabelWasClicked Then
                    LabelWasClicked = False
                    Exit Select
                End If
                ' Asked for with a count of 6, but mOmron_DataReceived uses only Values(0). D16074
                ' through D16078 are then read one at a time.
                mOmron.ReadAny("D16073", 6)

            Case "D16073"
                mOmron.ReadAny("D16074", 1)
            Case "D16074"
                mOmron.ReadAny("D16075", 1)
            Case "D16075"
                mOmron.ReadAny("D16076", 1)
            Case "D16076"
                mOmron.ReadAny("D16077", 1)
            Case "D16077"
                mOmron.ReadAny("D16078", 1)
            Case "D16078"
                ' The balloon appears only when D16078 completes. A communication error earlier in
                ' the chain leaves this step unreached.
                doBalloon("Read Successful", 4)
        End Select
    End Sub

    Private Sub btnMilesOnSqueegee_Label_MouseDown() Handles btnMilesOnSqueegee.Label_MouseDown

    End Sub

    Private Sub btnMilesOnSqueegee_Label_MouseUp() Handles btnMilesOnSqueegee.Label_MouseUp

    End Sub

    Private Sub btnBufferBrushHours_Label_MouseDown() Handles btnBufferBrushHours.Label_MouseDown

    End Sub

    Private Sub btnBufferBrushHours_Label_MouseUp() Handles btnBufferBrushHours.Label_MouseUp

    End Sub

    Private Sub btnWaterPumpHours_Label_MouseDown() Handles btnWaterPumpHours.Label_MouseDown

    End Sub

    Private Sub btnWaterPumpHours_Label_MouseUp() Handles btnWaterPumpHours.Label_MouseUp

    End Sub

    Private Sub btnMainDriveMotorHours_Label_MouseDown() Handles btnMainDriveMotorHours.Label_MouseDown

    End Sub

    Private Sub btnMainDriveMotorHours_Label_MouseUp() Handles btnMainDriveMotorHours.Label_MouseUp

    End Sub

    Private Sub btnCleanerPumpHours_Label_MouseDown() Handles btnCleanerPumpHours.Label_MouseDown

    End Sub

    Private Sub btnCleanerPumpHours_Label_MouseUp() Handles btnCleanerPumpHours.Label_MouseUp

    End Sub

    ''' <summary>
    ''' Called once per completed read. The address is the key for both the label update and the
    ''' next step, so an address with no case here still moves the chain forward.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived

        Select Case e.PlcAddress
            Case "D16031"
                lblMilesOnCushionRoller.Text = e.Values(0)
            Case "D16036"
                lblMilesTraveled.Text = e.Values(0)
            Case "D16042"
                lblMilesOnSqueegee.Text = e.Values(0)
            Case "D16044"
                lblCleanAndOilValue.Text = e.Values(0)
            Case "D16046"
                lblCleanOnlyValue.Text = e.Values(0)
            Case "D16048"
                lblOilOnlyValue.Text = e.Values(0)
            Case "D16050"
                lblDustOnlyValue.Text = e.Values(0)
            Case "D16056"
                lblBufferBrushHours.Text = e.Values(0)
            Case "D16068"
                lblMainDriveMotorHours.Text = e.Values(0)
            Case "D16062"
                lblWaterPumpHours.Text = e.Values(0)
            Case "D16063"
                lblCleanerPumpHours.Text = e.Values(0)
            Case "D16073"
                lblAForwardBReverseValue.Text = e.Values(0)
            Case "D16074"
                lblBForwardAReverseValue.Text = e.Values(0)
            Case "D16075"
                lblOnlyTankAValue.Text = e.Values(0)
            Case "D16076"
                lblOnlyTankBValue.Text = e.Values(0)
            Case "D16077"
                lblBothTanksValue.Text = e.Values(0)
            Case "D16078"
                lblAlternateTanksValue.Text = e.Values(0)
        End Select
        ' Raised after the Select so that every received address, matched or not, continues the
        ' read sequence.
        RaiseEvent AfterReadDone(e.PlcAddress)
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As PlcComErrorEventArgs) Handles mOmron.ComError
        ' The driver's error text follows the period directly, with no space.
        doBalloon("Disconnected Check Connections." & e.ErrorMessage, 3)
    End Sub

    Private Sub btnHelp_LabelClicked() Handles btnHelp.LabelClicked
        pnHelp.Visible = True
    End Sub

    Private Sub btnCloseHelp_LabelClicked() Handles btnCloseHelp.LabelClicked
        pnHelp.Visible = False
    End Sub

End Class
