' Shows the oil valve times stored in an Omron PLC in a grid, and lets the window be dragged,
' resized and closed from its header. Loading the page builds the serial FINS driver. Pressing
' Read requests 72 words starting at D01301, and the DataReceived handler fills the grid from the
' reply. One driver field is shared by all handlers, and leaving through Back disposes it before
' the next page loads.
Imports OmronDriver131

Public Class pOilValveTime


#Region "Omron"

#Region "Initialize"

    ''' <summary>
    ''' Events from this driver reach mOmron_ComError and mOmron_DataReceived; it is created in
    ''' InitializeOmron and released in KillOmron.
    ''' </summary>
    Private WithEvents mOmron As Omron.FINSHostLinkCom
    ''' <summary>
    ''' Setting the field to Nothing after Dispose lets InitializeOmron build a new driver if this
    ''' page loads again.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub

#End Region

#End Region

#Region "Page Navigation"

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.HistoryMonitor, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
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

#Region "Header Panel Mouse Movement"
    ''' <summary>
    ''' Offset of the cursor from the main window's top-left corner, captured on mouse down.
    ''' </summary>
    Private posX, posY As Integer
    Private drag As Boolean

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag = True Then
            ' Keeps the grab offset constant: with Left 100 and cursor X 150, posX is 50, so
            ' moving the cursor to X 300 puts Left at 250.
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

#End Region

    Private Sub pOilValveTime_Load(sender As Object, e As EventArgs) Handles Me.Load

        InitializeOmron()

        HelpText()
    End Sub

    Private Sub InitializeOmron()
        ' A driver is built only when none exists, so a repeated Load keeps the existing instance.
        If IsNothing(mOmron) Then
            mOmron = New Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and two stop bits, and 1 selects
            ' 8-N-1; any other value leaves these three settings unset.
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
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub btnRead_LabelClicked() Handles btnRead.LabelClicked
        ' The reply arrives through mOmron_DataReceived, which matches it by this same address
        ' string.
        mOmron.ReadAny("D01301", 72)
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "The machine will store the last 72 valve times and then start over. The reset button will appear in the Machine Running Screen. Each count is 1/50th of a second. "
    End Sub

    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        Common.doBalloon("Disconnected Check Connections.", 3)
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        ' Replies for any other address are ignored.
        Select Case e.PlcAddress
            Case "D01301"
                Dim z As Integer = 0
                ' Fills the 6-row by 12-column grid column by column, one value per cell, so value
                ' 7 lands in row 1, column 1 and value 71 in row 5, column 11.
                For c = 0 To 11
                    For r = 0 To 5
                        ' The value is shown as a raw integer count; at 1/50 second per count, 50
                        ' means one second.
                        Dim temp As String = CInt(e.Values(z)).ToString
                        grd.Sheets(0).SetText(r, c, temp)
                        If z = 72 Then
                            GoTo exit_for
                        End If
                        z = z + 1
                    Next
                Next
                ' Shown only after all 72 cells have been written.
                Common.doBalloon("Read Successful", 4)
exit_for:
        End Select
    End Sub
End Class
