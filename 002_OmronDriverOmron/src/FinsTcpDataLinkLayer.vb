' Sends FINS frames to a controller over TCP and raises events for replies, closed connections and
' errors. SendData and SendFinsFrame queue byte arrays, and the first send starts a background
' thread that connects, does a FINS connect handshake, then sends queued packets one at a time.
' Each send posts an asynchronous receive whose callback rebuilds a length-prefixed reply and
' either marks the handshake done or hands the frame to ProcessResponse. NotReady holds back the
' next packet until a reply is processed, the InterPacketDelay timer elapses or the send loop's
' wait runs out. Dispose stops the thread and closes the socket.
Imports OmronDriver.Common
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Friend Class FinsTcpDataLinkLayer
    Implements IDisposable

    Private WithEvents TCPSocket As Socket
    Public Event DataReceived As EventHandler(Of PlcComEventArgs)
    Public Event ConnectionClosed As EventHandler
    Public Event ComError As EventHandler(Of PlcComErrorEventArgs)
    Private WithEvents InterPacketDelay As RestartableTimer
    Private m_IPAddress As String = "10.10.50.32"
    Private m_TcpipPort As UShort = 5000
    ''' <summary>
    ''' Locked on every enqueue and dequeue, because SendData runs on caller threads while
    ''' SendQueProcessor runs on its own thread.
    ''' </summary>
    Private SendQue As New Queue(Of Byte())
    Private StopThread As Boolean
    Private ThreadStarted As Boolean
    ''' <summary>
    ''' SendData starts this thread only while ThreadStarted is False and StopThread is not set; the
    ''' thread itself sets and clears ThreadStarted.
    ''' </summary>
    Private SendQueueThread As New Threading.Thread(AddressOf SendQueProcessor)
    ''' <summary>
    ''' Set by EDataReceived or ProcessResponse when a reply arrives; CreateFINSConnection polls it
    ''' to end its wait.
    ''' </summary>
    Private Responded As Boolean
    ''' <summary>
    ''' True from each send until a reply is processed or InterPacketDelay elapses; the send loop
    ''' waits on it before sending the next packet.
    ''' </summary>
    Private NotReady As Boolean

    Public Property IPAddress() As String
        Get
            Return m_IPAddress.ToString
        End Get
        Set(ByVal value As String)
            ' Only a connected socket is closed and cleared here; connect then builds a new socket
            ' for the new address on the next attempt.
            If Me.TCPSocket IsNot Nothing Then
                If Me.TCPSocket.Connected Then
                    ' The socket is only dropped when the address (an IP address or a host name)
                    ' actually changes.
                    If Not String.Equals(m_IPAddress, value, StringComparison.OrdinalIgnoreCase) Then 'Close the existing connection to init a new one
                        Me.TCPSocket.Close()
                        Me.TCPSocket = Nothing
                    End If
                End If
            End If
            m_IPAddress = value
        End Set
    End Property

    Public Property TcpipPort() As UShort
        Get
            Return m_TcpipPort
        End Get
        Set(ByVal value As UShort)
            m_TcpipPort = value
        End Set
    End Property

    Public ReadOnly Property SendQueDepth() As Integer
        Get
            Return SendQue.Count
        End Get
    End Property

    Public Sub New()
        InterPacketDelay = New RestartableTimer(New System.Threading.TimerCallback(AddressOf InterPacketDelay_Elapsed), 200)
    End Sub

    Public Sub New(ByVal ipAddress As String)
        Me.IPAddress = ipAddress
        InterPacketDelay = New RestartableTimer(New System.Threading.TimerCallback(AddressOf InterPacketDelay_Elapsed), 200)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Waits up to 500 × 5 ms = 2.5 s for the send thread to see StopThread and clear
    ''' ThreadStarted, plus a fixed 100 ms, before closing the socket that thread uses.
    ''' </summary>
    Public Sub dispose(ByVal disposing As Boolean)
        If disposing Then
            Dim LoopCount As Integer
            StopThread = True
            If SendQueueThread IsNot Nothing Then
                While LoopCount < 500 And ThreadStarted
                    LoopCount += 1
                    Thread.Sleep(5)
                End While
            End If
            Thread.Sleep(100)
            SendQueueThread = Nothing
            If Me.TCPSocket IsNot Nothing Then
                Me.TCPSocket.Close()
                Me.TCPSocket = Nothing
            End If
        End If
    End Sub

    Public Function SendData(ByVal data() As Byte) As Integer
        If data IsNot Nothing Then
            ' Nothing or empty arrays are ignored. The packet is queued before the thread is
            ' started, so the thread finds it on its first pass.
            If data.Length > 0 Then
                SyncLock SendQue
                    SendQue.Enqueue(data)
                End SyncLock
                Dim LoopCount As Integer
                If Not ThreadStarted And Not StopThread Then
                    ' Start is retried up to 100 times, 10 ms apart, until the new thread sets
                    ' ThreadStarted; a ThreadStateException is appended to DriverErrorLog.log in
                    ' the working directory.
                    While LoopCount < 100 And Not ThreadStarted
                        Try
                            Me.SendQueueThread.Start()
                        Catch ex As System.Threading.ThreadStateException
                            Dim sw As New System.IO.StreamWriter("DriverErrorLog.log", True)
                            sw.WriteLine("FINSTCPSendData-" & ex.Message)
                            sw.Close()
                        End Try
                        Thread.Sleep(10)
                        LoopCount += 1
                    End While
                End If
            End If
        End If
    End Function

    Public Function SendFinsFrame(ByVal ff As FINSFrame) As Integer
        ' The FINS frame is wrapped in a FinsTCPFrame and its byte stream goes through the same
        ' queue as raw SendData payloads.
        Dim ft As New FinsTCPFrame(2, ff)
        SendData(ft.GetByteStream)
    End Function

    Private Sub SendQueProcessor()
        ThreadStarted = True
        ' A failed connect is reported as ComError and ends this thread.
        If Me.TCPSocket Is Nothing OrElse Not Me.TCPSocket.Connected Then
            Try
                Me.connect()
            Catch ex As Exception
                ThreadStarted = False
                RaiseEvent ComError(Me, New Common.PlcComErrorEventArgs(-1, ex.Message))
                Exit Sub
            End Try
        End If
        While Not StopThread
            Dim data As Byte() = Nothing
            SyncLock SendQue
                If SendQue.Count > 0 Then data = SendQue.Dequeue
            End SyncLock
            If data IsNot Nothing Then
                Dim delayCount As Integer = 0
                If InterPacketDelay IsNot Nothing Then
                    ' Waits while NotReady for at most 1000 × 10 ms = 10 s, then sends anyway.
                    While delayCount < 1000 And NotReady
                        System.Threading.Thread.Sleep(10)
                        delayCount += 1
                    End While
                End If
                NotReady = True
                Try
                    Dim so As New Common.TcpStateObject
                    so.WorkSocket = Me.TCPSocket
                    ' Each packet posts a receive with a new state object, so its reply is rebuilt
                    ' from offset 0 in a fresh buffer.
                    Me.TCPSocket.BeginReceive(so.data, 0, so.data.Length, SocketFlags.None, AddressOf EDataReceived, so)
                    Me.TCPSocket.SendBufferSize = 1
                    Me.TCPSocket.Send(data, data.Length, SocketFlags.None)
                Catch ex As Exception
                    Me.Disconnect()
                    Me.TCPSocket = Nothing
                    RaiseEvent ConnectionClosed(Me, EventArgs.Empty)
                End Try
                ' Started after every packet, sent or not, so NotReady is cleared after the timer
                ' interval even when no reply comes.
                InterPacketDelay.Start()
            Else
                Thread.Sleep(25)
            End If
        End While
        ThreadStarted = False
    End Sub

    Private Sub connect()
        Dim ep As IPEndPoint
        Dim hostEntry As IPHostEntry
        Dim IP As System.Net.IPAddress = New System.Net.IPAddress(0)

        'connect TCP
        If System.Net.IPAddress.TryParse(m_IPAddress, IP) Then
            ep = New IPEndPoint(IP, m_TcpipPort)
        Else
            Try
                hostEntry = System.Net.Dns.GetHostEntry(Me.m_IPAddress)
                ep = New IPEndPoint(hostEntry.AddressList(0), m_TcpipPort)
            Catch ex As Exception
                Throw New PlcDriverException("Can't resolve the address " & Me.m_IPAddress)
            End Try
        End If

        ' Connect to first IP address resolved by name
        If Me.TCPSocket Is Nothing Then
            Me.TCPSocket = New Socket(ep.AddressFamily, System.Net.Sockets.SocketType.Stream, ProtocolType.Tcp)
            Me.TCPSocket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.KeepAlive, 5000)
            Me.TCPSocket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.KeepAlive, True)
            Me.TCPSocket.SendTimeout = 2000
            Me.TCPSocket.ReceiveBufferSize = 8208
        End If

        Me.TCPSocket.Blocking = False

        Me.TCPSocket.BeginConnect(ep, New System.AsyncCallback(AddressOf ConnectCallback), Nothing)

        Dim loops As Integer
        ' Polls Connected every 50 ms, up to 100 times (about 5 s); on timeout the socket is
        ' closed and cleared and the exception reaches SendQueProcessor, which reports it as
        ' ComError.
        While Not Me.TCPSocket.Connected And loops < 100
            Thread.Sleep(50)
            loops += 1
        End While

        If loops >= 100 Then
            Me.TCPSocket.Close()
            Me.TCPSocket = Nothing
            Throw New PlcDriverException("Could not connect to " & Me.m_IPAddress & ". ")
        Else
            Me.TCPSocket.Blocking = True
        End If

        ' Poll takes microseconds, so this waits 2 ms for the socket to be writable before the
        ' handshake.
        If Not TCPSocket.Poll(2000, SelectMode.SelectWrite) Then
            Me.TCPSocket.Close()
            Me.TCPSocket = Nothing
            Throw New PlcDriverException("Could not connect to " & Me.m_IPAddress & ". ")

        Else
            'reply to create FINS connection
            CreateFINSConnection()
        End If
    End Sub

    ''' <summary>
    ''' Closes the socket but keeps the reference, so code that needs a fresh connect must also set
    ''' TCPSocket to Nothing, as SendQueProcessor does.
    ''' </summary>
    Public Sub Disconnect()
        If Me.TCPSocket IsNot Nothing Then
            Me.TCPSocket.Close()
        End If
    End Sub

    Private Sub ConnectCallback(ByVal ar As IAsyncResult)
        Try
            ' EndConnect failures are only reported here; connect still ends through its own
            ' timeout loop.
            Me.TCPSocket.EndConnect(ar)
        Catch ex As Exception
            Dim myEx As New Common.PlcComErrorEventArgs(-1, "TCP Connection failed" & ex.Message)
            RaiseEvent ComError(Me, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a fixed 20-byte connect header with a receive posted first, then waits up to 1000 × 5
    ''' ms = 5 s for Responded. It returns after the wait whether or not a reply came.
    ''' </summary>
    Private Sub CreateFINSConnection()
        Dim finsHead As Byte() = New Byte(19) {}
        'Create Connect
        finsHead(0) = &H46
        finsHead(1) = &H49
        finsHead(2) = &H4E
        finsHead(3) = &H53
        ' Bytes 4 to 7 are the length field that EDataReceived reads; 12 bytes follow the 8-byte
        ' prefix, giving the 20-byte header.
        finsHead(7) = &HC
        finsHead(11) = 0
        finsHead(15) = 0
        finsHead(19) = 0
        Responded = False
        Dim ts As New Common.TcpStateObject
        ts.WorkSocket = Me.TCPSocket
        Me.TCPSocket.BeginReceive(ts.data, 0, ts.data.Length, SocketFlags.None, AddressOf EDataReceived, ts)
        TCPSocket.Send(finsHead)
        Dim loops As Integer
        While loops < 1000 And Not Responded
            System.Threading.Thread.Sleep(5)
            loops += 1
        End While
    End Sub

    Public Sub EDataReceived(ByVal ar As System.IAsyncResult)
        Dim so As Common.TcpStateObject = ar.AsyncState
        Dim GetSckt As Socket = so.WorkSocket
        Try
            Dim received As Integer = GetSckt.EndReceive(ar)
            ' A zero-byte read means the peer closed the connection.
            If received = 0 Then 'the peer closed the connection
                RaiseEvent ConnectionClosed(Me, EventArgs.Empty)
                Exit Sub
            End If
            so.CurrentIndex += received
        Catch ex As Exception
            Dim myEx As New Common.PlcComErrorEventArgs(-1, "Failed data receive")
            RaiseEvent ComError(Me, myEx)
            Exit Sub
        End Try
        Try
            If so.CurrentIndex >= 8 Then
                ' Big-endian length of the bytes after the 8-byte prefix; for example 00 00 00 0C
                ' gives 12, so the frame is complete at CurrentIndex 20. A length above 65535
                ' makes CUShort throw, which is reported as ComError -2.
                Dim ExpectedLength As UShort = CUShort((CInt(so.data(4)) << 24) + (CInt(so.data(5)) << 16) + (CInt(so.data(6)) << 8) + so.data(7))
                If so.CurrentIndex < ExpectedLength + 8 Then
                    ' Partial frame: keep reading into the same buffer after the bytes already
                    ' received.
                    GetSckt.BeginReceive(so.data, so.CurrentIndex, so.data.Length - so.CurrentIndex, 0, AddressOf EDataReceived, so)
                Else 'End of Packet received - get it on with.

                    ' After a complete frame no new receive is posted here; the next one comes
                    ' from the next send or handshake.
                    Dim fr As New FinsTCPFrame(so.data, 0, so.CurrentIndex)

                    If fr.CommandCode = FinsTcpCommand.CONNECT Then
                        'got FINS registration
                        Me.Responded = True
                    Else
                        Me.ProcessResponse(fr)
                        Me.NotReady = False
                    End If

                End If
            Else
                GetSckt.BeginReceive(so.data, so.CurrentIndex, so.data.Length - so.CurrentIndex, 0, AddressOf EDataReceived, so)
            End If
        Catch ex As Exception
            RaiseEvent ComError(Me, New Common.PlcComErrorEventArgs(-2, ex.Message & "- edr(2)"))
            Exit Sub
        End Try
    End Sub

    Private Sub ProcessResponse(ByVal response As FinsTCPFrame)
        Me.Responded = True
        Dim responseFrame() As Byte = response.GetByteStream

        If response.ErrorCode = 0 Then
            If responseFrame.Length > 0 Then
                ' Copies everything after the first 16 bytes of the stream; for a 30-byte stream
                ' resp has 14 bytes, taken from indices 16 to 29.
                Dim resp(responseFrame.Length - 17) As Byte
                Dim i As Integer
                While i < resp.Length And i < responseFrame.Length - 16
                    resp(i) = responseFrame(i + 16)
                    i += 1
                End While
                Dim pcea As New PlcComEventArgs(resp, Nothing, response.FINSFrame.Header.ServiceId)
                RaiseEvent DataReceived(Me, pcea)
            End If

        Else
            If responseFrame.Length > 0 Then
                ' Only the low byte of ErrorCode is passed on, and the service ID is 0 when the
                ' reply has no FINS frame.
                Dim pcea As New PlcComErrorEventArgs(CByte(response.ErrorCode And &HFF), Nothing, If(response.FINSFrame Is Nothing, CByte(0), response.FINSFrame.Header.ServiceId))
                RaiseEvent ComError(Me, pcea)
            End If

        End If
    End Sub

    Private Sub InterPacketDelay_Elapsed(ByVal state As Object)
        ' Clears NotReady so a missing reply does not hold the queue, then pauses the timer until
        ' the send loop starts it after the next packet.
        NotReady = False
        If InterPacketDelay IsNot Nothing Then
            InterPacketDelay.Pause()
        End If
    End Sub
End Class
