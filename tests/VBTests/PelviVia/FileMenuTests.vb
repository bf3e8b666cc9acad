Imports System.Threading
Imports System.Windows.Forms
Imports OmronDriver.Omron
Imports PelviVia
Imports PlcStandIn

''' <summary>
''' The pattern page's jobs on a pattern without a file: the File button opens FileMenu and the choice
''' made there runs on the page; a pattern sent to a slot reads back from it into the page; Save writes
''' a pattern without a file to the file chosen in the save dialog, which opens again at the next start.
''' </summary>
<Collection("PelviVia settings")>
Public Class FileMenuTests

    <Fact>
    Public Sub SlotReadIntoANewPatternShowsItsLoadsAndSaveWritesItForTheNextStart()
        Dim added = CopyToAppPath("OverheadChartWithLInes.xml", "OverheadChartWithOUTLInes.xml", "InitialSettings\WalkerPatternSettingsDMs.xml", "Patterns.xml")
        ' Questions are answered Yes but for the one to save the changes; the balloons are kept.
        Dim answer As New Windows.Forms.Timer With {.Interval = 50}
        Dim choice As String = "btnNew", name As String = ""
        Dim balloons As New List(Of String)
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is FileMenu Then CType(f.Controls.Find(choice, True)(0), Button).PerformClick()
                                        ' Mono's save dialog keeps the name it suggests, in the folder it starts in.
                                        If f.Text = "Save As" Then f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                        If TypeOf f Is PelviVia.InputBox Then
                                            CType(f, PelviVia.InputBox).txtResult.Text = name
                                            CType(f.Controls.Find(If(name = "", "btnCancel", "btnOK"), True)(0), Button).PerformClick()
                                        End If
                                        If TypeOf f Is MyPatternMessageBox Then f.DialogResult = DialogResult.Yes
                                        If TypeOf f Is MyMessageBox Then
                                            balloons.Add(CType(f, MyMessageBox).lblAlert.Text)
                                            f.DialogResult = If(balloons.Last.StartsWith("Pattern has changed"), DialogResult.No, DialogResult.Yes)
                                        End If
                                    Next
                                End Sub
        Dim startFile As String = Nothing, folder As String = Nothing
        GiveStartPattern(startFile, folder)
        Dim settings = PelviVia.My.MySettingsProperty.Settings
        Dim plc As New PlcServer(0)
        plc.Start()
        settings.Comm = "127.0.0.1:" & plc.Port
        Try
            Using host As New Form, page As New pPatternDesign
                answer.Start()
                host.Controls.Add(page)
                host.Show()
                WaitFor(Function() page.lblPatternName.Text = "Start Pattern")
                ' A new pattern whose name is cancelled leaves the open one, which Save As then writes.
                Click(page.btnFile)
                choice = "btnSaveAs"
                Click(page.btnFile)
                Assert.True(File.Exists(Path.Combine(folder, "Start Pattern.txt")))
                File.Delete(Path.Combine(folder, "Start Pattern.txt"))
                choice = "btnNew"
                name = "Tested Pattern"
                Click(page.btnSend)
                Click(page.btnReadPattern)
                WaitFor(Function() balloons.Contains("Download Complete!"), 60)

                Click(page.btnFile)
                Assert.Equal("Tested Pattern", page.lblPatternName.Text)
                Click(page.btnRead)
                Click(page.btnReadPattern)
                WaitFor(Function() balloons.Contains("Read Successful"), 60)
                Assert.Equal("Start Pattern", page.lblPatternName.Text)
                Assert.Equal("2", page.fpForward.Sheets(0).GetText(0, 2))

                choice = "btnSave"
                Click(page.btnFile)
            End Using
            Dim saved = Path.Combine(folder, "Start Pattern.txt")
            Assert.True(File.Exists(saved))
            Assert.Equal(saved, settings.LastPatternOpened)
            Using host As New Form, page As New pPatternDesign
                host.Controls.Add(page)
                host.Show()
                WaitFor(Function() page.lblPatternName.Text = "Start Pattern" AndAlso page.fpForward.Sheets(0).GetText(0, 2) = "2")
            End Using
        Finally
            answer.Dispose()
            plc.Stop()
            ' The send added a row to the download history the program keeps in memory.
            Common.PatternsDataset.Clear()
            added.ForEach(AddressOf File.Delete)
            File.Delete(startFile)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub SentPatternNameTakesAllTwentyNameWords()
        Dim name = "Pattern With A Thirty Char Name"
        Dim pattern As New PatternMicsPerLoad With {.Pattern = name, .Travel = 40}
        Assert.Equal("", pattern.Forwards.Add(2, 38, 2, 14, 0, 40, 4, 0, "A") & pattern.Forwards.Add(2, 38, 0, 14, 40, 40, 4, 0, "A") & pattern.Reverses.Add(2, 38, 0, 14, 0, 40, 4, 0, "A"))
        Dim plc As New PlcServer(0)
        plc.Start()
        PelviVia.My.MySettingsProperty.Settings.Comm = "127.0.0.1:" & plc.Port
        Dim sender As New PatternReadWritePLCTC(CType(100, MachineFunctions.MachineAndModel))
        Try
            Dim sent As Boolean
            AddHandler sender.PatternSent, Sub() sent = True
            sender.OmronWritePattern(2, pattern)
            WaitFor(Function() sent, 60)
            ' Slot 2's name block is D15020 to D15039, a word for every two characters.
            Using d As New FINSHostLinkCom With {.PortName = "127.0.0.1", .TcpipPort = CUShort(plc.Port), .AsyncMode = False, .TreatDataAsHex = True}
                Dim words As String() = Nothing
                AddHandler d.DataReceived, Sub(s, e) words = e.Values.ToArray
                d.ReadAny("D15020", 20)
                Assert.Equal(name, Common.HexToString(String.Concat(words)).TrimEnd(ChrW(0)))
            End Using
        Finally
            sender.Dispose()
            plc.Stop()
        End Try
    End Sub
End Class
