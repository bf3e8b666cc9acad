Imports System.Threading
Imports System.Windows.Forms
Imports OmronDriver.Common
Imports OmronDriver.Omron
Imports PelviVia
Imports PlcStandIn

''' <summary>
''' The Custom Skipping page shown in a form and linked as the program links it: My.Settings.Comm
''' names a pseudo-terminal that socat joins to the PLC stand-in, seeded with 4 lanes and the left to
''' right step #7 words 100, 98 and 113. Its balloons are answered Yes, and its file dialogs are
''' given the test's file name.
''' </summary>
<Collection("PelviVia settings")>
Public Class CustomSkippingTests
    Implements IDisposable

    Private ReadOnly seed As String = Path.GetTempFileName()
    Private ReadOnly plc As PlcServer
    Private ReadOnly link As String = Path.Combine(Path.GetTempPath(), "plc-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly bridge As Process
    Private ReadOnly host As New Form
    Private ReadOnly page As pCustomSkipping
    Private ReadOnly answer As New Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly fileName As String = "t" & Guid.NewGuid.ToString("N")
    Private ReadOnly uiErrors As New List(Of String)

    Public Sub New()
        File.WriteAllLines(seed, {"D23304=0004", "D8880=0100 0098 0113"})
        plc = New PlcServer(0, seed)
        plc.Start()
        bridge = Process.Start(New ProcessStartInfo("socat", "pty,link=" & link & ",raw,echo=0 tcp:127.0.0.1:" & plc.Port) With {.UseShellExecute = False})
        WaitFor(Function() File.Exists(link))
        Global.PelviVia.My.MySettingsProperty.Settings.PortStatus = 0
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        ' An exception in a message handler would otherwise end the message loop and dispose the form
        ' (Mono); it is kept to be shown when a wait fails.
        AddHandler Application.ThreadException, AddressOf KeepError
        AddHandler answer.Tick, AddressOf AnswerDialogs
        answer.Start()
        page = New pCustomSkipping
        host.Controls.Add(page)
        host.Show()
        WaitFor(Function() page.lblNumberOfLanesInCenterValue.Text = "4")
        Click(page.btnLeftToRight)
        WaitFor(Function() page.grdLefttoRight.ActiveSheet.GetText(2, 1) = "113")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf KeepError
        answer.Stop()
        host.Dispose()
        If Not bridge.HasExited Then bridge.Kill()
        bridge.WaitForExit(2000)
        plc.Stop()
        File.Delete(seed)
        File.Delete(link)
        File.Delete(AppPath() & "CustomSkipLaneToLaneLR\" & fileName & "_LR.xml")
        ' The page makes its folders beside the test host; empty ones are not left there.
        For Each d In {"CustomSkipLaneToLaneLR", "CustomSkipLaneToLaneRL"}
            If Not Directory.EnumerateFileSystemEntries(AppPath() & d).Any Then Directory.Delete(AppPath() & d)
        Next
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        PageDriver.AnswerDialogs(fileName)
    End Sub

    Private Sub KeepError(sender As Object, e As Threading.ThreadExceptionEventArgs)
        uiErrors.Add(e.Exception.Message)
    End Sub

    Private Sub WaitFor(ByVal done As Func(Of Boolean))
        PageDriver.WaitFor(done, uiErrors:=uiErrors)
    End Sub

    Private Function Grid(ByVal column As Integer) As String()
        Dim sheet = page.grdLefttoRight.ActiveSheet
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.GetText(r, column)).ToArray
    End Function

    ''' <summary>The words the stand-in holds, read over a second link.</summary>
    Private Function PlcWords(ByVal address As String, ByVal count As Integer) As String()
        Using d As New FINSHostLinkCom With {.PortName = "127.0.0.1", .TcpipPort = CUShort(plc.Port), .AsyncMode = False, .TreatDataAsHex = True}
            Dim values As String() = Nothing
            AddHandler d.DataReceived, Sub(s, e) values = e.Values.ToArray
            d.ReadAny(address, count)
            Return values
        End Using
    End Function

    <Fact>
    Public Sub SkippedMoveIsSentToTheWordOfItsStartLane()
        Click(page.btnNext)
        Click(page.btnSkip1Lane)
        Click(page.btnPlus1)
        Assert.Equal({"1-2", "2-4"}, Grid(0))
        Assert.Equal({"100", "212"}, Grid(1))
        Assert.Equal("3", page.lblNumberOfLanesInSkipPatternValue.Text)

        page.mnuSendLeftToRight.PerformClick()

        WaitFor(Function() PlcWords("D8880", 3).SequenceEqual({"0100", "0212", "0113"}))
    End Sub

    <Fact>
    Public Sub SavedPatternOpensBackIntoTheGrid()
        Click(page.btnSkip1Pair)
        page.mnuSaveLeftToRight.PerformClick()
        Click(page.btnMinus10All)
        page.mnuOpenLeftToRightFile.PerformClick()

        Assert.Equal({"1-4"}, Grid(0))
        Assert.Equal({"311"}, Grid(1))
    End Sub

    <Fact>
    Public Sub EditAllIsDroppedWhenARowWouldFallBelowTheLowest()
        Click(page.btnNext)
        For i = 1 To 5
            Click(page.btnMinus10)
        Next
        Assert.Equal({"100", "48", "113"}, Grid(1))

        Click(page.btnMinus10All)
        Assert.Equal({"100", "48", "113"}, Grid(1))

        Click(page.btnMinus1All)
        Assert.Equal({"99", "47", "112"}, Grid(1))
    End Sub

    <Fact>
    Public Sub MinusTakesTheLastLaneOffAndPlusPutsItBack()
        Click(page.btnMinusSkip)
        Assert.Equal({"1-2", "2-3"}, Grid(0))
        Click(page.btnPlusSkip)
        Assert.Equal({"1-2", "2-3", "3-4"}, Grid(0))
        Assert.Equal("113", Grid(1)(2))
    End Sub

End Class
