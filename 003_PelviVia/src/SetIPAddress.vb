' Lets the user find a controller on the network and save its address as the Comm setting. A scan
' lists every found address, and for each one that starts with a digit it opens a PLCTC
' connection. It then reads six DM words at 16110 on a worker thread; mPLC_ReadDone stores the
' reply in SerialNumber, which the scan reads after a 250 ms pause. Find Machine reads three words
' at 16100, and mPLC_AfterReadDone shows them on lblFoundMachine.
Imports Omron
Imports OmronDriver131.Omron

Public Class SetIPAddress

#Region "Moveable form"

    Dim posX As Integer 'x cordinates
    Dim posY As Integer 'y cordinates
    Dim drag As Boolean 'will decide if the form will be moved if mousedown

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False 'set "drag" to false so the form stops moving
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove

        If drag = True Then 'if the mouse is down
            ' Example: at mouse down the form's Left is 100 and the cursor's X is 130, so posX is
            ' 30. Moving the cursor to 200 sets Left to 170.
            Me.Top = Cursor.Position.Y - posY 'sets the top cordinate to the cursor position minus posY (the cursor position when the mouse was pressed) so the cursor is always on the same position of the form
            Me.Left = Cursor.Position.X - posX 'same with left
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True 'drag is set to true
        posX = Cursor.Position.X - Me.Left 'posX is set to the cursors x position minus the form left
        posY = Cursor.Position.Y - Me.Top 'posY is set the the cursors y position minus the form top
    End Sub

#End Region

    Private WithEvents mPLC As PLCTC
    Private PortName As String
    Private mRead As Boolean
    ''' <summary>
    ''' Read once when the form is built, so changes to the setting after that don't reach new
    ''' connections.
    ''' </summary>
    Private PortStatus As Integer = My.Settings.PortStatus

    Private mTask As System.Threading.Thread
    Private SerialNumber As String
    Private Thoughtware As String

    ''' <summary>
    ''' Keeps an existing connection as it is and only builds one from the saved Comm port when none
    ''' exists.
    ''' </summary>
    Private Sub InitializePLC()
        PortName = My.Settings.Comm
        mRead = False
        Me.Opacity = 100
        If IsNothing(mPLC) Then
            mPLC = New PLCTC(PortName, PortStatus)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the overload without arguments, this always replaces the connection with a new one
    ''' aimed at IP.
    ''' </summary>
    Private Sub InitializePLC(ByVal IP As String)
        PortName = IP
        mRead = False
        Me.Opacity = 100
        If IsNothing(mPLC) Then
            mPLC = New PLCTC(PortName, PortStatus)
        Else
            ClosePLC()
            mPLC = New PLCTC(PortName, PortStatus)
        End If
    End Sub
    ''' <summary>
    ''' A missing connection raises an exception that the empty Catch swallows, so this can be
    ''' called at any time. If ClosePort throws, mPLC keeps its old instance.
    ''' </summary>
    Private Sub ClosePLC()
        Try
            mPLC.ClosePort()
            mPLC = Nothing
        Catch ex As Exception
        End Try
    End Sub


    Private Sub InitializeOmron(ByVal IP As String)
        mOmron.BaudRate = 115200   ' Useful to lower when modifying existing
        ' A setting of 0 gives 7 data bits, even parity and two stop bits, and 1 gives 8 data
        ' bits, no parity and one stop bit. Any other value leaves the driver's own framing.
        Select Case My.Settings.PortStatus
            Case 0 ' even
                mOmron.DataBits = 7
                mOmron.Parity = System.IO.Ports.Parity.Even
                mOmron.StopBits = System.IO.Ports.StopBits.Two
            Case 1
                mOmron.DataBits = 8
                mOmron.Parity = System.IO.Ports.Parity.None
                mOmron.StopBits = System.IO.Ports.StopBits.One
            Case Else
                ' use default 
        End Select
        ' The only difference from the overload below is that the port comes from the argument
        ' instead of My.Settings.Comm.
        mOmron.PortName = IP
        mOmron.TreatDataAsHex = True
        mOmron.AsyncMode = True
        mOmron.SynchronizingObject = Me
    End Sub

    Private Sub InitializeOmron()
        mOmron.BaudRate = 115200   ' Useful to lower when modifying existing
        Select Case My.Settings.PortStatus
            Case 0 ' even
                mOmron.DataBits = 7
                mOmron.Parity = System.IO.Ports.Parity.Even
                mOmron.StopBits = System.IO.Ports.StopBits.Two
            Case 1
                mOmron.DataBits = 8
                mOmron.Parity = System.IO.Ports.Parity.None
                mOmron.StopBits = System.IO.Ports.StopBits.One
            Case Else
                ' use default 
        End Select
        mOmron.PortName = My.Settings.Comm
        mOmron.TreatDataAsHex = True
        mOmron.AsyncMode = True
        mOmron.SynchronizingObject = Me
    End Sub


    Private Sub btnSetIPAddress_Click(sender As Object, e As EventArgs) Handles btnSetIPAddress.Click


        ' Saves under the key Comm, the setting that the initializers without arguments read as
        ' the port name.
        Common.WriteSettings("Comm", txtIP.Text)
        lblIP.Text = txtIP.Text

    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        ClosePLC()
        Me.Close()
    End Sub

    Private Sub SetIPAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GetSerialNumber()
        ' Starts a new thread on each call and overwrites mTask. The result arrives later through
        ' mPLC_ReadDone.
        mTask = New Threading.Thread(AddressOf Me.ReadSerialNumber)
        mTask.Start()
    End Sub

    Private Sub ScanForIPAddress()
        lstIP.Items.Clear()
        Dim scan As MultiPort.Scan
        Dim result As String = ""

        scan = New MultiPort.Scan
        scan.Scan()

        ' Runs on the UI thread, so the form doesn't respond while the sleeps below wait.
        If scan.LastScanResults.Count = 0 Then
            lstIP.Items.Add("No IP Found, Enter IP Manually")

        Else
            result = ""
            For Each p As MultiPort.Scan.ScanResult In scan.LastScanResults
                ' Only addresses that start with a digit get a connection and a serial read.
                If IsNumeric(p.IpAddress.Substring(0, 1)) Then
                    SerialNumber = "No Serial number found"
                    System.Threading.Thread.Sleep(250)
                    Call InitializePLC(p.IpAddress)

                    System.Threading.Thread.Sleep(250)
                    Call GetSerialNumber()
                    ' The line added below uses whatever SerialNumber holds after this pause. If
                    ' the reply hasn't arrived yet, that is still the placeholder text. Entries
                    ' that skip this block show the value left from the last entry.
                    System.Threading.Thread.Sleep(250)

                End If
                result = p.IpAddress + " : " + SerialNumber + vbCrLf
                lstIP.Items.Add(result)
            Next p
        End If
        lblWait.Visible = False
    End Sub

    Private Sub btnScan_Click(sender As Object, e As EventArgs) Handles btnScan.Click
        lstIP.Items.Clear()
        Invoke(Sub() lblWait.Visible = True)
        ScanForIPAddress()

    End Sub

    Private Sub lstIP_Click(sender As Object, e As EventArgs) Handles lstIP.Click
        Dim result As String = ""
        Dim mychar As Char
        ' Keeps the text up to the first space. For an entry "x : y" that gives "x", and the "No
        ' IP Found" message gives "No".
        For Each mychar In lstIP.Text

            If mychar = " " Then Exit For
            result &= mychar

        Next

        txtIP.Text = result

    End Sub
    Private Sub ReadSerialNumber()
        ' Reads six words starting at DM 16110. The reply comes back through mPLC_ReadDone with
        ' Initial "3EEE".
        mPLC.Read(PLCTC.MemoryType.DM, "16110", 6)
    End Sub
    Private Sub ReadThoughtware()
        mPLC.Read(PLCTC.MemoryType.DM, "16100", 3)  ' Returns thoughtware
    End Sub

    ''' <summary>
    ''' Fills the same fields as mPLC_ReadDone but from the Omron driver. Here the key is "D" plus
    ''' the decimal address, and four words are joined for Thoughtware.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D" + 16110.ToString
                SerialNumber = Common.HexToString(e.Values(0)) + Common.HexToString(e.Values(1)) + Common.HexToString(e.Values(2)) + Common.HexToString(e.Values(3)) + Common.HexToString(e.Values(4)) + Common.HexToString(e.Values(5))
            Case "D" + 16100.ToString
                Thoughtware = Common.HexToString(e.Values(0)) + Common.HexToString(e.Values(1)) + Common.HexToString(e.Values(2)) + Common.HexToString(e.Values(3))
            Case Else
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ReadSerialNumber()
    End Sub

    Private Sub btnFindMachine_Click(sender As Object, e As EventArgs) Handles btnFindMachine.Click
        ReadThoughtware()
    End Sub

    Private Sub mPLC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String) Handles mPLC.ReadDone
        ' Initial carries the start address in hex: 3EEE is 16110 and 3EE4 is 16100, matching the
        ' two reads.
        Select Case Initial
            Case "3EEE"
                ' Joins the six strings in the order they were read, so the first word ends up at
                ' the front of the serial.
                SerialNumber = stringValue(0) & stringValue(1) & stringValue(2) & stringValue(3) & stringValue(4) & stringValue(5)
            Case "3EE4"
                Thoughtware = stringValue(0) & stringValue(1) & stringValue(2)
            Case Else
        End Select
    End Sub
    Private Sub mPLC_AfterReadDone(type As PLCTC.MemoryType, Initial As String) Handles mPLC.AfterReadDone
        Select Case Initial
            Case "3EE4"
                ' Invoke runs the label update on the form's thread. Only the 16100 read updates
                ' the screen; the serial read has no step after it.
                Invoke(Sub() lblFoundMachine.Text = Thoughtware)
            Case Else
        End Select
    End Sub
End Class
