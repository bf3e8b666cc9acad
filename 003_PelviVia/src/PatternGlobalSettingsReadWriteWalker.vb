' Reads and writes one pattern slot's global settings on the lane machine's controller over a
' serial link, one data-memory word at a time. Every address is a fixed base plus (slot - 1) * 20,
' except the cleaner volume percent, which steps by 1 from 7770. A read begins with the 20-word
' pattern name and then moves from word to word: each DataReceived reply adds a row to a DataTable
' and raises AfterReadDone, and that handler issues the next read until the tank selection reply
' triggers GotSettings. A send visits the same sixteen addresses in the same order through
' AfterWriteDone, writing row n of the given table to the nth address, so a table produced by a
' read can be sent back as it is. Separate helpers write one setting for a slot or copy one value
' into all 30 pattern slots.
Imports System.Threading
Imports System.Collections.ObjectModel
Imports OmronDriver131
Public Class PatternGlobalSettingsReadWriteWalker
    ''' <summary>
    ''' Created in New and declared WithEvents so its ComError and DataReceived events reach the
    ''' handlers below; every read and write in this class goes through this one object.
    ''' </summary>
    Private WithEvents mOmron As Omron.FINSHostLinkCom
    Private Event ReadDone(Initial As String)
    ''' <summary>
    ''' Raised after each reply is handled, carrying the address without its D prefix; its handler
    ''' compares that number to the address fields to choose the next read.
    ''' </summary>
    Private Event AfterReadDone(Initial As String)
    ''' <summary>
    ''' Raised after each write call returns, carrying the address just written; its handler does
    ''' the next write and raises it again, so a send nests sixteen handler calls before
    ''' AllSettingsSent.
    ''' </summary>
    Private Event AfterWriteDone(Initial As String)
    Public Event GotSystemSetting(val As Integer, Initial As String)
    ''' <summary>
    ''' Carries the raw reply values of the 20-word pattern name read, not a single number.
    ''' </summary>
    Public Event GotPatternName(pattern As Collection(Of String), Initial As String)
    ''' <summary>
    ''' Delivers the table built during a read, one row per setting in read order.
    ''' </summary>
    Public Event GotSettings(dt As DataTable)
    Public Event SettingSent(Val As String)
    Public Event AllSettingsSent()
    Public Event GotError(msg As String)

    Private mSlot As Integer
    ''' <summary>
    ''' Field initializers run while mSlot is still 0, so this starts as 14980. This field and the
    ''' ones below hold placeholder numbers until a walker method replaces them with the slot's DM
    ''' addresses, and only the read recomputes mPatternName.
    ''' </summary>
    Private mPatternName As Integer = 15000 + (mSlot - 1) * 20
    Private mCleanerLastSquirtDistance As Integer = 55
    Private mBackendStripSpeed As Integer = 3000
    Private mDusterStopsMachineAtEndOfLane As Integer = 20
    Private mLDSStopsMachineAtEndOfLane As Integer = 770
    Private mLiftDusterAtEndOfLane As Integer = 30
    Private mDistanceFromFoulLineWhenBrushTurnsOn As Integer = 100
    Private mStopMachineThenLiftBufferBrush As Integer = 0
    Private mStartApplyingOilToBrushAsMachineMovesOntoLane As Integer = 0
    Private mStartCleanerPumpAsMachineMovesOntoLane As Integer = 300
    Private mLowerSqueegeeAsMachineMovesOnToLane As Integer = 300
    Private mUnWindDusterClothAsMachineMovesOnToLane As Integer = 300
    ''' <summary>
    ''' Unlike the other addresses, this one steps by 1 per slot from 7770, so slots 1 to 30 use
    ''' D7770 to D7799.
    ''' </summary>
    Private mCleanerVolPercent As Integer = 1
    Private mCleanerRatioMainMix As Integer = 4
    Private mCleanerRatioBackEndMix As Integer = 4
    Private mCleanerRatioBackEndDistance As Integer = 59
    Private mTankSelection As Integer = 4
    ''' <summary>
    ''' Built fresh by each read and filled row by row in mOmron_DataReceived; dr is only the
    ''' scratch row being added.
    ''' </summary>
    Private dt As DataTable
    Private dr As DataRow
    ''' <summary>
    ''' Table passed to SendAllSettingsWalker; the write chain takes column index 1 of rows 0 to 15,
    ''' so the table needs at least sixteen rows in read order.
    ''' </summary>
    Private mdt As DataTable

    ''' <summary>
    ''' InitializeOmron is called only here, so after KillOmron this instance has no connection
    ''' object left.
    ''' </summary>
    Public Sub New()
        InitializeOmron()
    End Sub
    Public Sub KillOmron()
        ' Disposes the driver before clearing the reference, so the port is released here and not
        ' left to garbage collection.
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and 2 stop bits, and 1 selects 8 data
            ' bits, no parity and 1 stop bit; any other value leaves those three at the driver's
            ' own settings.
            Select Case My.Settings.PortStatus
                Case 0 'Even 7 2
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1 'none 8 1
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            ' The read chain depends on replies arriving through DataReceived instead of as return
            ' values of ReadAny.
            mOmron.AsyncMode = True
        End If
    End Sub


    ''' <summary>
    ''' Turns a stored cleaner ratio code into display text that keeps its single quotes, e.g. 4
    ''' gives '5:1'; any code not listed falls back to the same text as 2.
    ''' </summary>
    Private Function SetCleanerRatioText(val As Integer) As String
        Select Case val
            Case 2
                SetCleanerRatioText = "'4:1'"
            Case 4
                SetCleanerRatioText = "'5:1'"
            Case 8
                SetCleanerRatioText = "'6:1'"
            Case 10
                SetCleanerRatioText = "'7:1'"
            Case 20
                SetCleanerRatioText = "'8:1'"
            Case 40
                SetCleanerRatioText = "'10:1'"
            Case 80
                SetCleanerRatioText = "'19:1'"
            Case 100
                SetCleanerRatioText = "'24:1'"
            Case 200
                SetCleanerRatioText = "'33:1'"
            Case 400
                SetCleanerRatioText = "'36.5:1'"
            Case 800
                SetCleanerRatioText = "'40:1'"
            Case 1000
                SetCleanerRatioText = "'50:1'"
            Case Else
                SetCleanerRatioText = "'4:1'"
        End Select
    End Function
    ''' <summary>
    ''' Maps a cleaner volume code to its label, e.g. 8 gives 25%; codes not listed, including 0,
    ''' read as Normal.
    ''' </summary>
    Private Function SetCleanerPerCentText(value As Integer) As String
        Select Case value
            Case 1
                SetCleanerPerCentText = "Normal"
            Case 2
                SetCleanerPerCentText = "5%"
            Case 4
                SetCleanerPerCentText = "15%"
            Case 8
                SetCleanerPerCentText = "25%"
            Case 10
                SetCleanerPerCentText = "35%"
            Case 20
                SetCleanerPerCentText = "45%"
            Case 40
                SetCleanerPerCentText = "55%"
            Case Else
                SetCleanerPerCentText = "Normal"
        End Select
    End Function
    ''' <summary>
    ''' Maps a tank selection code to a short label, e.g. 10 gives Both; codes not listed read as
    ''' Only A, the same as 4.
    ''' </summary>
    Private Function SetTankSelectionText(value As Integer) As String
        Select Case value
            Case 1
                SetTankSelectionText = "A-B"
            Case 2
                SetTankSelectionText = "B-A"
            Case 4
                SetTankSelectionText = "Only A"
            Case 8
                SetTankSelectionText = "Only B"
            Case 10
                SetTankSelectionText = "Both"
            Case 20
                SetTankSelectionText = "ALT"
            Case Else
                SetTankSelectionText = "Only A"
        End Select
    End Function
    ''' <summary>
    ''' Starts reading every setting for Slot and returns at once; results arrive later through
    ''' GotPatternName and GotSettings. For slot 3 the offset is 40, so the squirt distance is
    ''' D1990, tank selection D1996, pattern name D15040 and cleaner volume percent D7772.
    ''' </summary>
    Public Sub ReadAllSettingsWalker(Slot As Integer)
        ' A new table on each call keeps rows from an earlier read out; the three string columns
        ' hold the label, the raw number and the decoded text.
        dt = New DataTable("Data")
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("TextValue", GetType(String))
        ' Slot 1 gives the base addresses, and each higher slot adds 20, or 1 for the volume
        ' percent.
        mSlot = Slot
        mCleanerLastSquirtDistance = 1950 + (mSlot - 1) * 20
        mBackendStripSpeed = 1957 + (mSlot - 1) * 20
        mDusterStopsMachineAtEndOfLane = 1952 + (mSlot - 1) * 20
        mLDSStopsMachineAtEndOfLane = 1941 + (mSlot - 1) * 20
        mLiftDusterAtEndOfLane = 1951 + (mSlot - 1) * 20
        mDistanceFromFoulLineWhenBrushTurnsOn = 1942 + (mSlot - 1) * 20
        mStopMachineThenLiftBufferBrush = 1954 + (mSlot - 1) * 20
        mStartApplyingOilToBrushAsMachineMovesOntoLane = 1945 + (mSlot - 1) * 20
        mStartCleanerPumpAsMachineMovesOntoLane = 1946 + (mSlot - 1) * 20
        mLowerSqueegeeAsMachineMovesOnToLane = 1947 + (mSlot - 1) * 20
        mUnWindDusterClothAsMachineMovesOnToLane = 1948 + (mSlot - 1) * 20
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mTankSelection = 1956 + (mSlot - 1) * 20
        mPatternName = 15000 + (mSlot - 1) * 20

        ' The 20-word read of the pattern name is the first link of the chain; its reply leads to
        ' the first single-word read.
        Try
            ' A failure to start is passed on through GotError.
            mOmron.ReadAny("D" & mPatternName.ToString, 20)
        Catch ex As Exception
            RaiseEvent GotError(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes all sixteen settings from dt into the given slot in the same address order as the
    ''' read, so row 0 goes to the squirt distance and row 15 to the tank selection. The pattern
    ''' name is not written, and the dt parameter hides the field of the same name.
    ''' </summary>
    Public Sub SendAllSettingsWalker(slot As Integer, dt As DataTable)
        mSlot = slot
        mdt = dt
        mCleanerLastSquirtDistance = 1950 + (mSlot - 1) * 20
        mBackendStripSpeed = 1957 + (mSlot - 1) * 20
        mDusterStopsMachineAtEndOfLane = 1952 + (mSlot - 1) * 20
        mLDSStopsMachineAtEndOfLane = 1941 + (mSlot - 1) * 20
        mLiftDusterAtEndOfLane = 1951 + (mSlot - 1) * 20
        mDistanceFromFoulLineWhenBrushTurnsOn = 1942 + (mSlot - 1) * 20
        mStopMachineThenLiftBufferBrush = 1954 + (mSlot - 1) * 20
        mStartApplyingOilToBrushAsMachineMovesOntoLane = 1945 + (mSlot - 1) * 20
        mStartCleanerPumpAsMachineMovesOntoLane = 1946 + (mSlot - 1) * 20
        mLowerSqueegeeAsMachineMovesOnToLane = 1947 + (mSlot - 1) * 20
        mUnWindDusterClothAsMachineMovesOnToLane = 1948 + (mSlot - 1) * 20
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mTankSelection = 1956 + (mSlot - 1) * 20
        ' Only the first write is done here; raising AfterWriteDone with this address runs the
        ' rest of the chain, AllSettingsSent included, before this method returns.
        mOmron.WriteData("D" & mCleanerLastSquirtDistance, mdt.Rows(0).Item(1))
        RaiseEvent AfterWriteDone(mCleanerLastSquirtDistance.ToString)
    End Sub
    ''' <summary>
    ''' Each case writes the next address and raises this event again with it, so a single call
    ''' works through all sixteen writes. Initial passes through CDbl and is compared numerically
    ''' with the Integer fields; the first matching case wins, and an address that matches no case
    ''' ends the chain with no event.
    ''' </summary>
    Private Sub PatternGlobalSettingsReadWriteWalker_AfterWriteDone(Initial As String) Handles Me.AfterWriteDone
        Select Case CDbl(Initial)
            Case mCleanerLastSquirtDistance
                mOmron.WriteData("D" & mBackendStripSpeed, mdt.Rows(1).Item(1))
                RaiseEvent AfterWriteDone(mBackendStripSpeed.ToString)
            Case mBackendStripSpeed
                mOmron.WriteData("D" & mDusterStopsMachineAtEndOfLane, mdt.Rows(2).Item(1))
                RaiseEvent AfterWriteDone(mDusterStopsMachineAtEndOfLane.ToString)
            Case mDusterStopsMachineAtEndOfLane
                mOmron.WriteData("D" & mLDSStopsMachineAtEndOfLane, mdt.Rows(3).Item(1))
                RaiseEvent AfterWriteDone(mLDSStopsMachineAtEndOfLane.ToString)
            Case mLDSStopsMachineAtEndOfLane
                mOmron.WriteData("D" & mLiftDusterAtEndOfLane, mdt.Rows(4).Item(1))
                RaiseEvent AfterWriteDone(mLiftDusterAtEndOfLane.ToString)
            Case mLiftDusterAtEndOfLane
                mOmron.WriteData("D" & mDistanceFromFoulLineWhenBrushTurnsOn, mdt.Rows(5).Item(1))
                RaiseEvent AfterWriteDone(mDistanceFromFoulLineWhenBrushTurnsOn.ToString)
            Case mDistanceFromFoulLineWhenBrushTurnsOn
                mOmron.WriteData("D" & mStopMachineThenLiftBufferBrush, mdt.Rows(6).Item(1))
                RaiseEvent AfterWriteDone(mStopMachineThenLiftBufferBrush.ToString)
            Case mStopMachineThenLiftBufferBrush
                mOmron.WriteData("D" & mStartApplyingOilToBrushAsMachineMovesOntoLane, mdt.Rows(7).Item(1))
                RaiseEvent AfterWriteDone(mStartApplyingOilToBrushAsMachineMovesOntoLane.ToString)
            Case mStartApplyingOilToBrushAsMachineMovesOntoLane
                mOmron.WriteData("D" & mStartCleanerPumpAsMachineMovesOntoLane, mdt.Rows(8).Item(1))
                RaiseEvent AfterWriteDone(mStartCleanerPumpAsMachineMovesOntoLane.ToString)
            Case mStartCleanerPumpAsMachineMovesOntoLane
                mOmron.WriteData("D" & mLowerSqueegeeAsMachineMovesOnToLane, mdt.Rows(9).Item(1))
                RaiseEvent AfterWriteDone(mLowerSqueegeeAsMachineMovesOnToLane.ToString)
            Case mLowerSqueegeeAsMachineMovesOnToLane
                mOmron.WriteData("D" & mUnWindDusterClothAsMachineMovesOnToLane, mdt.Rows(10).Item(1))
                RaiseEvent AfterWriteDone(mUnWindDusterClothAsMachineMovesOnToLane.ToString)
            Case mUnWindDusterClothAsMachineMovesOnToLane
                mOmron.WriteData("D" & mCleanerRatioMainMix, mdt.Rows(11).Item(1))
                RaiseEvent AfterWriteDone(mCleanerRatioMainMix.ToString)
            Case mCleanerRatioMainMix
                mOmron.WriteData("D" & mCleanerRatioBackEndMix, mdt.Rows(12).Item(1))
                RaiseEvent AfterWriteDone(mCleanerRatioBackEndMix.ToString)
            Case mCleanerRatioBackEndMix
                mOmron.WriteData("D" & mCleanerRatioBackEndDistance, mdt.Rows(13).Item(1))
                RaiseEvent AfterWriteDone(mCleanerRatioBackEndDistance.ToString)
            Case mCleanerRatioBackEndDistance
                mOmron.WriteData("D" & mCleanerVolPercent, mdt.Rows(14).Item(1))
                RaiseEvent AfterWriteDone(mCleanerVolPercent.ToString)
            Case mCleanerVolPercent
                mOmron.WriteData("D" & mTankSelection, mdt.Rows(15).Item(1))
                RaiseEvent AfterWriteDone(mTankSelection.ToString)
            ' The tank selection is the last write, and nothing is raised after AllSettingsSent.
            Case mTankSelection
                RaiseEvent AllSettingsSent()
        End Select
    End Sub
    ''' <summary>
    ''' Writes one value to one setting of one slot, stepping by 1 for the 7770 block and by 20
    ''' otherwise: SettingDM 1956 with slot 2 writes D1976, and 7770 with slot 2 writes D7771. The
    ''' mSlot parameter hides the field, so the walker's addresses stay unchanged.
    ''' </summary>
    Public Sub WriteSystemSetting(SettingDM As Integer, mSlot As Integer, val As String)
        If SettingDM = 7770 Then
            ' + binds tighter than &, so the address is added up before the D prefix is joined to
            ' it.
            mOmron.WriteData("D" & SettingDM + (mSlot - 1) * 1, val)
        Else
            mOmron.WriteData("D" & SettingDM + (mSlot - 1) * 20, val)
        End If
        ' Raised as soon as WriteData returns, without waiting for any reply from the controller.
        RaiseEvent SettingSent(val)
    End Sub
    ''' <summary>
    ''' Every communication error is reported with the same fixed message; the details in e are not
    ''' passed on.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        RaiseEvent GotError("No Connection to lane machine, connect cable and Read Settings.")
    End Sub
    ''' <summary>
    ''' Turns each reply into a row or an event. PlcAddress loses its first character, the D, so a
    ''' reply for D1990 gives "1990", which is compared as text with each address field. Every
    ''' reply, matched or not, then raises AfterReadDone, and that is what starts the next read.
    ''' </summary>
    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Dim mInitial As String = e.PlcAddress.Remove(0, 1)
        Select Case mInitial
            Case mPatternName.ToString
                ' The pattern name reply passes on all the words it returned, and no table row is
                ' added for it.
                RaiseEvent GotPatternName(e.Values, mInitial)
            Case mCleanerLastSquirtDistance.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Cleaner  Last Squirt Distance Measured In Feet"
                ' Only the first reply word is stored for each single-word setting.
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mBackendStripSpeed.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Back End Strip Speed Adjustment"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mDusterStopsMachineAtEndOfLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Duster Stops Machine At End Of  Lane"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mLDSStopsMachineAtEndOfLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "LDS Stops Machine At End Of  Lane In Inches"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mLiftDusterAtEndOfLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Lift Duster At End Of Lane In Inches"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mDistanceFromFoulLineWhenBrushTurnsOn.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Distance From Foul Line When Brush Turns On In Inches"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mStopMachineThenLiftBufferBrush.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Stop Machine Then Lift Buffer Brush At End Of Pattern"
                dr.Item("Value") = CInt(e.Values(0))
                ' Zero shows as OFF and any other value as ON.
                If CInt(e.Values(0)) = 0 Then
                    dr.Item("TextValue") = "OFF"
                Else
                    dr.Item("TextValue") = "ON"
                End If
                dt.Rows.Add(dr)
            Case mStartApplyingOilToBrushAsMachineMovesOntoLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Start Applying Oil To Brush As Machine Moves Onto  Lane"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mStartCleanerPumpAsMachineMovesOntoLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Start Cleaner Pump As Machine Moves Onto Lane"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mLowerSqueegeeAsMachineMovesOnToLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Lower Squeegee As Machine Moves Onto  Lane"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mUnWindDusterClothAsMachineMovesOnToLane.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Unwind Duster Cloth As Machine Moves Onto  Lane"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mCleanerRatioMainMix.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Cleaner Ratio Main Mix For Pattern"
                dr.Item("Value") = CInt(e.Values(0))
                ' Both mixes use the same ratio lookup, so their text keeps the single quotes it
                ' adds.
                dr.Item("TextValue") = SetCleanerRatioText(CInt(e.Values(0)))
                dt.Rows.Add(dr)
            Case mCleanerRatioBackEndMix.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Cleaner Ratio Back End Mix For Pattern"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = SetCleanerRatioText(CInt(e.Values(0)))
                dt.Rows.Add(dr)
            Case mCleanerRatioBackEndDistance.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Cleaner Ratio Back End Distance For Pattern"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = ""
                dt.Rows.Add(dr)
            Case mCleanerVolPercent.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Cleaner Volume Percent On Back Ends"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = SetCleanerPerCentText(CInt(e.Values(0)))
                dt.Rows.Add(dr)
            Case mTankSelection.ToString
                dr = dt.NewRow
                dr.Item("Item") = "Tank Configuration"
                dr.Item("Value") = CInt(e.Values(0))
                dr.Item("TextValue") = SetTankSelectionText(CInt(e.Values(0)))
                dt.Rows.Add(dr)
        End Select

        ' Raised here for every reply, including the pattern name, so the chain only advances when
        ' a reply comes in.
        RaiseEvent AfterReadDone(mInitial)
    End Sub

    ''' <summary>
    ''' Advances the read chain one address at a time, in the same order as the write chain and so
    ''' in dt's row order. Each case reads one word, and the tank selection reply ends the chain by
    ''' raising GotSettings with the finished table; an address that matches no case stops it with
    ''' no event.
    ''' </summary>
    Private Sub PatternGlobalSettingsReadWrite_AfterReadDone(Initial As String) Handles Me.AfterReadDone
        Select Case CDbl(Initial)
            Case mPatternName
                mOmron.ReadAny("D" & mCleanerLastSquirtDistance, 1)
            Case mCleanerLastSquirtDistance
                mOmron.ReadAny("D" & mBackendStripSpeed, 1)
            Case mBackendStripSpeed
                mOmron.ReadAny("D" & mDusterStopsMachineAtEndOfLane, 1)
            Case mDusterStopsMachineAtEndOfLane
                mOmron.ReadAny("D" & mLDSStopsMachineAtEndOfLane, 1)
            Case mLDSStopsMachineAtEndOfLane
                mOmron.ReadAny("D" & mLiftDusterAtEndOfLane, 1)
            Case mLiftDusterAtEndOfLane
                mOmron.ReadAny("D" & mDistanceFromFoulLineWhenBrushTurnsOn, 1)
            Case mDistanceFromFoulLineWhenBrushTurnsOn
                mOmron.ReadAny("D" & mStopMachineThenLiftBufferBrush, 1)
            Case mStopMachineThenLiftBufferBrush
                mOmron.ReadAny("D" & mStartApplyingOilToBrushAsMachineMovesOntoLane, 1)
            Case mStartApplyingOilToBrushAsMachineMovesOntoLane
                mOmron.ReadAny("D" & mStartCleanerPumpAsMachineMovesOntoLane, 1)
            Case mStartCleanerPumpAsMachineMovesOntoLane
                mOmron.ReadAny("D" & mLowerSqueegeeAsMachineMovesOnToLane, 1)
            Case mLowerSqueegeeAsMachineMovesOnToLane
                mOmron.ReadAny("D" & mUnWindDusterClothAsMachineMovesOnToLane, 1)
            Case mUnWindDusterClothAsMachineMovesOnToLane
                mOmron.ReadAny("D" & mCleanerRatioMainMix, 1)
            Case mCleanerRatioMainMix
                mOmron.ReadAny("D" & mCleanerRatioBackEndMix, 1)
            Case mCleanerRatioBackEndMix
                mOmron.ReadAny("D" & mCleanerRatioBackEndDistance, 1)
            Case mCleanerRatioBackEndDistance
                mOmron.ReadAny("D" & mCleanerVolPercent, 1)
            Case mCleanerVolPercent
                mOmron.ReadAny("D" & mTankSelection, 1)
            Case mTankSelection
                RaiseEvent GotSettings(dt)
        End Select
    End Sub
    ''' <summary>
    ''' Writes Val into the same setting in all 30 pattern slots at a stride of 20, so SettingDM
    ''' 1956 covers D1956, D1976 and on up to D2536. It then passes a message to doBalloon with
    ''' decoded text for the tank selection (1956) and the two ratio settings (1958, 1959), and the
    ''' raw Val for anything else.
    ''' </summary>
    Public Sub WriteValueToAll30(SettingDM As Integer, Val As String)
        Try
            Dim dm As Integer = 0
            ' The 30 writes are issued back to back with no pause between them, unlike
            ' SendSleanerPercentToAll30.
            For i As Integer = 1 To 30
                dm = SettingDM + (i - 1) * 20
                mOmron.WriteData("D" & dm.ToString, Val)
            Next
            If SettingDM = 1956 Then
                Dim sel As String = ""
                ' If Val is not a whole number, all 30 writes have already run when CInt throws;
                ' the catch raises GotError and no balloon shows.
                Select Case CInt(Val)
                    Case 1
                        sel = "Tank A Forward Tank B Reverse"
                    Case 2
                        sel = "Tank B Forward Tank A Reverse"
                    Case 4
                        sel = "Only Tank A"
                    Case 8
                        sel = "Only Tank B"
                    Case 10
                        sel = "Both Tanks"
                    Case 20
                        sel = "Alternate Tanks"
                End Select
                ' A tank code outside the cases above leaves sel empty, so the message then begins
                ' with a space.
                doBalloon(sel & " Written To All 30 Patterns", 4)
            ElseIf SettingDM = 1958 Or SettingDM = 1959 Then
                Dim sel As String = ""
                ' Codes outside these cases, such as 40, leave sel empty in the same way.
                Select Case CInt(Val)
                    Case 2
                        sel = "4:1"
                    Case 4
                        sel = "5:1"
                    Case 8
                        sel = "6:1"
                    Case 10
                        sel = "7:1"
                    Case 20
                        sel = "8:1"
                    Case 80
                        sel = "19:1"
                    Case 100
                        sel = "24:1"
                    Case 200
                        sel = "33:1"
                    Case 400
                        sel = "36.5:1"
                    Case 800
                        sel = "40:1"
                End Select
                doBalloon(sel & " Written To All 30 Patterns", 4)
            Else
                doBalloon(Val & " Written To All 30 Patterns", 4)
            End If
        Catch ex As Exception
            RaiseEvent GotError(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes Val into 30 consecutive words from SettingDM, matching the stride-1 layout of the
    ''' cleaner volume block, so 7770 covers D7770 to D7799. The 100 ms sleep after each write
    ''' blocks the calling thread for about three seconds in all. There is no Try here, so an
    ''' exception from WriteData reaches the caller and the remaining writes are skipped.
    ''' </summary>
    Public Sub SendSleanerPercentToAll30(SettingDM As Integer, Val As String)
        Dim comd As String
        For i As Integer = 1 To 30
            comd = "D" & SettingDM + (i - 1)
            Me.mOmron.WriteData(comd, Val)
            Thread.Sleep(100)
        Next
    End Sub
End Class
