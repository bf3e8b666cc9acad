Imports Manage30Patterns
Imports PlcStandIn

''' <summary>
''' Set IP's "Scan": MultiPort.Scan lists the probed hosts where a PLC answers, and only those.
''' </summary>
Public Class MultiPortScanTests

    <Fact>
    Public Sub ScanListsOnlyHostsWherePlcListens()
        Dim plc As New PlcServer(0, "")
        plc.Start()
        Dim gone As New PlcServer(0, "")
        gone.Start()
        gone.Stop()
        Try
            Environment.SetEnvironmentVariable("MULTIPORT_SCAN_HOSTS", "127.0.0.1:" & plc.Port & ",127.0.0.1:" & gone.Port)
            Dim scan As New MultiPort.Scan
            scan.Scan()
            Assert.Equal({"127.0.0.1:" & plc.Port}, scan.LastScanResults.Select(Function(r) r.IpAddress).ToArray())
        Finally
            Environment.SetEnvironmentVariable("MULTIPORT_SCAN_HOSTS", Nothing)
            plc.Stop()
        End Try
    End Sub

End Class
