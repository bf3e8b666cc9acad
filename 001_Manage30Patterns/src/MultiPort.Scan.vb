Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Threading.Tasks

Partial Public Class MultiPort

    ''' <summary>
    ''' Looks for PLCs on the network: every host that accepts a TCP connection on the port MultiPort
    ''' uses (5000) within three seconds is listed in LastScanResults.
    ''' </summary>
    Public Class Scan

        Public Class ScanResult
            Public Property IpAddress As String
        End Class

        Public ReadOnly Property LastScanResults As New List(Of ScanResult)

        Public Sub Scan()
            LastScanResults.Clear()
            Dim clients As New Dictionary(Of String, TcpClient)
            Dim tries As New Dictionary(Of String, Task)
            For Each host In HostsToProbe()
                Dim hostAndPort = host.Split(":"c)
                clients(host) = New TcpClient()
                tries(host) = clients(host).ConnectAsync(hostAndPort(0), If(hostAndPort.Length > 1, CInt(hostAndPort(1)), 5000))
            Next
            Try
                Task.WaitAll(tries.Values.ToArray(), 3000)
            Catch ex As AggregateException
                ' Refused hosts fault their task; they are simply not listed.
            End Try
            For Each host In tries.Keys
                If tries(host).Status = TaskStatus.RanToCompletion Then LastScanResults.Add(New ScanResult With {.IpAddress = host})
                clients(host).Close()
            Next
        End Sub

        ''' <summary>
        ''' The setting MULTIPORT_SCAN_HOSTS (environment variable, hosts separated by commas, "host:port"
        ''' for another port than 5000) names the hosts to probe; without it, every address of this
        ''' computer's IPv4 networks, taken as /24.
        ''' </summary>
        Private Function HostsToProbe() As List(Of String)
            Dim setting = Environment.GetEnvironmentVariable("MULTIPORT_SCAN_HOSTS")
            If Not String.IsNullOrEmpty(setting) Then Return setting.Split(","c).Select(Function(h) h.Trim()).ToList()
            Dim hosts As New List(Of String)
            For Each nic In NetworkInterface.GetAllNetworkInterfaces()
                If nic.OperationalStatus <> OperationalStatus.Up Then Continue For
                For Each address In nic.GetIPProperties().UnicastAddresses
                    If address.Address.AddressFamily <> AddressFamily.InterNetwork OrElse IPAddress.IsLoopback(address.Address) Then Continue For
                    Dim b = address.Address.GetAddressBytes()
                    For i = 1 To 254
                        hosts.Add(String.Format("{0}.{1}.{2}.{3}", b(0), b(1), b(2), i))
                    Next
                Next
            Next
            Return hosts.Distinct().ToList()
        End Function
    End Class
End Class
