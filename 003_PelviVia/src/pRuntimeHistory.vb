' Shows a PLC's stored run times in a 6-by-12 grid and lets the user drag, resize or leave the
' window. On load the form creates a serial FINS Host Link driver from saved settings. The Read
' button asks for 72 values starting at D01373. The driver reports the reply through DataReceived,
' which fills the grid, or reports a failure through ComError. Going back disposes the driver, so
' the next load builds a fresh one.
Imports OmronDriver131
Imports OmronDriver131.Common
Public Class pRuntimeHistory

    Dim WithEvents mOmron As Omron.FINSHostLinkCom
    Private Sub pRuntimeHistory_Load(sender As Object, e As EventArgs) Handles Me.Load
        HelpText()
        InitializeOmron()
    End Sub
    ''' <summary>
    ''' Clearing the field after Dispose lets the IsNothing check in InitializeOmron create a new
    ''' driver when the page loads again.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub
    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The driver is released before switching pages, so this page no longer holds the port.
        KillOmron()
        mMain.LoadPage(mMain.States.HistoryMonitor, Me)
    End Sub
    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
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


    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    ''' <summary>
    ''' Pressing, moving and releasing the mouse on the form or on its header moves the main window
    ''' as a whole.
    ''' </summary>
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        ' Stores the cursor's offset inside the window. For example, with Left at 100 and the
        ' cursor at X 150, posX becomes 50; moving the cursor to 200 then sets Left to 150.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "The machine will store the last 72 Run times and then start over. The reset button will appear in the Machine Running Screen. Each count is 1/10th of a second. "
    End Sub
    Private Sub InitializeOmron()
        ' A driver that already exists is kept as it is.
        If IsNothing(mOmron) Then
            mOmron = New Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' A PortStatus other than 0 or 1 leaves the driver's own data bits, parity and stop
            ' bits unchanged.
            Select Case My.Settings.PortStatus
                Case 0 'seven even two
                    mOmron.DataBits = Omron.FinsSerialDataBits.Seven
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1 'eight none one
                    mOmron.DataBits = Omron.FinsSerialDataBits.Eight
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm

            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' Async mode means results come back through the events. The form is set as the
            ' synchronizing object because the handlers update its controls.
            mOmron.SynchronizingObject = Me

        End If
    End Sub

    Private Sub btnRead_LabelClicked() Handles btnRead.LabelClicked
        mOmron.ReadAny("D01373", 72)
    End Sub

    Private Sub mOmron_DataReceived(ByVal sender As System.Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D01373"
                Dim i As Integer = 0
                ' Fills the grid column by column: value 0 goes to row 0 of column 0, value 5 to
                ' row 5, and value 6 to row 0 of column 1.
                For icol As Integer = 0 To 11
                    For irow As Integer = 0 To 5
                        Dim aDisp As String = CInt(e.Values(i)).ToString()
                        grd.Sheets(0).SetText(irow, icol, aDisp)
                        If i = 72 Then Exit Select
                        i += 1
                    Next
                Next
                doBalloon("Read Successful", 4)
        End Select
    End Sub
    Private Sub mOmron_ComError(ByVal sender As System.Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Check Connections.", 3)
    End Sub

End Class
