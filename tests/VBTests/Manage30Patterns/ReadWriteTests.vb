Imports System.Data
Imports System.Threading
Imports Manage30Patterns
Imports PlcStandIn

''' <summary>
''' "Read/Write All Patterns" (pReadWriteAllPatterns2) against the PLC stand-in over MultiPort's TCP
''' path, driven the way the page drives ReadWrite: SendPattern(1), then the next slot from each
''' PatternSent; Read30(1), then the next slot from each GotPattern until GotPatternDataset.
''' </summary>
Public Class ReadWriteTests

    ' The program's default settings: mics per load on, 50 µl, ratio 4, tanks ICE/FIRE, machine 100.
    Private Shared Function NewReadWrite(port As Integer) As ReadWrite
        Return New ReadWrite("127.0.0.1:" & port, CType(100, MachineFunctions.MachineAndModel), True, "50", "4", "ICE", "FIRE", "100", 0)
    End Function

    ' Rows of the .patt file (the layout ReadWrite's dataset uses): one forward screen and two reverse
    ' screens per slot (the first reverse screen is always boards 2-38 with no loads), loads small
    ' enough to stay inside the lane, the slot number in the name and loads so a slot mix-up shows.
    ' Slot 5 has no name and slot 9 a name of 40 characters; slot 7 has a second forward screen that
    ' slot 8, read after it, must not keep.
    ' End footage is not checked: the pattern computes it from the screens.
    Private Shared ReadOnly CheckedRows As Integer() = {1, 10, 12, 14, 29, 44, 59, 75, 76, 90, 91, 105, 106, 120, 121}

    Private Shared Function SlotValue(row As Integer, slot As Integer) As String
        Select Case row
            Case 0 : Return "0"
            Case 1 : Return If(slot = 5, "", If(slot = 9, "Slot 9 has a name of over twenty letters", ("Slot " & slot).PadRight(20)))
            Case 10 : Return "45"
            Case 12 : Return "40"
            Case 14 : Return "5"
            Case 29 : Return "35"
            Case 44 : Return (1 + slot Mod 10).ToString()
            Case 59 : Return "14"
            Case 15 : Return If(slot = 7, "5", "0")
            Case 30 : Return If(slot = 7, "35", "0")
            Case 45 : Return If(slot = 7, "2", "0")
            Case 60 : Return If(slot = 7, "14", "")
            Case 137 : Return If(slot = 7, "30", "0")
            Case 136 : Return "20"
            Case 75 : Return "2"
            Case 90 : Return "38"
            Case 105 : Return "0"
            Case 120, 121 : Return "12"
            Case 211 : Return "35"
            Case 76 : Return "3"
            Case 91 : Return "37"
            Case 106 : Return (1 + slot Mod 3).ToString()
            Case 212 : Return "30"
            ' A blank speed ends the screens of a direction; notes and texts stay blank.
            Case 2, 61 To 73, 122 To 134, 151 To 225, 356 To 385 : Return ""
        End Select
        Return "0"
    End Function

    Private Shared Function MakePattFile() As String
        Dim ds As New DataSet
        Dim t = ds.Tables.Add("Data")
        t.Columns.Add("ItemName")
        For s = 1 To 30
            t.Columns.Add("Slot" & s)
        Next
        For i = 0 To 385
            Dim r = t.NewRow()
            r("ItemName") = "Item " & i
            For s = 1 To 30
                r("Slot" & s) = SlotValue(i, s)
            Next
            t.Rows.Add(r)
        Next
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".patt")
        ds.WriteXml(path)
        Return path
    End Function

    ' As pReadWriteAllPatterns2.LoadPatternArray and btnWrite_Click build the pattern of a slot.
    Private Shared Function PatternOfSlot(file As DataSet, slot As Integer) As PatternMicsPerLoad
        Dim arr(385) As String
        For i = 0 To 385
            arr(i) = file.Tables(0).Rows(i).Item(slot).ToString
        Next
        Dim p As New PatternMicsPerLoad("50", "4", "ICE", "FIRE")
        p.OpenPatternFromFile(arr)
        Return p
    End Function

    <Fact>
    Public Sub WritesAll30SlotsFromPattFileAndReadsThemBackEqual()
        Dim plc As New PlcServer(0, "")
        plc.Start()
        Dim path = MakePattFile()
        Try
            Dim file As New DataSet
            file.ReadXml(path)

            Dim writer = NewReadWrite(plc.Port)
            Dim sent As New ManualResetEventSlim
            AddHandler writer.PatternSent, Sub(n)
                                               If n = 30 Then sent.Set() : Return
                                               writer.SendPattern(n + 1, PatternOfSlot(file, n + 1))
                                           End Sub
            writer.SendPattern(1, PatternOfSlot(file, 1))
            Assert.True(sent.Wait(TimeSpan.FromMinutes(4)), "not all 30 slots were sent")
            writer.PLC.ClosePort()

            Dim reader = NewReadWrite(plc.Port)
            Dim got As DataSet = Nothing
            Dim done As New ManualResetEventSlim
            AddHandler reader.GotPattern, Sub(n) reader.ReadPattern(n + 1)
            AddHandler reader.GotPatternDataset, Sub(d)
                                                     got = d
                                                     done.Set()
                                                 End Sub
            reader.Read30(1)
            Assert.True(done.Wait(TimeSpan.FromMinutes(3)), "not all 30 slots were read")
            reader.PLC.ClosePort()

            For s = 1 To 30
                For Each row In CheckedRows
                    ' A name is read back padded with spaces.
                    Assert.Equal(file.Tables(0).Rows(row)("Slot" & s).ToString.TrimEnd, got.Tables("Data").Rows(row)("Slot" & s).ToString.TrimEnd)
                Next
            Next
            For Each row In {15, 30, 45}
                Assert.Equal(file.Tables(0).Rows(row)("Slot7").ToString, got.Tables("Data").Rows(row)("Slot7").ToString)
            Next
            ' Slot 8 ends with its padding screen at index 1; index 2 is slot 7's padding screen.
            Assert.Equal("", got.Tables("Data").Rows(16)("Slot8").ToString)
        Finally
            plc.Stop()
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub SlotReadWithStandInDownEndsInTimeout()
        ' A PLC that takes the link but never answers: sends go out, no reply comes back.
        Dim silent As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        silent.Start()
        Dim rw = NewReadWrite(CType(silent.LocalEndpoint, Net.IPEndPoint).Port)
        Dim timedOut As New ManualResetEventSlim
        Dim kind As CommonData.MachinePatternConnectionTC.PatternTimeoutType
        AddHandler rw.PatternTimedOut, Sub(m, t)
                                           kind = t
                                           timedOut.Set()
                                       End Sub
        rw.Read30(1)
        Assert.True(timedOut.Wait(TimeSpan.FromSeconds(15)))
        Assert.Equal(CommonData.MachinePatternConnectionTC.PatternTimeoutType.Read, kind)
        rw.PLC.ClosePort()
        silent.Stop()
    End Sub

End Class
