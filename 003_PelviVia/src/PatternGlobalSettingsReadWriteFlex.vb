''' <summary>
''' Reads and writes one slot's block of pattern settings on an Omron PLC over a FINS Host Link
''' serial connection, and pushes single values to one slot or to all 30 slots. Each setting is a DM
''' word whose address is a base plus (slot - 1) * 20, or plus (slot - 1) for the cleaner volume
''' percent at 7770. A read starts with the 20-word pattern name. Each DataReceived reply raises
''' AfterReadDone, whose handler issues the next single-word read, so replies come one at a time in
''' a fixed order and fill dt until the tank address ends the chain with GotSettings. A send walks
''' the same order through AfterWriteDone using the rows of the passed table, ending with
''' AllSettingsSent. ReadAllSettingsFlex or SendAllSettingsFlex must set the slot addresses first,
''' since both chains match addresses against those fields.
''' </summary>
Public Class PatternGlobalSettingsReadWriteFlex
    ''' <summary>
    ''' Created once by the constructor and shared by every read and write; its ComError and
    ''' DataReceived events drive the handlers below.
    ''' </summary>
    Private WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Private Event ReadDone(ByVal Initial As String)
    ''' <summary>
    ''' Raised after each reply is stored, carrying the address without its D prefix; its handler
    ''' picks the next address to read.
    ''' </summary>
    Private Event AfterReadDone(ByVal Initial As String)
    ''' <summary>
    ''' Raised after each write is issued, carrying the address just written; its handler writes the
    ''' next one, so nothing waits for a PLC reply between steps.
    ''' </summary>
    Private Event AfterWriteDone(ByVal Initial As String)
    Public Event GotSystemSetting(ByVal val As Integer, ByVal Initial As String)
    Public Event GotPatternName(ByVal pattern As ObjectModel.Collection(Of String), ByVal Initial As String)
    Public Event GotSettings(ByVal dt As DataTable)
    Public Event SettingSent(ByVal Val As String)
    Public Event AllSettingsSent()
    Public Event GotError(ByVal msg As String)
    ''' <summary>
    ''' mSlot is the 1-based slot the address fields were last computed for; mPatternName is the DM
    ''' address where that slot's 20-word name starts.
    ''' </summary>
    Private mSlot, mPatternName As Integer
    ''' <summary>
    ''' ReadAllSettingsFlex and SendAllSettingsFlex replace these initial values before either chain
    ''' uses them; each field then holds a DM address for the current slot, not a setting value.
    ''' </summary>
    Private mCleanerLastSquirtDistance As Integer = 55
    Private mBackendStripSpeed As Integer = 3000
    Private mDusterStopsMachineAtEndOfLane As Integer = 20
    Private mLDSStopsMachineAtEndOfLane As Integer = 770
    Private mLiftDusterAtEndOfLane As Integer = 30
    Private mDistanceFromFoulLineWhenBrushTurnsOn As Integer = 100

    Private mStopMachineThenLiftBufferBrush As Integer = 0
    Private mCleanerDistanceInInchesBackToFoulLine As Integer = 770
    Private mCleanerVolPercent As Integer = 1
    Private mCleanerRatioMainMix As Integer = 4
    Private mCleanerRatioBackEndMix As Integer = 4
    Private mCleanerRatioBackEndDistance As Integer = 59
    Private mTankSelection As Integer = 4
    ''' <summary>
    ''' dt collects the rows of the current read; mdt is the table whose column 1 values a send
    ''' writes, row by row.
    ''' </summary>
    Dim dt, mdt As DataTable
    Dim dr As DataRow

    Public Sub New()
        ' mSlot is still 0 here, so this gives 15000 - 20 = 14980; the value is recomputed when a
        ' read starts.
        mPatternName = 15000 + (mSlot - 1) * 20
        InitializeOmron()
    End Sub
    ''' <summary>
    ''' The constructor is the only caller of InitializeOmron in this class, so after this call
    ''' mOmron stays Nothing for the rest of the instance's life.
    ''' </summary>
    Public Sub KillOmron()
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom
            With mOmron
                .BaudRate = 115200
                ' PortStatus 0 selects 7 data bits, even parity and two stop bits, and 1 selects
                ' 8-N-1; any other value leaves those three properties as the driver sets them.
                Select Case My.Settings.PortStatus
                    Case 0
                        '7-E-2
                        .DataBits = 7
                        .Parity = IO.Ports.Parity.Even
                        .StopBits = IO.Ports.StopBits.Two
                    Case 1
                        '8-N-1
                        .DataBits = 8
                        .Parity = IO.Ports.Parity.None
                        .StopBits = IO.Ports.StopBits.One
                End Select
                .PortName = My.Settings.Comm
                .TreatDataAsHex = True
                ' The read chain advances only from DataReceived, so it depends on the driver
                ' raising that event for each ReadAny.
                .AsyncMode = True

            End With
        End If
    End Sub
    ''' <summary>
    ''' Each call matches the address just written, writes the next setting and raises the event
    ''' again, so the whole send runs as nested calls inside SendAllSettingsFlex. Row n of mdt goes
    ''' to the nth address in this order, the same order mOmron_DataReceived adds rows in, so a
    ''' table shaped like the one GotSettings delivers lines up row for row. For slot 3, writing
    ''' D1990 leads to writing row 1 to D1997.
    ''' </summary>
    Private Sub PatternGlobalSettingsReadWriteFlex_AfterWriteDone(ByVal Initial As String) Handles Me.AfterWriteDone
        ' Initial holds the decimal address, so its Double compares exactly with the Integer
        ' fields.
        Dim dbl As Double = CDbl(Initial)
        If dbl = mCleanerLastSquirtDistance Then
            mOmron.WriteData("D" & mBackendStripSpeed, mdt.Rows(1).Item(1))
            RaiseEvent AfterWriteDone(mBackendStripSpeed.ToString)
            Exit Sub
        End If
        If dbl = mBackendStripSpeed Then
            mOmron.WriteData("D" & mLDSStopsMachineAtEndOfLane, mdt.Rows(2).Item(1))
            RaiseEvent AfterWriteDone(mLDSStopsMachineAtEndOfLane.ToString)
            Exit Sub
        End If
        If dbl = mLDSStopsMachineAtEndOfLane Then
            mOmron.WriteData("D" & mLiftDusterAtEndOfLane, mdt.Rows(3).Item(1))
            RaiseEvent AfterWriteDone(mLiftDusterAtEndOfLane.ToString)
            Exit Sub
        End If
        If dbl = mLiftDusterAtEndOfLane Then
            mOmron.WriteData("D" & mDistanceFromFoulLineWhenBrushTurnsOn, mdt.Rows(4).Item(1))
            RaiseEvent AfterWriteDone(mDistanceFromFoulLineWhenBrushTurnsOn.ToString)
            Exit Sub
        End If
        If dbl = mDistanceFromFoulLineWhenBrushTurnsOn Then
            mOmron.WriteData("D" & mStopMachineThenLiftBufferBrush, mdt.Rows(5).Item(1))
            RaiseEvent AfterWriteDone(mStopMachineThenLiftBufferBrush.ToString)
            Exit Sub
        End If
        If dbl = mStopMachineThenLiftBufferBrush Then
            mOmron.WriteData("D" & mCleanerDistanceInInchesBackToFoulLine, mdt.Rows(6).Item(1))
            RaiseEvent AfterWriteDone(mCleanerDistanceInInchesBackToFoulLine.ToString)
            Exit Sub
        End If
        If dbl = mCleanerDistanceInInchesBackToFoulLine Then
            mOmron.WriteData("D" & mCleanerRatioMainMix, mdt.Rows(7).Item(1))
            RaiseEvent AfterWriteDone(mCleanerRatioMainMix.ToString)
            Exit Sub
        End If
        If dbl = mCleanerRatioMainMix Then
            mOmron.WriteData("D" & mCleanerRatioBackEndMix, mdt.Rows(8).Item(1))
            RaiseEvent AfterWriteDone(mCleanerRatioBackEndMix.ToString)
            Exit Sub
        End If
        If dbl = mCleanerRatioBackEndMix Then
            mOmron.WriteData("D" & mCleanerRatioBackEndDistance, mdt.Rows(9).Item(1))
            RaiseEvent AfterWriteDone(mCleanerRatioBackEndDistance.ToString)
            Exit Sub
        End If
        If dbl = mCleanerRatioBackEndDistance Then
            mOmron.WriteData("D" & mCleanerVolPercent, mdt.Rows(10).Item(1))
            RaiseEvent AfterWriteDone(mCleanerVolPercent.ToString)
            Exit Sub
        End If
        If dbl = mCleanerVolPercent Then
            mOmron.WriteData("D" & mTankSelection, mdt.Rows(11).Item(1))
            RaiseEvent AfterWriteDone(mTankSelection.ToString)
            Exit Sub
        End If
        ' An address that matches none of these fields ends the chain with no further write and no
        ' AllSettingsSent.
        If dbl = mTankSelection Then
            RaiseEvent AllSettingsSent()
        End If
    End Sub
    ''' <summary>
    ''' Maps a stored ratio code to display text wrapped in single quotes, e.g. 8 gives '6:1'; any
    ''' code without a case yields the same text as code 2.
    ''' </summary>
    Private Function SetCleanerRatioText(val As Integer) As String
        Select Case val
            Case 2
                Return "'4:1'"
            Case 4
                Return "'5:1'"
            Case 8
                Return "'6:1'"
            Case 10
                Return "'7:1'"
            Case 20
                Return "'8:1'"
            Case 40
                Return "'10:1'"
            Case 80
                Return "'19:1'"
            Case 100
                Return "'24:1'"
            Case 200
                Return "'33:1'"
            Case 400
                Return "'36.5:1'"
            Case 800
                Return "'40:1'"
            Case 1000
                Return "'50:1'"
            Case Else
                Return "'4:1'"
        End Select
    End Function

    ''' <summary>
    ''' Maps a cleaner volume code to text, e.g. 10 gives 35%; code 1 and any unlisted code give
    ''' Normal.
    ''' </summary>
    Private Function SetCleanerPerCentText(value As Integer) As String
        Select Case value
            Case 1
                Return "Normal"
            Case 2
                Return "5%"
            Case 4
                Return "15%"
            Case 8
                Return "25%"
            Case 10
                Return "35%"
            Case 20
                Return "45%"
            Case 40
                Return "55%"
            Case Else
                Return "Normal"
        End Select
    End Function

    ''' <summary>
    ''' Maps a tank code to short text; any unlisted code gives Only A, the same as code 4.
    ''' </summary>
    Private Function SetTankSelectionText(value As Integer) As String
        Select Case value
            Case 1
                Return "A-B"
            Case 2
                Return "B-A"
            Case 4
                Return "Only A"
            Case 8
                Return "Only B"
            Case 10
                Return "Both"
            Case 20
                Return "ALT"
            Case Else
                Return "Only A"
        End Select
    End Function

    ''' <summary>
    ''' Starts an asynchronous read of one slot. It builds a fresh table, recomputes every address
    ''' for the slot and issues only the pattern-name read; the other reads follow from DataReceived
    ''' and AfterReadDone, and the finished table arrives through GotSettings. Because dt is
    ''' replaced here, a table handed out earlier is not changed by later reads.
    ''' </summary>
    Public Sub ReadAllSettingsFlex(Slot As Integer)
        dt = New DataTable("Data")
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("TextValue", GetType(String))
        mSlot = Slot
        ' Most addresses step by 20 per slot from a base near 1950; for slot 3 the offset is 40,
        ' giving D1990 here and D1981 for the LDS stop. Within a slot the bases 1941 to 1959
        ' differ, and one slot's span ends before the next begins, so no two fields share an
        ' address.
        mCleanerLastSquirtDistance = 1950 + (mSlot - 1) * 20
        mBackendStripSpeed = 1957 + (mSlot - 1) * 20
        mDusterStopsMachineAtEndOfLane = 1952 + (mSlot - 1) * 20
        mLDSStopsMachineAtEndOfLane = 1941 + (mSlot - 1) * 20
        mLiftDusterAtEndOfLane = 1951 + (mSlot - 1) * 20
        mDistanceFromFoulLineWhenBrushTurnsOn = 1942 + (mSlot - 1) * 20
        mStopMachineThenLiftBufferBrush = 1954 + (mSlot - 1) * 20
        mCleanerDistanceInInchesBackToFoulLine = 1953 + (mSlot - 1) * 20
        ' This address steps by 1 per slot, so slots 1 to 30 use D7770 to D7799.
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mTankSelection = 1956 + (mSlot - 1) * 20
        mPatternName = 15000 + (mSlot - 1) * 20
        Try
            ' The name occupies 20 words starting at the slot's base, for example D15040 for slot
            ' 3. An exception thrown here is reported through GotError.
            mOmron.ReadAny("D" & mPatternName.ToString, 20)
        Catch ex As Exception
            RaiseEvent GotError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the same addresses as ReadAllSettingsFlex, keeps the table and writes row 0 to
    ''' the first address; AfterWriteDone then writes the other 11 rows. mdt needs at least 12 rows
    ''' with the value in column 1, or the indexer throws partway through, after the earlier writes
    ''' were already issued, and the exception reaches this method's caller.
    ''' </summary>
    Public Sub SendAllSettingsFlex(slot As Integer, dt As DataTable)
        mSlot = slot
        mdt = dt
        mCleanerLastSquirtDistance = 1950 + (mSlot - 1) * 20
        mBackendStripSpeed = 1957 + (mSlot - 1) * 20
        mDusterStopsMachineAtEndOfLane = 1952 + (mSlot - 1) * 20
        mLDSStopsMachineAtEndOfLane = 1941 + (mSlot - 1) * 20
        mLiftDusterAtEndOfLane = 1951 + (mSlot - 1) * 20
        mDistanceFromFoulLineWhenBrushTurnsOn = 1942 + (mSlot - 1) * 20
        mStopMachineThenLiftBufferBrush = 1954 + (mSlot - 1) * 20
        mCleanerDistanceInInchesBackToFoulLine = 1953 + (mSlot - 1) * 20
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mTankSelection = 1956 + (mSlot - 1) * 20
        mOmron.WriteData("D" & mCleanerLastSquirtDistance, mdt.Rows(0).Item(1))
        RaiseEvent AfterWriteDone(mCleanerLastSquirtDistance.ToString)
    End Sub

    ''' <summary>
    ''' Writes one value to one slot, stepping by 1 for the 7770 base and by 20 for any other base,
    ''' e.g. base 1956 with slot 3 writes D1996. The + is evaluated before the &amp;, so the sum is
    ''' formed before the D is prefixed. The parameter mSlot hides the field of the same name, so
    ''' the class's current slot is left as it was.
    ''' </summary>
    Public Sub WriteSystemSetting(SettingDM As Integer, mSlot As Integer, val As String)
        If SettingDM = 7770 Then
            mOmron.WriteData("D" & SettingDM + ((mSlot - 1) * 1), val)
        Else
            mOmron.WriteData("D" & SettingDM + ((mSlot - 1) * 20), val)
        End If
        ' Raised right after the write is issued, without waiting for a reply.
        RaiseEvent SettingSent(val)
    End Sub
    ''' <summary>
    ''' Every communication error becomes one fixed message. The read chain advances only on
    ''' DataReceived, so a read that gets no reply leaves it stalled with no GotSettings.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        RaiseEvent GotError("No Connection to lane machine, connect cable and Read Settings.")
    End Sub
    ''' <summary>
    ''' Stores one reply. Initial is PlcAddress minus its first character, e.g. D1990 gives 1990,
    ''' and is compared as text with each address field. The pattern-name reply is passed on raw
    ''' with its 20 values; each other matched address adds one row with the first value in Value
    ''' and, for coded settings, readable text in TextValue. An address that matches no branch adds
    ''' no row, yet AfterReadDone is still raised, so the chain moves on.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Dim pattern As ObjectModel.Collection(Of String)
        Dim Initial As String
        Initial = e.PlcAddress.Remove(0, 1)
        If Initial = mPatternName.ToString Then
            pattern = e.Values
            RaiseEvent GotPatternName(pattern, Initial)
        Else
            If Initial = mCleanerLastSquirtDistance.ToString Then
                dr = dt.NewRow
                dr("Item") = "Cleaner  Last Squirt Distance Measured In Feet"
                ' Value is a String column, so the integer from CInt is stored as its text.
                dr("Value") = CInt(e.Values(0))
                dr("TextValue") = ""
                dt.Rows.Add(dr)
            Else
                If Initial = mBackendStripSpeed.ToString Then
                    dr = dt.NewRow
                    dr("Item") = "Back End Strip Speed Adjustment"
                    dr("Value") = CInt(e.Values(0))
                    dr("TextValue") = ""
                    dt.Rows.Add(dr)
                Else
                    If Initial = mLDSStopsMachineAtEndOfLane.ToString Then
                        dr = dt.NewRow
                        dr("Item") = "LDS Stops Machine At End Of  Lane In Inches"
                        dr("Value") = CInt(e.Values(0))
                        dr("TextValue") = ""
                        dt.Rows.Add(dr)
                    Else
                        If Initial = mLiftDusterAtEndOfLane.ToString Then
                            dr = dt.NewRow
                            dr("Item") = "Lift Duster At End Of Lane In Inches"
                            dr("Value") = CInt(e.Values(0))
                            dr("TextValue") = ""
                            dt.Rows.Add(dr)
                        Else
                            If Initial = mDistanceFromFoulLineWhenBrushTurnsOn.ToString Then
                                dr = dt.NewRow
                                dr("Item") = "Distance From Foul Line When Brush Turns On In Inches"
                                dr("Value") = CInt(e.Values(0))
                                dr("TextValue") = ""
                                dt.Rows.Add(dr)
                            Else
                                If Initial = mStopMachineThenLiftBufferBrush.ToString Then
                                    dr = dt.NewRow
                                    dr("Item") = "Stop Machine Then Lift Buffer Brush At End Of Pattern"
                                    dr("Value") = CInt(e.Values(0))
                                    ' Zero shows OFF and any other value shows ON.
                                    If CInt(e.Values(0)) = 0 Then
                                        dr("TextValue") = "OFF"
                                    Else
                                        dr("TextValue") = "ON"
                                    End If

                                    dt.Rows.Add(dr)
                                Else
                                    If Initial = mCleanerDistanceInInchesBackToFoulLine.ToString Then
                                        dr = dt.NewRow
                                        dr("Item") = "Cleaner Distance In Inches Back To Foul Line"
                                        dr("Value") = CInt(e.Values(0))
                                        dr("TextValue") = ""
                                        dt.Rows.Add(dr)
                                    Else
                                        If Initial = mCleanerRatioMainMix.ToString Then
                                            dr = dt.NewRow
                                            dr("Item") = "Cleaner Ratio Main Mix For Pattern"
                                            dr("Value") = CInt(e.Values(0))
                                            dr("TextValue") = SetCleanerRatioText(CInt(e.Values(0)))

                                            dt.Rows.Add(dr)
                                        Else
                                            If Initial = mCleanerRatioBackEndMix.ToString Then
                                                dr = dt.NewRow
                                                dr("Item") = "Cleaner Ratio Back End Mix For Pattern"
                                                dr("Value") = CInt(e.Values(0))
                                                dr("TextValue") = SetCleanerRatioText(CInt(e.Values(0)))
                                                dt.Rows.Add(dr)
                                            Else
                                                If Initial = mCleanerRatioBackEndDistance.ToString Then
                                                    dr = dt.NewRow
                                                    dr("Item") = "Cleaner Ratio Back End Distance For Pattern"
                                                    dr("Value") = CInt(e.Values(0))
                                                    dr("TextValue") = ""
                                                    dt.Rows.Add(dr)
                                                Else
                                                    If Initial = mCleanerVolPercent.ToString Then
                                                        dr = dt.NewRow
                                                        dr("Item") = "Cleaner Volume Percent On Back Ends"
                                                        dr("Value") = CInt(e.Values(0))
                                                        dr("TextValue") = SetCleanerPerCentText(CInt(e.Values(0)))
                                                        dt.Rows.Add(dr)
                                                    Else
                                                        If Initial = mTankSelection.ToString Then
                                                            dr = dt.NewRow
                                                            dr("Item") = "Tank Configuration"
                                                            dr("Value") = CInt(e.Values(0))
                                                            dr("TextValue") = SetTankSelectionText(CInt(e.Values(0)))
                                                            dt.Rows.Add(dr)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Raised for every reply, including the pattern name, whose reply starts the single-word
        ' reads.
        RaiseEvent AfterReadDone(Initial)
    End Sub
    ''' <summary>
    ''' Chooses the next read from the address just received, walking a fixed order that ends at the
    ''' tank address, where the filled table goes out through GotSettings. For slot 3, a reply from
    ''' D15040 leads to reading D1990, then D1997. The duster-stop read sits between the strip speed
    ''' and the LDS stop, and its reply adds no row, so the table ends with 12 rows, not 13.
    ''' </summary>
    Private Sub PatternGlobalSettingsReadWrite_AfterReadDone(ByVal Initial As String) Handles Me.AfterReadDone
        Dim dbl As Double = CDbl(Initial)
        If dbl = mPatternName Then
            mOmron.ReadAny("D" & mCleanerLastSquirtDistance, 1)
            Exit Sub
        End If
        If dbl = mCleanerLastSquirtDistance Then
            mOmron.ReadAny("D" & mBackendStripSpeed, 1)
            Exit Sub
        End If
        If dbl = mBackendStripSpeed Then
            mOmron.ReadAny("D" & mDusterStopsMachineAtEndOfLane, 1)
            Exit Sub
        End If
        If dbl = mDusterStopsMachineAtEndOfLane Then
            mOmron.ReadAny("D" & mLDSStopsMachineAtEndOfLane, 1)
            Exit Sub
        End If
        If dbl = mLDSStopsMachineAtEndOfLane Then
            mOmron.ReadAny("D" & mLiftDusterAtEndOfLane, 1)
            Exit Sub
        End If
        If dbl = mLiftDusterAtEndOfLane Then
            mOmron.ReadAny("D" & mDistanceFromFoulLineWhenBrushTurnsOn, 1)
            Exit Sub
        End If
        If dbl = mDistanceFromFoulLineWhenBrushTurnsOn Then
            mOmron.ReadAny("D" & mStopMachineThenLiftBufferBrush, 1)
            Exit Sub
        End If
        If dbl = mStopMachineThenLiftBufferBrush Then
            mOmron.ReadAny("D" & mCleanerDistanceInInchesBackToFoulLine, 1)
            Exit Sub
        End If
        If dbl = mCleanerDistanceInInchesBackToFoulLine Then
            mOmron.ReadAny("D" & mCleanerRatioMainMix, 1)
            Exit Sub
        End If
        If dbl = mCleanerRatioMainMix Then
            mOmron.ReadAny("D" & mCleanerRatioBackEndMix, 1)
            Exit Sub
        End If
        If dbl = mCleanerRatioBackEndMix Then
            mOmron.ReadAny("D" & mCleanerRatioBackEndDistance, 1)
            Exit Sub
        End If
        If dbl = mCleanerRatioBackEndDistance Then
            mOmron.ReadAny("D" & mCleanerVolPercent, 1)
            Exit Sub
        End If
        If dbl = mCleanerVolPercent Then
            mOmron.ReadAny("D" & mTankSelection, 1)
            Exit Sub
        End If
        If dbl = mTankSelection Then
            RaiseEvent GotSettings(dt)
        End If
    End Sub
    ''' <summary>
    ''' Writes one value to the same setting in slots 1 to 30 by stepping the base by 20, e.g. base
    ''' 1956 writes D1956, D1976 and so on up to D2536. After the writes it shows a message with
    ''' readable text for the tank base 1956 and the ratio bases 1958 and 1959, and with the raw
    ''' value for any other base.
    ''' </summary>
    Public Sub WriteValueToAll30(ByVal SettingDM As Integer, ByVal Val As String)
        Try
            Dim dm As Integer = 0
            For i As Integer = 1 To 30
                dm = (SettingDM + ((i - 1) * 20))
                mOmron.WriteData("D" & dm.ToString, Val)

            Next
            If SettingDM = 1956 Then
                Dim msg As String = ""
                ' A non-numeric Val throws here after all 30 writes have been issued. The
                ' exception is caught below and reported through GotError, so the writes stand.
                Select Case CInt(Val)
                    Case 1
                        msg = "Tank A Forward Tank B Reverse"
                    Case 2
                        msg = "Tank B Forward Tank A Reverse"
                    Case 4
                        msg = "Only Tank A"
                    Case 8
                        msg = "Only Tank B"
                    Case 10
                        msg = "Both Tanks"
                    Case 20
                        msg = "Alternate Tanks"
                End Select
                ' A Val with no case leaves msg empty, so the message shows only the suffix.
                Common.doBalloon(msg & " Written To All 30 Patterns", 4)
                Exit Sub
            End If
            If SettingDM = 1958 Or SettingDM = 1959 Then
                Dim msg As String = ""
                ' A non-numeric Val throws here after the 30 writes, and the Catch below reports
                ' it through GotError.
                Select Case CInt(Val)
                    Case 2
                        msg = "4:1"
                    Case 4
                        msg = "5:1"
                    Case 8
                        msg = "6:1"
                    Case 10
                        msg = "7:1"
                    Case 20
                        msg = "8:1"
                    Case 80
                        msg = "19:1"
                    Case 100
                        msg = "24:1"
                    Case 200
                        msg = "33:1"
                    Case 400
                        msg = "36.5:1"
                    Case 800
                        msg = "40:1"

                End Select
                Common.doBalloon(msg & " Written To All 30 Patterns", 4)
                Exit Sub
            End If
            Common.doBalloon(Val & " Written To All 30 Patterns", 4)
        Catch ex As Exception
            RaiseEvent GotError(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes one value to 30 consecutive addresses, one per slot, matching the step of 1 that the
    ''' 7770 base uses elsewhere; base 7770 covers D7770 to D7799. It has no Try, so a write
    ''' exception reaches the caller. It blocks the calling thread for 100 ms after each write,
    ''' about 3 seconds in all.
    ''' </summary>
    Public Sub SendSleanerPercentToAll30(ByVal SettingDM As Integer, ByVal Val As String)
        For i As Integer = 1 To 30
            Dim dm As String = "D" & SettingDM + (i - 1) 'increment address
            mOmron.WriteData(dm, Val)
            Threading.Thread.Sleep(100)

        Next
    End Sub

End Class
