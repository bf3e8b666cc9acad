Imports System.Threading
Imports System.Windows.Forms
Imports OmronDriver.Omron
Imports PelviVia
Imports PlcStandIn

''' <summary>
''' The PLC jobs of the clock, machine setup, data memory modifier, 7 day planner and PLC data pages,
''' and PLCTC itself, against the PLC stand-in. Pages that link through FINSHostLinkCom get
''' My.Settings.Comm = a pseudo-terminal that socat joins to the stand-in; PLCTC pages get its
''' address. Balloons are answered Yes, SaveBox gets the test's file name and PatternList picks it.
''' </summary>
<Collection("PelviVia settings")>
Public Class PlcJobsTests
    Implements IDisposable

    Private ReadOnly seed As String = Path.GetTempFileName()
    Private ReadOnly plc As PlcServer
    ''' <summary>
    ''' The path of the pseudo-terminal socat makes. A new name for each instance keeps runs apart.
    ''' </summary>
    Private ReadOnly link As String = Path.Combine(Path.GetTempPath(), "plc-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly bridge As Process
    Private ReadOnly answer As New Windows.Forms.Timer With {.Interval = 50}
    ''' <summary>
    ''' A unique name, so the SaveBox and PatternList answers and the deletes in Dispose touch only
    ''' this test's files.
    ''' </summary>
    Private ReadOnly fileName As String = "t" & Guid.NewGuid.ToString("N")
    ''' <summary>
    ''' Messages of exceptions raised on the UI thread, which WaitFor joins into its failure text.
    ''' </summary>
    Private ReadOnly uiErrors As New List(Of String)

    Public Sub New()
        ' D23304 is the lane count word, here 32 to match the Lanes setting below. D0, D32700 and
        ' D32767 give the PLC Data test known words near the start and the end of memory.
        File.WriteAllLines(seed, {"D16100=4620 312E 3420", "D23304=0032",
                                  "D24257=0003 0005 0007 0009 0011 0013", "D24073=0001 0016 0017 0032 0200 0200 0001 0032 0200 0200 0200 0200",
                                  "D0=0001 0002", "D32700=0777", "D32767=BEEF"})
        plc = New PlcServer(0, seed)
        plc.Start()
        bridge = Process.Start(New ProcessStartInfo("socat", "pty,link=" & link & ",raw,echo=0 tcp:127.0.0.1:" & plc.Port) With {.UseShellExecute = False})
        ' socat makes the link after it starts, so nothing may open it before the file appears.
        WaitFor(Function() File.Exists(link))
        Global.PelviVia.My.MySettingsProperty.Settings.PortStatus = 0
        Global.PelviVia.My.MySettingsProperty.Settings.Lanes = "32"
        ' KeepError fills uiErrors, so a failed WaitFor reports what went wrong in a handler.
        AddHandler Application.ThreadException, AddressOf KeepError
        AddHandler answer.Tick, AddressOf AnswerDialogs
        answer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf KeepError
        answer.Dispose()
        ' socat is ended and given up to two seconds to exit before its link file is deleted.
        If Not bridge.HasExited Then bridge.Kill()
        bridge.WaitForExit(2000)
        plc.Stop()
        File.Delete(seed)
        File.Delete(link)
        ' These are the files written by the PLC Data and global right to left saves, named by
        ' AnswerDialogs from fileName.
        File.Delete(AppPath() & "PLCData\" & fileName & "_PLC.xml")
        File.Delete(AppPath() & "GlobalSkipLaneToLaneRL\" & fileName & "_RL.xml")
        ' The PLC Data page makes its folder beside the test host; an empty one is not left there.
        If Directory.Exists(AppPath() & "PLCData") AndAlso Not Directory.EnumerateFileSystemEntries(AppPath() & "PLCData").Any Then Directory.Delete(AppPath() & "PLCData")
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        PageDriver.AnswerDialogs(fileName)
    End Sub

    Private Sub KeepError(sender As Object, e As ThreadExceptionEventArgs)
        uiErrors.Add(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Each wait passes its limit and the errors gathered so far to PageDriver.WaitFor.
    ''' </summary>
    Private Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10)
        PageDriver.WaitFor(done, seconds, uiErrors)
    End Sub

    ''' <summary>A second link to the stand-in, beside the page's own.</summary>
    Private Function Link2() As FINSHostLinkCom
        Return New FINSHostLinkCom With {.PortName = "127.0.0.1", .TcpipPort = CUShort(plc.Port), .AsyncMode = False, .TreatDataAsHex = True}
    End Function

    Private Function PlcWords(ByVal address As String, ByVal count As Integer) As String()
        Using d = Link2()
            Dim values As String() = Nothing
            ' The handler sets values during ReadAny, so the array is filled by the time it is
            ' returned.
            AddHandler d.DataReceived, Sub(s, e) values = e.Values.ToArray
            d.ReadAny(address, count)
            Return values
        End Using
    End Function

    ''' <summary>
    ''' The arguments come in address and value pairs, so their count must be even; each pair is one
    ''' WriteData call on a single link.
    ''' </summary>
    Private Sub PlcWrite(ByVal ParamArray addressValue() As String)
        Using d = Link2()
            For i = 0 To addressValue.Length - 1 Step 2
                d.WriteData(addressValue(i), addressValue(i + 1))
            Next
        End Using
    End Sub

    ''' <summary>A private field, or the property VB makes of a WithEvents field.</summary>
    Private Shared Function Field(Of T)(ByVal o As Object, ByVal name As String) As T
        Const flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim f = o.GetType.GetField(name, flags)
        ' A field is tried first, then a property of the same name. CType then unboxes a Date or
        ' casts to IDisposable, as the callers ask.
        Return CType(If(f IsNot Nothing, f.GetValue(o), o.GetType.GetProperty(name, flags).GetValue(o)), T)
    End Function

    <Fact>
    Public Sub PLCTCWritesAPatternBlockAndReadsItBack()
        Dim loads = Enumerable.Range(1, 30).ToArray
        Dim written As New ManualResetEventSlim, read As New ManualResetEventSlim
        Dim code As String = Nothing, got As Integer() = Nothing
        Dim p As New PLCTC("127.0.0.1:" & plc.Port, 0)
        Try
            ' The write's end code is kept for the check below; "00" is what the check expects.
            AddHandler p.WriteDone, Sub(m, c) code = c
            ' The read is started from AfterWriteDone, so it runs only after the write has
            ' finished. The events signal the test thread through ManualResetEventSlim, and no
            ' message loop is pumped while it waits.
            AddHandler p.AfterWriteDone, Sub(t, i)
                                             written.Set()
                                             p.Read(PLCTC.MemoryType.DM, "5780", 30)
                                         End Sub
            AddHandler p.ReadDone, Sub(t, i, m, v, s) got = v
            AddHandler p.AfterReadDone, Sub(t, i) read.Set()
            ' Slot 2's forward and reverse loads, as PatternReadWritePLCTC writes them.
            p.Write(PLCTC.MemoryType.DM, "5780", 30, loads)
            Assert.True(written.Wait(10000), "AfterWriteDone did not fire")
            Assert.True(read.Wait(10000), "AfterReadDone did not fire")
            Assert.Equal("00", code)
            ' The 30 words read from D5780 must equal the loads 1 to 30 in order.
            Assert.Equal(loads, got)
        Finally
            ' ClosePort runs even when a wait times out.
            p.ClosePort()
        End Try
    End Sub

    <Fact>
    Public Sub ClockReadsTheMachineTimeAndSetsItFromThePC()
        ' The stand-in's clock is first put at Saturday 3 February 2001 04:05:06.
        Dim p As New PLCTC("127.0.0.1:" & plc.Port, 0)
        Dim set1 As New ManualResetEventSlim
        AddHandler p.AfterWriteDone, Sub(t, i) set1.Set()
        p.ReadWriteClock(1, "01020304050606")
        Assert.True(set1.Wait(10000))
        ' This link is closed before the clock page opens its own.
        p.ClosePort()

        ' ClockTC links by the TCP address rather than the pseudo-terminal.
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = "127.0.0.1:" & plc.Port
        Using clock As New ClockTC
            clock.Show()
            Click(clock.btnRead)
            ' Write is offered only once the read has filled the machine date.
            WaitFor(Function() clock.btnWrite.Enabled)
            Dim machine = Field(Of Date)(clock, "mMachineDate")
            Assert.Equal(New Date(2001, 2, 3, 4, 5, 0), machine.AddSeconds(-machine.Second))
            ' Each field shows two digits, and Read is offered again.
            Assert.Equal({"0304", "0102"}, {clock.txtDayHour.Text, clock.txtYearMonth.Text})
            Assert.True(clock.btnRead.Enabled)

            Click(clock.btnWrite)
            ' Write sets the machine from the PC clock, so the date it then holds must come within
            ' a minute of now.
            WaitFor(Function() Math.Abs((Field(Of Date)(clock, "mMachineDate") - Date.Now).TotalSeconds) < 60)
            clock.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MachineSetupShowsTheTogglesAndLanesAndAToggleWritesItsBit()
        ' The lane word becomes 24, which the page must show instead of the seeded 32. H12.09 is
        ' set to 1, which the page labels OFF.
        PlcWrite("D23304", "0024", "H4.05", "1", "H12.09", "1")
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        Using host As New Form, page As New pMachineSetup
            host.Controls.Add(page)
            host.Show()
            Try
                ' The page reads after it is shown, so both values are awaited; the version text
                ' comes from the seeded D16100 words.
                WaitFor(Function() page.lblNumberLanesValue.Text = "24" AndAlso page.lblProgramVersion.Text = "F 1.4 ")
                Assert.Equal("Flex", page.lblSwitchMachines.Text)
                Assert.Equal("Squeegee Wipe OFF", page.lblSqueegeeWipeON.Text)

                Click(page.lblSqueegeeWipeON)

                ' The click writes 0 to H12.09, and the label then reads ON, the opposite of
                ' before.
                WaitFor(Function() PlcWords("H12.09", 1)(0) = "0")
                Assert.Equal("Squeegee Wipe ON", page.lblSqueegeeWipeON.Text)
            Finally
                ' The page's private KillOmron closes its link even when a wait fails.
                GetType(pMachineSetup).GetMethod("KillOmron", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page, Nothing)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DataMemoryModifierWritesADMAndReadsItBack()
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        Using dlg As New DataMemoryModifier
            dlg.Show()
            dlg.txtWriteAddress.Text = "1234"
            dlg.txtValue.Text = "0380"
            Click(dlg.btnWrite)
            ' There is no wait here, so the page's write must finish before Click returns.
            Assert.Equal({"0380"}, PlcWords("D1234", 1))

            dlg.txtReadAddress.Text = "1234"
            Click(dlg.btnRead)
            Assert.Equal("0380", dlg.txtReadValue.Text)
            Click(dlg.btnCancel)
        End Using
    End Sub

    <Fact>
    Public Sub SevenDayPlannerSendsADayAndReadsItBack()
        ' p7DayPlanner2 links by the TCP address.
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = "127.0.0.1:" & plc.Port
        Using host As New Form, page As New p7DayPlanner2
            host.Controls.Add(page)
            host.Show()
            Dim sheet = page.grd.ActiveSheet
            ReadTuesday(page)
            ' Column 1 holds the program word from D24257. Columns 2 and 3 hold a row's lane pair
            ' from D24073, two words per row; row 3's pair is the seeded 0001 0032.
            WaitFor(Function() sheet.GetText(5, 1) = "13" AndAlso sheet.GetText(3, 3) = "32")
            ' Row 0 gets program 8 and its end lane moves from 16 to 20.
            sheet.SetText(0, 1, "8")
            sheet.SetText(0, 3, "20")

            Click(page.btnSend)

            ' The first row now ends at 20, so the second starts at 21.
            WaitFor(Function() PlcWords("D24257", 6).SequenceEqual({"0008", "0005", "0007", "0009", "0011", "0013"}) AndAlso
                               PlcWords("D24073", 12).SequenceEqual({"0001", "0020", "0021", "0032", "0200", "0200", "0001", "0032", "0200", "0200", "0200", "0200"}))
        End Using
        ' Read back on the page opened anew: the sent page's link stays busy behind its "Updated" balloon.
        Using host As New Form, page As New p7DayPlanner2
            host.Controls.Add(page)
            host.Show()
            Dim sheet = page.grd.ActiveSheet
            ReadTuesday(page)
            ' The new page must read back the 8 and 20 that were sent, and the 21 that follows
            ' them.
            WaitFor(Function() sheet.GetText(0, 1) = "8" AndAlso sheet.GetText(0, 3) = "20" AndAlso sheet.GetText(1, 2) = "21")
            ' Monday has no programs yet: +1 gives its first row program 1.
            Click(page.btnMonday)
            Click(page.btnRead)
            ' Monday's first row shows program 0 once its read is done.
            WaitFor(Function() sheet.GetText(0, 1) = "0")
            ' Clicking the program number label picks what +1 changes.
            Click(page.lblProgramNumber)
            Click(page.btnPlus1)
            Assert.Equal("1", sheet.GetText(0, 1))
        End Using
        ' The planner on the serial driver reads only after the PLC's version has matched.
        Common.Com = link
        ' p7DayPlanner takes its port from Common.Com and must find the 8 the send left in
        ' Tuesday's first row.
        Using host As New Form, page As New p7DayPlanner
            host.Controls.Add(page)
            host.Show()
            Click(page.btnTuesday)
            Click(page.btnRead)
            WaitFor(Function() page.grd.ActiveSheet.GetText(0, 1) = "8")
        End Using
    End Sub

    <Fact>
    Public Sub GlobalRightToLeftSendKeepsTheWordsOfOtherLanesAndItsFileOpensUnlinked()
        ' Four lanes: their three right to left words are the last of the 90 from D8969.
        Dim words = Enumerable.Range(100, 90).Select(Function(i) i.ToString("0000")).ToArray
        Using d = Link2()
            d.WriteData("D23304", "0004")
            ' The lane count and all 90 words are written in one block from D8969, with word i
            ' holding 100 + i.
            d.WriteData(New OmronPlcAddress("D8969", 90), words)
        End Using
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        Using host As New Form, page As New pGlobalLaneToLaneAdjustments
            host.Controls.Add(page)
            host.Show()
            Click(page.btnRightToLeft)
            WaitFor(Function() page.grdRightToLeft.ActiveSheet.RowCount = 3)
            page.mnuReadRightToLeft.PerformClick()
            ' The grid's first row shows the last of the 90 words: words(89) is "0189", shown as
            ' 189.
            WaitFor(Function() page.grdRightToLeft.ActiveSheet.GetText(0, 1) = "189")
            page.grdRightToLeft.ActiveSheet.SetText(0, 1, "150")
            page.mnuSendRightToLeft.PerformClick()
            ' Only the last word changes to 150. Comparing all 90 words shows the send left the
            ' other lanes' words as they were.
            words(89) = "0150"
            WaitFor(Function() PlcWords("D8969", 90).SequenceEqual(words))
            page.mnuSaveRightToLeft.PerformClick()
            ' The page's link is disposed before the page, so the pseudo-terminal is not held open
            ' into the next part.
            Field(Of IDisposable)(page, "mOmron").Dispose()
        End Using
        ' No lane count comes from a link that is not there; the saved file still opens.
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link & "-none"
        Using host As New Form, page As New pGlobalLaneToLaneAdjustments
            host.Controls.Add(page)
            host.Show()
            Click(page.btnRightToLeft)
            page.mnuOpenRightToLeftFile.PerformClick()
            ' The file opens with no wait, while the page has no lane count from a link.
            Assert.Equal("150", page.grdRightToLeft.ActiveSheet.GetText(0, 1))
            Field(Of IDisposable)(page, "mOmron").Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Both planner passes read the same day, Tuesday.
    ''' </summary>
    Private Shared Sub ReadTuesday(ByVal page As p7DayPlanner2)
        Click(page.btnTuesday)
        Click(page.btnRead)
    End Sub

    <Fact>
    Public Sub PLCDataSavesAllMemoryToAFileAndWritesItBack()
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        Using host As New Form, page As New PLCData
            host.Controls.Add(page)
            host.Show()
            Dim sheet = page.grd.ActiveSheet
            Click(page.btnReadPLCData)
            ' Reading all memory takes longer, so the limit is 60 seconds. BEEF is the seeded
            ' D32767 word, the last one, which suggests rows of ten words.
            WaitFor(Function() page.btnSave.Enabled AndAlso sheet.GetText(3276, 7) = "BEEF", 60)
            Click(page.btnSave)
            ' SaveBox was given fileName, and the page adds the _PLC.xml ending in the PLCData
            ' folder.
            Assert.True(File.Exists(AppPath() & "PLCData\" & fileName & "_PLC.xml"))

            ' D1, D32700 and D32767 are zeroed, so only a write from the opened file can bring
            ' back their seeded words.
            PlcWrite("D1", "0000", "D32700", "0000", "D32767", "0000")
            ' AnswerDialogs picks this test's file in PatternList.
            Click(page.btnOpen)
            Click(page.btnWrite)

            ' These checks follow the clicks with no wait.
            Assert.Equal({"0001", "0002"}, PlcWords("D0", 2))
            Assert.Equal({"0777"}, PlcWords("D32700", 1))
            Assert.Equal({"BEEF"}, PlcWords("D32767", 1))
            Field(Of IDisposable)(page, "mOmron").Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub RightPinOpensSuperAdvancedSkipping()
        ' User level 3 must give a PIN; 123 is the advanced skipping password.
        PlcWrite("D9999", "0003", "D16003", "0123", "D16020", "0456", "D16022", "0789")
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        ' The PIN handler runs on the same timer ticks as AnswerDialogs and fills any open
        ' PasswordBox.
        Dim pin As EventHandler = Sub()
                                      For Each f In Application.OpenForms.OfType(Of PasswordBox).ToList
                                          f.txtPin.Text = "123"
                                          Click(f.btnOK)
                                      Next
                                  End Sub
        AddHandler answer.Tick, pin
        ' The advanced page is placed on the program's main form, not on host, so the check looks
        ' there. Clearing its controls afterwards leaves the form empty for later tests.
        Dim main = PelviVia.My.MyProject.Forms.mMain
        Try
            Using host As New Form, page As New pWalkSettings
                host.Controls.Add(page)
                host.Show()
                ' The click goes to the button's inner title label.
                Click(page.btnAdvancedAdjustments.lblTitle)
                WaitFor(Function() main.Controls.OfType(Of pAdvancedLaneToLane).Any)
            End Using
        Finally
            RemoveHandler answer.Tick, pin
            main.Controls.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub StandardSkippingStepEditIsSentToThePLC()
        ' Four lanes: three lane pairs, their step 2 words at D7980.
        PlcWrite("D23304", "0004", "D7980", "0131", "D7981", "0132", "D7982", "0133")
        Global.PelviVia.My.MySettingsProperty.Settings.Comm = link
        Using host As New Form, page As New pStandardSkipping
            host.Controls.Add(page)
            host.Show()
            Try
                Click(page.btnLeftToRight)
                page.mnuReadLeftToRight.PerformClick()
                ' The grid is enabled once the read has filled it.
                WaitFor(Function() page.grdLeftToRight.Enabled)
                Click(page.lblStep2)
                Click(page.btnNext)
                Click(page.btnPlus10)
                ' Step 2 of the second lane pair goes from 132 to 142 with +10.
                Assert.Equal("142", page.lblStep2Value.Text)

                page.mnuSendLeftToRight.PerformClick()
                ' Only the second word may change, to 0142.
                WaitFor(Function() PlcWords("D7980", 3).SequenceEqual({"0131", "0142", "0133"}))
            Finally
                ' KillOmron closes the page's link even when a check fails.
                GetType(pStandardSkipping).GetMethod("KillOmron", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page, Nothing)
            End Try
        End Using
    End Sub

End Class
