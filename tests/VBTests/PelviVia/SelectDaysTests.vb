Imports System.Threading
Imports System.Windows.Forms
Imports OmronDriver.Omron
Imports PelviVia
Imports PlcStandIn

''' <summary>
''' "Send to several days" on the 7 day planner: the days ticked in SelectDays get the grid's
''' programs, and the others keep theirs. The page links to the PLC stand-in by its address.
''' </summary>
<Collection("PelviVia settings")>
Public Class SelectDaysTests

    <Fact>
    Public Sub ChosenDaysGetTheProgramsSent()
        Dim seed = Path.GetTempFileName()
        ' The six words at D24251 are what Monday's read shows, ending in 13; D24263 holds six 1s,
        ' so the test can tell a block that was written from one that was left alone.
        File.WriteAllLines(seed, {"D23304=0032", "D24251=0003 0005 0007 0009 0011 0013", "D24263=0001 0001 0001 0001 0001 0001"})
        Dim plc As New PlcServer(0, seed)
        plc.Start()
        Dim answer As New Windows.Forms.Timer With {.Interval = 50}
        ' Every 50 ms each open balloon is answered Yes, and SelectDays gets Tuesday and Thursday
        ' ticked and is confirmed with OK. The timer keeps ticking while those dialogs are modal.
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is MyMessageBox Then f.DialogResult = DialogResult.Yes
                                        If TypeOf f Is SelectDays Then
                                            CType(f, SelectDays).chkTues.Checked = True
                                            CType(f, SelectDays).chkThurs.Checked = True
                                            CType(f, SelectDays).btnOK.PerformClick()
                                        End If
                                    Next
                                End Sub
        Try
            PelviVia.My.MySettingsProperty.Settings.Comm = "127.0.0.1:" & plc.Port
            PelviVia.My.MySettingsProperty.Settings.PortStatus = 0
            PelviVia.My.MySettingsProperty.Settings.Lanes = "32"
            answer.Start()
            Using host As New Form, page As New p7DayPlanner2
                host.Controls.Add(page)
                host.Show()
                Click(page.btnMonday)
                Click(page.btnRead)
                ' The grid shows 13 only once the last of the six words has arrived, so the read
                ' is finished before anything is sent.
                WaitFor(Function() page.grd.ActiveSheet.GetText(5, 1) = "13")

                Click(page.btnSendAllDays)

                ' The test expects the two ticked days' blocks, D24257 and D24269, to get Monday's
                ' words.
                WaitFor(Function() PlcWords(plc, "D24257", 6).SequenceEqual({"0003", "0005", "0007", "0009", "0011", "0013"}) AndAlso
                                   PlcWords(plc, "D24269", 6).SequenceEqual({"0003", "0005", "0007", "0009", "0011", "0013"}))
                ' The block between them, D24263, must still hold its seeded 1s after the send.
                Assert.Equal({"0001", "0001", "0001", "0001", "0001", "0001"}, PlcWords(plc, "D24263", 6))
            End Using
        Finally
            answer.Dispose()
            plc.Stop()
            File.Delete(seed)
        End Try
    End Sub

    ''' <summary>The words the stand-in holds, read over a second link.</summary>
    Private Shared Function PlcWords(ByVal plc As PlcServer, ByVal address As String, ByVal count As Integer) As String()
        ' This is a second, synchronous link. DataReceived fills values during ReadAny, and values
        ' stays Nothing if no reply arrives.
        Using d As New FINSHostLinkCom With {.PortName = "127.0.0.1", .TcpipPort = CUShort(plc.Port), .AsyncMode = False, .TreatDataAsHex = True}
            Dim values As String() = Nothing
            AddHandler d.DataReceived, Sub(s, e) values = e.Values.ToArray
            d.ReadAny(address, count)
            Return values
        End Using
    End Function
End Class
