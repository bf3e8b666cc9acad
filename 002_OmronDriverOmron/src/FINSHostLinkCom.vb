Imports System.IO.Ports
Imports System.Text
Imports System.Threading
Imports OmronDriver.Common

''' <summary>
''' The link to the Omron PLC. Each call is one FINS command (0101 memory read, 0102 memory write,
''' 0701 clock read) on the area its address names, sent in a Host Link ASCII frame over the serial
''' port PortName names or, when PortName is an IP address, through FinsTcpDataLinkLayer.
''' In AsyncMode calls queue and return at once, and the replies come as events, in order, each with
''' its own address; otherwise a call returns after its reply (events are raised before it returns).
''' Events are raised on SynchronizingObject's thread when one is set.
''' </summary>
Public Class FINSHostLinkCom
    Inherits Component

    Public Event DataReceived As EventHandler(Of PlcComEventArgs)
    Public Event ComError As EventHandler(Of PlcComErrorEventArgs)

    Private Enum RequestKind
        Read
        Write
        Clock
    End Enum

    Private Class Subscription
        Public Id As Integer
        Public Name As String
        Public Address As OmronPlcAddress
        Public Period As Integer
        Public Callback As EventHandler(Of PlcComEventArgs)
        Public NextDue As Long
        Public Removed As Boolean
    End Class

    Private Class Request
        Public Kind As RequestKind
        Public Name As String
        Public Address As OmronPlcAddress
        Public Values() As String
        Public Subscription As Subscription
    End Class

    Private ReadOnly m_Link As New Object
    Private ReadOnly m_Queue As New Queue(Of Request)
    Private ReadOnly m_Subscriptions As New List(Of Subscription)
    Private ReadOnly m_Signal As New AutoResetEvent(False)
    Private ReadOnly m_Clock As Stopwatch = Stopwatch.StartNew
    Private m_Worker As Thread
    Private m_NextId As Integer
    Private m_Disposed As Boolean
    Private m_Sid As Byte
    Private m_Port As SerialPort
    Private m_Stream As IO.Stream
    Private m_PendingRead As IAsyncResult
    Private ReadOnly m_ReadBuffer(1023) As Byte
    Private WithEvents m_Tcp As FinsTcpDataLinkLayer
    Private ReadOnly m_TcpDone As New ManualResetEvent(False)
    Private m_TcpReply As PlcComEventArgs
    Private m_TcpError As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property PortName As String = "COM1"
    Public Property BaudRate As Integer = 9600
    Public Property DataBits As FinsSerialDataBits = FinsSerialDataBits.Seven
    Public Property Parity As Parity = Parity.Even
    Public Property StopBits As StopBits = StopBits.Two
    Public Property AsyncMode As Boolean = True
    ''' <summary>Words travel as 4 hex digits ("0380"); otherwise as decimal numbers.</summary>
    Public Property TreatDataAsHex As Boolean
    Public Property SynchronizingObject As ISynchronizeInvoke
    Public Property DisableSubscriptions As Boolean
    ''' <summary>When above 0, the poll period of every subscription in ms.</summary>
    Public Property PollRateOverride As Integer
    Public Property Tag As Object
    Public Property TargetNetworkAddress As Byte
    Public Property TargetNodeAddress As Byte
    Public Property TargetUnitAddress As Byte
    ''' <summary>How long a reply is waited for, in ms.</summary>
    Friend Property ReplyTimeout As Integer = 3000
    ''' <summary>The FINS/TCP port used when PortName is an IP address.</summary>
    Friend Property TcpipPort As UShort = 5000

    ''' <summary>
    ''' Reads count words (or bits) from address. In AsyncMode it returns Nothing and the values come
    ''' with DataReceived; otherwise it returns the first value, and throws when the link fails.
    ''' </summary>
    Public Function ReadAny(ByVal address As String, Optional ByVal count As Integer = 1) As String
        Dim r As New Request With {.Kind = RequestKind.Read, .Name = address, .Address = New OmronPlcAddress(address, count)}
        If AsyncMode Then
            Enqueue(r)
            Return Nothing
        End If
        Dim err As String = Nothing
        Dim e = Process(r, False, err)
        If e Is Nothing Then Throw New PlcDriverException(err)
        Return e.Values(0)
    End Function

    Public Sub WriteData(ByVal address As String, ByVal value As String)
        Send(New Request With {.Kind = RequestKind.Write, .Name = address, .Address = New OmronPlcAddress(address, 1), .Values = {value}})
    End Sub

    ''' <summary>Writes values to consecutive words (or bits) from address.</summary>
    Public Sub WriteData(ByVal address As OmronPlcAddress, ByVal values() As String)
        Send(New Request With {.Kind = RequestKind.Write, .Name = address.Address, .Address = New OmronPlcAddress(address.Address, values.Length), .Values = values})
    End Sub

    ''' <summary>Reads the PLC clock, always synchronously: yy, MM, dd, hh, mm, ss, day of week.</summary>
    Public Function ReadClock() As String()
        Dim err As String = Nothing
        Dim e = Process(New Request With {.Kind = RequestKind.Clock, .Name = "Clock"}, False, err)
        If e Is Nothing Then Throw New PlcDriverException(err)
        Return e.Values.ToArray
    End Function

    ''' <summary>Reads address every period ms and hands the values to callback only.</summary>
    Public Function Subscribe(ByVal address As String, ByVal count As Integer, ByVal period As Integer, ByVal callback As EventHandler(Of PlcComEventArgs)) As Integer
        Dim s As New Subscription With {.Name = address, .Address = New OmronPlcAddress(address, count), .Period = Math.Max(period, 1), .Callback = callback}
        SyncLock m_Subscriptions
            m_NextId += 1
            s.Id = m_NextId
            m_Subscriptions.Add(s)
        End SyncLock
        StartWorker()
        m_Signal.Set()
        Return s.Id
    End Function

    Public Sub Unsubscribe(ByVal id As Integer)
        SyncLock m_Subscriptions
            For Each s In m_Subscriptions.Where(Function(x) x.Id = id).ToList
                s.Removed = True
                m_Subscriptions.Remove(s)
            Next
        End SyncLock
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not m_Disposed Then
            m_Disposed = True
            m_Signal.Set()
            If m_Worker IsNot Nothing AndAlso m_Worker IsNot Thread.CurrentThread Then m_Worker.Join(ReplyTimeout + 1000)
            SyncLock m_Link
                CloseLink()
            End SyncLock
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Queue"

    Private Sub Send(ByVal r As Request)
        If AsyncMode Then
            Enqueue(r)
        Else
            Process(r, False, Nothing)
        End If
    End Sub

    Private Sub Enqueue(ByVal r As Request)
        SyncLock m_Queue
            m_Queue.Enqueue(r)
        End SyncLock
        StartWorker()
        m_Signal.Set()
    End Sub

    Private Sub StartWorker()
        SyncLock m_Queue
            If m_Worker Is Nothing AndAlso Not m_Disposed Then
                m_Worker = New Thread(AddressOf Work) With {.IsBackground = True, .Name = "FINSHostLinkCom"}
                m_Worker.Start()
            End If
        End SyncLock
    End Sub

    ''' <summary>Runs the queued requests in order and, between them, the subscriptions that are due.</summary>
    Private Sub Work()
        Do Until m_Disposed
            Dim r As Request = Nothing
            SyncLock m_Queue
                If m_Queue.Count > 0 Then r = m_Queue.Dequeue
            End SyncLock
            If r Is Nothing Then r = DueSubscription()
            If r Is Nothing Then
                m_Signal.WaitOne(20)
            Else
                Try
                    Process(r, True, Nothing)
                Catch ex As Exception
                    ' A failing handler must not end the link's thread.
                End Try
            End If
        Loop
    End Sub

    Private Function DueSubscription() As Request
        If DisableSubscriptions Then Return Nothing
        SyncLock m_Subscriptions
            Dim s = m_Subscriptions.OrderBy(Function(x) x.NextDue).FirstOrDefault
            If s Is Nothing OrElse s.NextDue > m_Clock.ElapsedMilliseconds Then Return Nothing
            s.NextDue = m_Clock.ElapsedMilliseconds + If(PollRateOverride > 0, PollRateOverride, s.Period)
            Return New Request With {.Kind = RequestKind.Read, .Name = s.Name, .Address = s.Address, .Subscription = s}
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs one request and raises its event: DataReceived for a read, the callback for a
    ''' subscription, ComError on failure. Returns the reply, or Nothing with err set.
    ''' </summary>
    Private Function Process(ByVal r As Request, ByVal async As Boolean, ByRef err As String) As PlcComEventArgs
        Dim e As PlcComEventArgs = Nothing
        Try
            Dim command = BuildCommand(r)
            Dim data() As Byte
            SyncLock m_Link
                data = Exchange(command)
            End SyncLock
            e = New PlcComEventArgs(r.Name, ParseValues(r, data))
        Catch ex As Exception
            err = r.Name & ": " & ex.Message
            Raise(ComErrorEvent, New PlcComErrorEventArgs(-1, err), async)
            Return Nothing
        End Try
        If r.Subscription IsNot Nothing Then
            If Not r.Subscription.Removed Then Raise(r.Subscription.Callback, e, async)
        ElseIf r.Kind = RequestKind.Read Then
            Raise(DataReceivedEvent, e, async)
        End If
        Return e
    End Function

    Private Sub Raise(Of T As EventArgs)(ByVal handler As EventHandler(Of T), ByVal e As T, ByVal async As Boolean)
        If handler Is Nothing Then Return
        Dim so = SynchronizingObject
        If so IsNot Nothing AndAlso so.InvokeRequired Then
            If async Then
                so.BeginInvoke(handler, New Object() {Me, e})
            Else
                so.Invoke(handler, New Object() {Me, e})
            End If
        Else
            handler(Me, e)
        End If
    End Sub

#End Region

#Region "FINS"

    ''' <summary>MRC SRC and parameters of the request.</summary>
    Private Function BuildCommand(ByVal r As Request) As Byte()
        Select Case r.Kind
            Case RequestKind.Clock
                Return {&H7, &H1}
            Case RequestKind.Read
                Return New Byte() {&H1, &H1}.Concat(r.Address.GetFinsParameters).ToArray
        End Select
        Dim data As New List(Of Byte)({&H1, &H2})
        data.AddRange(r.Address.GetFinsParameters)
        For Each v In r.Values
            Dim n As Integer
            Dim text = If(CStr(v), "").Trim
            Dim ok As Boolean
            If r.Address.IsBit OrElse Not TreatDataAsHex Then
                ok = Integer.TryParse(text, n)
            Else
                ok = Integer.TryParse(text, Globalization.NumberStyles.AllowHexSpecifier, Nothing, n) AndAlso n <= &HFFFF
            End If
            If Not ok Then Throw New FormatException("Not a value for " & r.Name & ": " & text)
            If r.Address.IsBit Then
                data.Add(If(n <> 0, CByte(1), CByte(0)))
            Else
                data.Add(CByte((n >> 8) And &HFF))
                data.Add(CByte(n And &HFF))
            End If
        Next
        Return data.ToArray
    End Function

    ''' <summary>One value per word (4 hex digits, or decimal without TreatDataAsHex), per bit ("0"/"1") or per clock byte (2 digits).</summary>
    Private Function ParseValues(ByVal r As Request, ByVal data() As Byte) As List(Of String)
        Dim values As New List(Of String)
        If r.Kind = RequestKind.Clock Then
            If data.Length < 7 Then Throw New PlcDriverException("Short clock reply")
            values.AddRange(data.Take(7).Select(Function(b) b.ToString("X2")))
        ElseIf r.Kind = RequestKind.Read Then
            Dim size = If(r.Address.IsBit, 1, 2)
            If data.Length <> r.Address.Count * size Then Throw New PlcDriverException("Reply has " & data.Length & " bytes, expected " & r.Address.Count * size)
            For i = 0 To r.Address.Count - 1
                If r.Address.IsBit Then
                    values.Add(data(i).ToString)
                Else
                    Dim w = (CInt(data(2 * i)) << 8) Or data(2 * i + 1)
                    values.Add(If(TreatDataAsHex, w.ToString("X4"), w.ToString))
                End If
            Next
        End If
        Return values
    End Function

    ''' <summary>Sends one FINS command and returns the response data after its end code.</summary>
    Private Function Exchange(ByVal command() As Byte) As Byte()
        m_Sid = CByte((m_Sid + 1) And &HFF)
        Dim frame As New FINSFrame(command)
        With frame.Header
            .DNA = TargetNetworkAddress
            .DA1 = TargetNodeAddress
            .DA2 = TargetUnitAddress
            .ServiceId = m_Sid
        End With
        Dim body() As Byte
        Try
            body = If(IsIpAddress(), ExchangeTcp(frame), ExchangeSerial(frame))
        Catch ex As Exception
            CloseLink()
            Throw
        End Try
        If body.Length < 4 OrElse body(0) <> command(0) OrElse body(1) <> command(1) Then Throw New PlcDriverException("Reply does not match the command")
        Dim endCode = (CInt(body(2)) << 8) Or body(3)
        ' Bits 0x8000 and 0x0080/0x0040 only flag relay and CPU states; the rest is the error.
        If (endCode And &H7F3F) <> 0 Then Throw New PlcDriverException("FINS end code " & endCode.ToString("X4"))
        Return body.Skip(4).ToArray
    End Function

    Private Function IsIpAddress() As Boolean
        Dim ip As Net.IPAddress = Nothing
        Return PortName IsNot Nothing AndAlso PortName.Contains(".") AndAlso Net.IPAddress.TryParse(PortName, ip)
    End Function

    Private Sub CloseLink()
        If m_Stream IsNot Nothing Then
            Try
                If m_Port IsNot Nothing Then m_Port.Close() Else m_Stream.Close()
            Catch ex As Exception
            End Try
            m_Port = Nothing
            m_Stream = Nothing
            m_PendingRead = Nothing
        End If
        If m_Tcp IsNot Nothing Then
            Dim old = m_Tcp
            m_Tcp = Nothing
            old.Dispose(True)
        End If
    End Sub

#End Region

#Region "Host Link"

    ''' <summary>
    ''' Sends "@00FA0" + header + command + FCS + "*" CR and reads the reply up to "*" CR: "@00FA" +
    ''' Host Link end code + header + MRC SRC + end code + data + FCS + "*" CR.
    ''' </summary>
    Private Function ExchangeSerial(ByVal frame As FINSFrame) As Byte()
        If m_Stream Is Nothing Then OpenSerial()
        Dim request = "@00FA0" & ToHex(frame.GetByteStream)
        request &= Fcs(request) & "*" & vbCr
        Dim bytes = Encoding.ASCII.GetBytes(request)
        m_Stream.Write(bytes, 0, bytes.Length)
        m_Stream.Flush()

        Dim reply As New StringBuilder
        Dim deadline = m_Clock.ElapsedMilliseconds + ReplyTimeout
        Do
            If m_PendingRead Is Nothing Then m_PendingRead = m_Stream.BeginRead(m_ReadBuffer, 0, m_ReadBuffer.Length, Nothing, Nothing)
            Dim left = deadline - m_Clock.ElapsedMilliseconds
            If left <= 0 OrElse Not m_PendingRead.AsyncWaitHandle.WaitOne(CInt(left)) Then Throw New TimeoutException("No reply on " & PortName)
            Dim n = m_Stream.EndRead(m_PendingRead)
            m_PendingRead = Nothing
            If n = 0 Then Throw New IO.EndOfStreamException(PortName & " closed")
            For i = 0 To n - 1
                If m_ReadBuffer(i) = AscW("@"c) Then reply.Clear()
                reply.Append(ChrW(m_ReadBuffer(i)))
            Next
        Loop Until reply.Length >= 2 AndAlso reply(reply.Length - 1) = vbCr AndAlso reply(reply.Length - 2) = "*"c

        Dim s = reply.ToString
        If s.Length < 11 OrElse s(0) <> "@"c OrElse Fcs(s.Substring(0, s.Length - 4)) <> s.Substring(s.Length - 4, 2).ToUpperInvariant Then
            Throw New PlcDriverException("Bad reply frame " & s.TrimEnd)
        End If
        If s.Substring(3, 2) <> "FA" OrElse s.Substring(5, 2) <> "00" Then Throw New PlcDriverException("Host Link error " & s.TrimEnd)
        bytes = FromHex(s.Substring(7, s.Length - 11))
        If bytes Is Nothing OrElse bytes.Length < 10 Then Throw New PlcDriverException("Bad reply frame " & s.TrimEnd)
        Return bytes.Skip(10).ToArray
    End Function

    Private Sub OpenSerial()
        Dim p As New SerialPort(PortName, BaudRate, Parity, CInt(DataBits), StopBits) With {.WriteTimeout = ReplyTimeout}
        Try
            p.Open()
            m_Port = p
            m_Stream = p.BaseStream
        Catch ex As IO.IOException When IO.File.Exists(PortName)
            ' Mono's SerialPort fails on a device without modem lines, such as a pseudo-terminal, when
            ' it sets DTR; such a device is read and written as a file.
            m_Stream = New IO.FileStream(PortName, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite, 1)
        End Try
    End Sub

    Private Shared Function Fcs(ByVal text As String) As String
        Dim x As Integer
        For Each c In text
            x = x Xor AscW(c)
        Next
        Return (x And &HFF).ToString("X2")
    End Function

    Private Shared Function ToHex(ByVal bytes() As Byte) As String
        Return String.Concat(bytes.Select(Function(b) b.ToString("X2")))
    End Function

    Private Shared Function FromHex(ByVal hex As String) As Byte()
        If hex.Length Mod 2 <> 0 Then Return Nothing
        Dim bytes(hex.Length \ 2 - 1) As Byte
        For i = 0 To bytes.Length - 1
            If Not Byte.TryParse(hex.Substring(2 * i, 2), Globalization.NumberStyles.AllowHexSpecifier, Nothing, bytes(i)) Then Return Nothing
        Next
        Return bytes
    End Function

#End Region

#Region "FINS/TCP"

    Private Function ExchangeTcp(ByVal frame As FINSFrame) As Byte()
        If m_Tcp Is Nothing Then m_Tcp = New FinsTcpDataLinkLayer(PortName) With {.TcpipPort = TcpipPort}
        m_TcpReply = Nothing
        m_TcpError = Nothing
        m_TcpDone.Reset()
        m_Tcp.SendFinsFrame(frame)
        If Not m_TcpDone.WaitOne(ReplyTimeout) Then Throw New TimeoutException("No reply from " & PortName)
        If m_TcpError IsNot Nothing Then Throw New PlcDriverException(m_TcpError)
        Dim raw = m_TcpReply.RawData
        If raw.Length < 10 Then Throw New PlcDriverException("Bad reply frame")
        Return raw.Skip(10).ToArray
    End Function

    Private Sub m_Tcp_DataReceived(ByVal sender As Object, ByVal e As PlcComEventArgs) Handles m_Tcp.DataReceived
        ' A late reply to an earlier frame has another service id.
        If e.TransactionNumber <> m_Sid Then Return
        m_TcpReply = e
        m_TcpDone.Set()
    End Sub

    Private Sub m_Tcp_ComError(ByVal sender As Object, ByVal e As PlcComErrorEventArgs) Handles m_Tcp.ComError
        m_TcpError = e.ErrorMessage
        m_TcpDone.Set()
    End Sub

    Private Sub m_Tcp_ConnectionClosed(ByVal sender As Object, ByVal e As EventArgs) Handles m_Tcp.ConnectionClosed
        m_TcpError = "Connection to " & PortName & " closed"
        m_TcpDone.Set()
    End Sub

#End Region

End Class
