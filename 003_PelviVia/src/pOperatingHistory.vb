' Reads the machine's operating history from an Omron PLC over a serial FINS host link, shows it
' in a grid, and can export it to an Excel workbook. On load the page creates the PLC driver,
' using port settings chosen by a saved setting. The Read button queues eight asynchronous reads
' of 56 words each, one per grid column. The DataReceived handler then fills the matching column
' by address. When the last address arrives, a private event shows a success balloon and reveals
' the Report button, which copies the grid into a template sheet and saves it.
Imports C1.Win.C1Chart
Imports OmronDriver131.Omron
Imports OmronDriver131.Common
Imports System.IO.Ports
Imports Syncfusion.XlsIO

Public Class pOperatingHistory
    Private WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    ''' <summary>
    ''' Disposes the driver and clears the field, so InitializeOmron would build a fresh one if this
    ''' page loads again; it expects mOmron to have been created in Load.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub
    ''' <summary>
    ''' Raised only from the D09940 branch of DataReceived, which is the last of the eight reads
    ''' queued by the Read button.
    ''' </summary>
    Private Event AfterReadDone()
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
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
    ''' posX and posY hold the cursor's offset from the main form's top-left corner, taken at
    ''' mouse-down. For example, with the cursor at X=500 and Left=300, posX is 200, and moving the
    ''' cursor to 550 sets Left to 350.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Private Sub Header_MouseUp(mouse As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(mouse As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag = True Then
            mMain.Top = System.Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Header_HeaderMouseDown(mouse As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = System.Windows.Forms.Cursor.Position.X - mMain.Left
        posY = System.Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub
    Private Sub pOperatingHistory_Load(sender As Object, e As EventArgs) Handles Me.Load
        HelpText()
        InitializeOmron()
    End Sub
    Private Sub HelpText()
        lblHelp.Text = "The machine will record the Day, Month, Hour, User #, Pattern #, Start Lane, End Lane and Number of Lanes Run each time the machine completes one lane or more." & vbCr & vbCr &
         "This feature's main function is keeping track of the center's conditioning program. It can also be used to see if there were operational errors with the machine. If several restarts of the machine are recorded this could indicate possible problems." & vbCr & vbCr &
         "Each time the machine is operated it will record its Operating History. The time will display the hour in military time. If the Burn pair function is used it will show up as extra lanes counted." & vbCr & vbCr &
         "The machine will hold and display the last 56 operations."
    End Sub
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' A value of 0 selects 7 data bits, even parity and two stop bits; 1 selects 8 bits,
            ' no parity and one stop bit; any other value leaves the driver's defaults.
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
            mOmron.TreatDataAsHex = True
            ' In async mode ReadAny returns before data arrives, and results come back through
            ' DataReceived.
            mOmron.AsyncMode = True
            ' Events are marshalled onto this control's thread, so the handlers can update the
            ' grid and buttons directly.
            mOmron.SynchronizingObject = Me
        End If
    End Sub
    ''' <summary>
    ''' Each PLC address fills one grid column: D09580 to column 0, D09640 to 1, D09520 to 2, D09700
    ''' to 3, D09760 to 4, D09820 to 5, D09880 to 6 and D09940 to 7. Values 0 to 55 go to rows 0 to
    ''' 55, matching the 56 words requested; replies for other addresses are ignored.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D09580"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 0, s)
                    c += 1
                End While
            Case "D09640"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 1, s)
                    c += 1
                End While
            Case "D09520"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 2, s)
                    c += 1
                End While
            Case "D09700"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 3, s)
                    c += 1
                End While
            Case "D09760"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 4, s)
                    c += 1
                End While
            Case "D09820"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 5, s)
                    c += 1
                End While
            Case "D09880"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 6, s)
                    c += 1
                End While
            Case "D09940"
                Dim c As Integer = 0
                Dim v As Integer
                Dim s As String
                While c <= 55
                    v = e.Values(c)
                    s = v.ToString
                    grd1.Sheets(0).SetText(c, 7, s)
                    c += 1
                End While
                ' Signals completion only after the final column is written, so the report is
                ' offered once all eight columns have data.
                RaiseEvent AfterReadDone()
        End Select
    End Sub
    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        ' A communication error only shows a balloon, and the grid keeps whatever it already
        ' holds.
        doBalloon("Disconnected Check Connections.", 3)
    End Sub
    Private Sub pLanesMilesHours_AfterReadDone() Handles Me.AfterReadDone
        doBalloon("Read Successful", 4)
        btnReport.Visible = True
    End Sub
    Private Sub btnRead_LabelClicked() Handles btnRead.LabelClicked
        mOmron.ReadAny("D09580", 56)
        mOmron.ReadAny("D09640", 56)
        mOmron.ReadAny("D09520", 56)
        mOmron.ReadAny("D09700", 56)
        mOmron.ReadAny("D09760", 56)
        mOmron.ReadAny("D09820", 56)
        mOmron.ReadAny("D09880", 56)
        ' D09940 is queued last because its reply is the one that raises AfterReadDone.
        mOmron.ReadAny("D09940", 56)
    End Sub

#Region "Excel Export"
    Private Sub btnReport_LabelClicked() Handles btnReport.LabelClicked
        ' If ReportMade returns False, the page stays put and no navigation happens.
        If Not ReportMade(AddressOf DoReport) Then Exit Sub
        ' FromWhere is set before the report page is loaded.
        FromWhere = "OperatingHistory"
        mMain.LoadPage(mMain.States.Settings_Report, Me)
    End Sub
    ''' <summary>
    ''' Fills the "Report" sheet of SettingsTemplate.xlsx from the grid and saves it as
    ''' OperatingHistory.xlsx in the application folder. It writes the title and date in row 2, the
    ''' headers in row 5, and the data in rows 6 to 61, columns 1 to 8.
    ''' </summary>
    Private Sub DoReport()

        Dim xe As New ExcelEngine
        Dim xls = xe.Excel
        xls.DefaultVersion = ExcelVersion.Excel2007


        Dim wb As IWorkbook = Nothing
        Try
        Dim xlFile As String = AppPath() & "SettingsTemplate.xlsx"
        wb = xls.Workbooks.Open(xlFile)

        Dim ws = wb.Worksheets("Report")

        Dim dt As String
        ' Uses the current culture's short date format.
        dt = Date.Now.ToShortDateString

        ws.SetValue(2, 5, "Operating History")
        ws.SetValue(2, 9, dt)
        'titles
        ws.SetValue(5, 1, "Day")
        ws.SetValue(5, 2, "Month")
        ws.SetValue(5, 3, "Time")
        ws.SetValue(5, 4, "User")
        ws.SetValue(5, 5, "Pattern")
        ws.SetValue(5, 6, "Start Lane")
        ws.SetValue(5, 7, "End Lane")
        ws.SetValue(5, 8, "Lanes")
        Dim r As Integer = 6
        Dim c As Integer = 1

        ' Sheet column c takes grid column c-1, and r restarts at 6 for each column. For example,
        ' grid cell (0,0) lands at sheet (6,1) and grid cell (55,7) at (61,8).
        While c < 9

            r = 6
            Dim v As String
            For Each code In Enumerable.Range(0, 56)
                ' Cells are copied as text, so the sheet receives strings rather than numbers.
                v = grd1.ActiveSheet.GetText(code, c - 1)
                ws.SetValue(r, c, v)

                r += 1
            Next

            c += 1
        End While


        ' Any earlier export is removed before SaveAs writes the new file.
        If (System.IO.File.Exists(AppPath() & "OperatingHistory.xlsx")) Then
            System.IO.File.Delete(AppPath() & "OperatingHistory.xlsx")
        End If

        wb.SaveAs(AppPath() & "OperatingHistory.xlsx")
        Finally
        ' The workbook is closed and the engine disposed even if opening, filling or saving
        ' throws.
        If wb IsNot Nothing Then wb.Close()

        ' Turning this off stops Dispose from raising an error about an unsaved workbook, such as
        ' when the Try block failed before SaveAs.
        xe.ThrowNotSavedOnDestroy = False
        xe.Dispose()
        End Try

    End Sub
#End Region
End Class
