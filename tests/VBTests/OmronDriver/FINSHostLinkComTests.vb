Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports OmronDriver.Common
Imports OmronDriver.Omron
Imports PlcStandIn

''' <summary>
''' FINSHostLinkCom against the PLC stand-in: over a serial port (a pseudo-terminal that socat joins
''' to the stand-in's TCP port) as the pages use it, and over FINS/TCP when PortName is an IP address.
''' </summary>
Public Class FINSHostLinkComTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own server,
    ''' started here in the constructor and stopped in Dispose.
    ''' </summary>
    Private ReadOnly plc As New PlcServer(0)
    ''' <summary>
    ''' Bridge records every socat process and link path it makes in these lists, so Dispose can
    ''' clean them up even when a test fails midway.
    ''' </summary>
    Private ReadOnly bridges As New List(Of Process)
    Private ReadOnly links As New List(Of String)

    Public Sub New()
        plc.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only still-running bridges are killed, and WaitForExit(2000) caps the wait at two
        ' seconds per process so cleanup cannot hang.
        For Each p In bridges
            If Not p.HasExited Then p.Kill()
            p.WaitForExit(2000)
        Next
        ' File.Delete does not throw for a path that no longer exists, so links already removed by
        ' socat are harmless here.
        links.ForEach(AddressOf File.Delete)
        plc.Stop()
    End Sub

    ''' <summary>A pseudo-terminal joined to 127.0.0.1:port; returns its path.</summary>
    Private Function Bridge(ByVal port As Integer) As String
        ' The GUID in "N" format gives each link a unique name, so two bridges never share a path.
        Dim link = Path.Combine(Path.GetTempPath(), "plc-" & Guid.NewGuid.ToString("N"))
        links.Add(link)
        ' raw and echo=0 make the pseudo-terminal pass bytes through unchanged and keep the
        ' driver's own frames from being echoed back to it as replies.
        bridges.Add(Process.Start(New ProcessStartInfo("socat", "pty,link=" & link & ",raw,echo=0 tcp:127.0.0.1:" & port) With {.UseShellExecute = False}))
        Dim sw = Stopwatch.StartNew
        ' Polls every 20 ms for up to 5 seconds until socat has created the link. If it never
        ' appears, the path is still returned and opening the port fails inside the test.
        While Not File.Exists(link) AndAlso sw.ElapsedMilliseconds < 5000
            Thread.Sleep(20)
        End While
        Return link
    End Function

    ''' <summary>The driver set up as the pages do it for PortStatus 0.</summary>
    Private Function Driver(ByVal portName As String, ByVal async As Boolean) As FINSHostLinkCom
        ' The settings match InitializeOmron's PortStatus 0 branch. SynchronizingObject is left
        ' unset; the async tests that need it set it themselves.
        Dim d As New FINSHostLinkCom
        d.BaudRate = 115200
        d.DataBits = 7
        d.Parity = IO.Ports.Parity.Even
        d.StopBits = IO.Ports.StopBits.Two
        d.PortName = portName
        d.TreatDataAsHex = True
        d.AsyncMode = async
        Return d
    End Function

    <Fact>
    Public Sub DmWriteThenReadRoundTrip()
        Using d = Driver(Bridge(plc.Port), False)
            Dim received As New List(Of PlcComEventArgs)
            AddHandler d.DataReceived, Sub(s, e) received.Add(e)
            ' The test checks that padding gives "380" back as "0380", that the two-word write
            ' fills D101 and D102, and that in sync mode only the read raises DataReceived,
            ' carrying all three words under its start address.
            d.WriteData("D100", "380")
            d.WriteData(New OmronPlcAddress("D101", 2), {"4142", "0007"})

            Assert.Equal("0380", d.ReadAny("D100", 3))
            Assert.Equal("D100", received.Single.PlcAddress)
            Assert.Equal({"0380", "4142", "0007"}, received.Single.Values)
        End Using
    End Sub

    ''' <summary>Stands for the page the events are marshalled to; counts what it is handed.</summary>
    Private Class Marshal
        Implements ComponentModel.ISynchronizeInvoke
        ''' <summary>
        ''' Interlocked is used because the driver may call Invoke from its own threads.
        ''' </summary>
        Public Handed As Integer

        Public ReadOnly Property InvokeRequired As Boolean Implements ComponentModel.ISynchronizeInvoke.InvokeRequired
            Get
                ' Returning True makes the driver send every event through Invoke. BeginInvoke
                ' also goes through Invoke synchronously, so Handed counts each event exactly
                ' once.
                Return True
            End Get
        End Property

        Public Function BeginInvoke(method As [Delegate], args() As Object) As IAsyncResult Implements ComponentModel.ISynchronizeInvoke.BeginInvoke
            Invoke(method, args)
            Return Nothing
        End Function

        Public Function EndInvoke(result As IAsyncResult) As Object Implements ComponentModel.ISynchronizeInvoke.EndInvoke
            Return Nothing
        End Function

        Public Function Invoke(method As [Delegate], args() As Object) As Object Implements ComponentModel.ISynchronizeInvoke.Invoke
            Interlocked.Increment(Handed)
            Return method.DynamicInvoke(args)
        End Function
    End Class

    <Fact>
    Public Sub AsyncReadsQueueAndEachReplyCarriesItsAddress()
        Using d = Driver(Bridge(plc.Port), True)
            Dim page As New Marshal
            d.SynchronizingObject = page
            Dim received As New BlockingCollection(Of PlcComEventArgs)
            AddHandler d.DataReceived, Sub(s, e) received.Add(e)
            ' In async mode ReadAny returns Nothing at once. The three queued reads must come back
            ' in the order sent, each tagged with its own address, and each handed to the page
            ' once.
            Assert.Null(d.ReadAny("D23304", 1))
            d.ReadAny("H4.05", 1)
            d.ReadAny("D16100", 3)

            Dim got As New List(Of PlcComEventArgs)
            Dim e1 As PlcComEventArgs = Nothing
            ' Each TryTake waits up to 5 seconds. A timeout ends the loop early, and the
            ' assertions below then fail.
            While got.Count < 3 AndAlso received.TryTake(e1, 5000)
                got.Add(e1)
            End While
            Assert.Equal({"D23304", "H4.05", "D16100"}, got.Select(Function(x) x.PlcAddress))
            Assert.Equal(3, page.Handed)
            Assert.Equal({"0032"}, got(0).Values)
            Assert.Equal({"4620", "312E", "3420"}, got(2).Values)
        End Using
    End Sub

    <Fact>
    Public Sub BitWritesSetOneBitOfTheirWord()
        Using d = Driver(Bridge(plc.Port), False)
            ' An address such as "H28.11" means bit 11 of word H28; "22.09" is bit 9 of word 22,
            ' with no area prefix. So the word reads expect 2^11 = 0x0800 and 2^9 = 0x0200,
            ' showing that only the one bit changed.
            d.WriteData("H28.11", "1")
            d.WriteData("22.09", "1")

            Assert.Equal(1, CInt(d.ReadAny("H28.11")))
            Assert.Equal("0800", d.ReadAny("H28"))
            Assert.Equal("0200", d.ReadAny("22"))
            d.WriteData("H28.11", "0")
            Assert.Equal(0, CInt(d.ReadAny("H28.11")))
        End Using
    End Sub

    <Fact>
    Public Sub ReadClockGivesThePlcDateAsTwoDigitFields()
        Using d = Driver(Bridge(plc.Port), False)
            Dim before = Date.Now
            Dim c = d.ReadClock
            ' The fields are the year since 2000, month, day, hour, minute and second, then the
            ' day of the week numbered as .NET's DayOfWeek.
            Dim clock As New Date(2000 + CInt(c(0)), CInt(c(1)), CInt(c(2)), CInt(c(3)), CInt(c(4)), CInt(c(5)))

            Assert.Equal(7, c.Length)
            Assert.InRange(clock, before.AddSeconds(-2), Date.Now.AddSeconds(2))
            Assert.Equal(CInt(clock.DayOfWeek), CInt(c(6)))
        End Using
    End Sub

    <Fact>
    Public Sub SubscriptionDeliversUpdatesToItsCallbackOnly()
        Using d = Driver(Bridge(plc.Port), True)
            Dim updates As New BlockingCollection(Of PlcComEventArgs)
            Dim dataReceived As Integer
            AddHandler d.DataReceived, Sub(s, e) Interlocked.Increment(dataReceived)
            ' The loop skips updates that still show the old value, until the written "0261"
            ' arrives or 5 seconds pass.
            Dim id = d.Subscribe("D20143", 1, 50, Sub(s, e) updates.Add(e))
            d.WriteData("D20143", "0261")

            Dim u As PlcComEventArgs = Nothing
            Dim sw = Stopwatch.StartNew
            Do
                Assert.True(updates.TryTake(u, 5000), "no update")
            Loop Until u.Values(0) = "0261" OrElse sw.ElapsedMilliseconds > 5000
            Assert.Equal("D20143", u.PlcAddress)
            Assert.Equal("0261", u.Values(0))
            d.Unsubscribe(id)
            ' The first pause lets replies already in flight arrive, and those are drained. The
            ' second pause must then bring no new update. dataReceived must stay 0 throughout,
            ' because subscription updates go only to the callback.
            Thread.Sleep(200)
            While updates.TryTake(u)
            End While
            Thread.Sleep(200)
            Assert.Equal(0, updates.Count)
            Assert.Equal(0, dataReceived)
        End Using
    End Sub

    <Fact>
    Public Sub SilentLinkRaisesComErrorAndSyncReadThrows()
        Dim silent As New TcpListener(IPAddress.Loopback, 0)
        silent.Start()
        Try
            ' The listener never accepts or answers, so no reply comes. With ReplyTimeout 300, the
            ' async read reports the timeout through ComError naming the address. With AsyncMode
            ' off, the same read throws instead.
            Using d = Driver(Bridge(CType(silent.LocalEndpoint, IPEndPoint).Port), True)
                d.ReplyTimeout = 300
                Dim errors As New BlockingCollection(Of PlcComErrorEventArgs)
                AddHandler d.ComError, Sub(s, e) errors.Add(e)
                d.ReadAny("D12000")
                Dim err As PlcComErrorEventArgs = Nothing
                Assert.True(errors.TryTake(err, 5000), "no ComError")
                Assert.Contains("D12000", err.ErrorMessage)

                d.AsyncMode = False
                Assert.Throws(Of PlcDriverException)(Function() d.ReadAny("D12000"))
            End Using
        Finally
            silent.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PlcErrorEndCodeRaisesComErrorNotData()
        Using d = Driver(Bridge(plc.Port), False)
            Dim errors As New List(Of String)
            Dim data As Integer
            AddHandler d.ComError, Sub(s, e) errors.Add(e.ErrorMessage)
            AddHandler d.DataReceived, Sub(s, e) data += 1

            ' The server answers this read with an error end code. The driver puts 1103 in the
            ' ComError message and throws on the sync read, and DataReceived is never raised.
            Assert.Throws(Of PlcDriverException)(Function() d.ReadAny("D32767", 2))
            Assert.Contains("1103", errors.Single)
            Assert.Equal(0, data)
        End Using
    End Sub

    <Fact>
    Public Sub IpPortNameGoesThroughFinsTcp()
        ' An IP address as PortName selects FINS/TCP. TcpipPort is a UShort, hence the CUShort.
        ' D16100 is expected to read as it did in the serial async test.
        Using d = Driver("127.0.0.1", False)
            d.TcpipPort = CUShort(plc.Port)
            d.WriteData("D200", "1234")
            Assert.Equal("1234", d.ReadAny("D200"))
            Assert.Equal("4620", d.ReadAny("D16100"))
        End Using
    End Sub
End Class
