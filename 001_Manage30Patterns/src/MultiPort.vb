' Puts a serial port and a TCP connection behind one set of open, write, read and close calls,
' with the choice made once in the constructor. In TCP mode an asynchronous receive loop turns
' incoming bytes into ASCII text and appends it to the StringBuilder sb. BytesToRead, ReadByte and
' DiscardInBuffer then treat that text as the input buffer. Both modes raise DataReceived when
' bytes arrive and ErrorReceived on failures. Open has to run before Write or any read.
Imports System.IO.Ports
#If NET35 Then
#Else
Imports System.Collections.Concurrent

#End If
Imports System.Collections.Generic
Imports System.Text

Imports System.Threading


Imports System.Net.Sockets
Public Class MultiPort

    Private WithEvents SerialPort As EnhancedSerialPort.SerialPort
    Private tcpClient As TcpClient
    Private buffer As Byte()
    Private sb As StringBuilder
    Private hostname As String

    Public Event DataReceived()
    Public Event ErrorReceived(message As String)

    Public Sub New(portName As String, PortStatus As Integer)
        If portName.Contains(".") Then
            tcpClient = New TcpClient()
            hostname = portName
            ' VB takes 8192 as the upper bound, so the array holds 8193 bytes, which is the most
            ' one receive can fill.
            buffer = New Byte(8192) {}
            sb = New StringBuilder()
            tcpClient.ReceiveTimeout = 5000
            Exit Sub
        End If

        SerialPort = New EnhancedSerialPort.SerialPort()
        SerialPort.PortName = portName
        If PortStatus = 0 Then
            SerialPort.Parity = Parity.Even
            SerialPort.DataBits = 7
            SerialPort.StopBits = StopBits.Two
        Else
            SerialPort.Parity = Parity.None
            SerialPort.DataBits = 8
            SerialPort.StopBits = StopBits.One                   '设定停止位（StopBits.One:具有一个停止位）
        End If
        SerialPort.BaudRate = 115200
        SerialPort.ReadTimeout = 6000
        SerialPort.WriteTimeout = 6000
        SerialPort.ReceivedBytesThreshold = 1
    End Sub
    ''' <summary>
    ''' Exactly one of SerialPort and sb is set by the constructor, so one branch always answers. In
    ''' TCP mode the count is in characters still queued, not in bytes on the socket.
    ''' </summary>
    Public Function BytesToRead() As Integer
        If SerialPort IsNot Nothing Then
            Return SerialPort.BytesToRead()
        End If
        If sb IsNot Nothing Then
            Return sb.Length
        End If
    End Function
    Friend Sub Close()
        If SerialPort IsNot Nothing Then
            SerialPort.Close()
        End If
        If tcpClient IsNot Nothing Then
            tcpClient.Close()
        End If
    End Sub
    Friend Sub Open()
        If SerialPort IsNot Nothing Then
            SerialPort.Open()
        End If
        If tcpClient IsNot Nothing Then
            ' The port is 5000 unless the name ends in ":port", as in "127.0.0.1:5001". Receiving
            ' starts only after the blocking connect succeeds.
            Dim hostAndPort = hostname.Split(":"c)
            tcpClient.Connect(hostAndPort(0), If(hostAndPort.Length > 1, CInt(hostAndPort(1)), 5000))
            tcpClient.Client.BeginReceive(buffer, 0, buffer.Length, SocketFlags.None, New AsyncCallback(AddressOf tcp_Receive), Me)
        End If
    End Sub
    Friend Function IsOpen() As Boolean
        If SerialPort IsNot Nothing Then
            Return SerialPort.IsOpen()
        End If
        If tcpClient IsNot Nothing Then
            Return tcpClient.Connected
        End If
    End Function
    ''' <summary>
    ''' Every write waits 100 ms before sending. Over TCP, characters outside ASCII are sent as '?'.
    ''' </summary>
    Public Sub Write(Buffer As String)
        Threading.Thread.Sleep(100)
        If SerialPort IsNot Nothing Then
            SerialPort.Write(Buffer)
        End If
        If tcpClient IsNot Nothing Then
            tcpClient.Client.Send(ASCIIEncoding.ASCII.GetBytes(Buffer))
        End If
    End Sub
    ''' <summary>
    ''' In TCP mode sb(0) throws when the queue is empty, so callers check BytesToRead first. Each
    ''' call removes and returns the oldest character's code.
    ''' </summary>
    Friend Function ReadByte() As Integer
        If SerialPort IsNot Nothing Then
            Return SerialPort.ReadByte()
        End If
        If sb IsNot Nothing Then
            Dim value = Asc(sb(0))
            sb.Remove(0, 1)
            Return value
        End If
    End Function
    Friend Sub DiscardInBuffer()
        If SerialPort IsNot Nothing Then
            SerialPort.DiscardInBuffer()
        End If
        If sb IsNot Nothing Then
            sb.Clear()
        End If
    End Sub
    Private Sub SerialPort_DataReceived() Handles SerialPort.DataReceived
        RaiseEvent DataReceived()
    End Sub

    Private Sub SerialPort_ErrorReceived(e As SerialErrorReceivedEventArgs) Handles SerialPort.ErrorReceived
        RaiseEvent ErrorReceived(e.EventType.ToString())
    End Sub

    ''' <summary>
    ''' Runs when a receive completes and then arms the next receive from Finally, so only one
    ''' receive is pending at a time. Once Close disposes the socket, EndReceive throws
    ''' ObjectDisposedException and the loop stops without raising an error.
    ''' </summary>
    Private Sub tcp_Receive(ar As IAsyncResult)
        If tcpClient.Client Is Nothing Then
            Exit Sub
        End If
        Dim bytesRead As Integer
        Try
            bytesRead = tcpClient.Client.EndReceive(ar)
            If bytesRead > 0 Then
                sb.Append(ASCIIEncoding.ASCII.GetString(buffer, 0, bytesRead))
                Debug.WriteLine(ASCIIEncoding.ASCII.GetString(buffer, 0, bytesRead))
                RaiseEvent DataReceived()
            Else
                tcpClient.Client.Close()
            End If
        Catch e As ObjectDisposedException
            Exit Sub
        Catch e As SocketException When e.SocketErrorCode = SocketError.Interrupted
            ' Mono ends a receive that Close cuts off so, where .NET throws ObjectDisposedException.
            Exit Sub
        Catch ex As Exception
            ' Other failures are reported, yet Finally still rearms when bytesRead is above zero
            ' and the client is connected.
            RaiseEvent ErrorReceived(ex.ToString())
        Finally
            Try
                ' No bytes means the other end closed the connection: receiving again would
                ' return at once, over and over.
                If bytesRead > 0 AndAlso tcpClient.Client IsNot Nothing And tcpClient.Connected Then
                    tcpClient.Client.BeginReceive(buffer, 0, buffer.Length, SocketFlags.None, New AsyncCallback(AddressOf tcp_Receive), Me)
                End If
            Catch e As ObjectDisposedException
            Catch ex As Exception
                RaiseEvent ErrorReceived(ex.ToString())
            End Try
        End Try
    End Sub
End Class
