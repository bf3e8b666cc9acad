Imports System.Threading
Imports System.Windows.Forms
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
        Dim choice As String = "btnNew"
        Dim balloons As New List(Of String)
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is FileMenu Then CType(f.Controls.Find(choice, True)(0), Button).PerformClick()
                                        ' Mono's save dialog keeps the name it suggests, in the folder it starts in.
                                        If f.Text = "Save As" Then f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                        If TypeOf f Is PelviVia.InputBox Then
                                            CType(f, PelviVia.InputBox).txtResult.Text = "Tested Pattern"
                                            CType(f, PelviVia.InputBox).btnOK.PerformClick()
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
End Class
